' Writes the user-interface strings of one language into a ResXResourceWriter that the caller
' supplies, grouped by the control property they feed: headers, file-dialog filters, window
' titles, message-box texts and captions, and plain texts. Each of the five procedures switches on
' a language code and, for "de", "gb" or "cz", adds a fixed set of name/value pairs. Any other
' code adds nothing and raises no error. Within each procedure the three branches add the same
' resource names, so a lookup by name finds an entry whichever of the three languages the writer
' was filled for. The procedures share no state, and their name suffixes never overlap, so they
' can be called in any order on one writer. None of them generates or closes the writer.
Imports System.IO
Imports System.Resources

Namespace CSVConverterView.Localize
''' <summary>
''' Friend limits these procedures to the same assembly; as module members they are called without
''' creating an instance.
''' </summary>
Friend Module Module_Localize

    ''' <summary>
    ''' Adds 15 ".Header" entries for columns, expanders, a group box, a grouping and a menu item.
    ''' The writer is passed ByRef, which would let the procedure replace the caller's reference,
    ''' but it only calls AddResource, so the caller's variable still points at the same writer
    ''' afterwards.
    ''' </summary>
    Public Sub Localize_Header(ByRef w As ResXResourceWriter, sLanguage As String)
        ' With the default Option Compare Binary the match is exact and case-sensitive: "DE", "en"
        ' or "de-DE" fall through every Case and leave the writer unchanged.
        Select Case sLanguage
            Case "de"
                ' A resource name is an element name and the property it targets, joined by a dot,
                ' as in "Column_FileName.Header". Code reading these resources must use exactly
                ' the same string, because nothing here ties a name to an actual control.
                w.AddResource("MissingFeature.Header", "Fehlendes Element")
                w.AddResource("Column_LineNumber.Header", "Zeile")
                w.AddResource("Column_FileName.Header", "Dateiname")
                w.AddResource("Column_Type.Header", "Typ")
                w.AddResource("Column_OPRStatement.Header", "OPR Anweisung")
                w.AddResource("Expander_QualityCriteria.Header", "Qualitätskriterium")
                w.AddResource("Expander_FeatureDescription.Header", "Beschreibung")
                w.AddResource("Expander_FeatureAttributes.Header", "Attribute")
                w.AddResource("Expander_MeasurementStrategy.Header", "Messstrategie")
                w.AddResource("Expander_ToolbarFeature.Header", "Element Toolbar")
                w.AddResource("Expander_ToolbarAlignment.Header", "Ausrichtung Toolbar")
                w.AddResource("Expander_Alignment.Header", "Ausrichtung")
                w.AddResource("Groupbox_SelectProbeFile.Header", "Tasterdatei auswählen")
                w.AddResource("Grouping_SectionCutPlaneNone.Header", "Keine")
                w.AddResource("MenuItem_SelectAll.Header", "Alle auswählen")
            ' English is selected by the code "gb"; a caller passing "en" gets no header entries.
            Case "gb"
                w.AddResource("MissingFeature.Header", "Missing Feature")
                w.AddResource("Column_LineNumber.Header", "Line")
                w.AddResource("Column_FileName.Header", "Filename")
                w.AddResource("Column_Type.Header", "Type")
                w.AddResource("Column_OPRStatement.Header", "OPR statement")
                w.AddResource("Expander_QualityCriteria.Header", "Quality Criteria")
                w.AddResource("Expander_FeatureDescription.Header", "Description")
                w.AddResource("Expander_FeatureAttributes.Header", "Attributes")
                w.AddResource("Expander_MeasurementStrategy.Header", "Measurement strategy")
                w.AddResource("Expander_ToolbarFeature.Header", "Feature toolbar")
                w.AddResource("Expander_ToolbarAlignment.Header", "Alignment toolbar")
                w.AddResource("Expander_Alignment.Header", "Alignment")
                w.AddResource("Groupbox_SelectProbeFile.Header", "Select probe file")
                w.AddResource("Grouping_SectionCutPlaneNone.Header", "None")
                w.AddResource("MenuItem_SelectAll.Header", "Select all")
            ' The same 15 names as the other two branches; leaving one out here would mean
            ' resources built for "cz" have no such entry.
            Case "cz"
                w.AddResource("MissingFeature.Header", "Chybějící prvek")
                w.AddResource("Column_LineNumber.Header", "Řádek")
                w.AddResource("Column_FileName.Header", "Název souboru")
                w.AddResource("Column_Type.Header", "Typ")
                w.AddResource("Column_OPRStatement.Header", "OPR pokyn")
                w.AddResource("Expander_QualityCriteria.Header", "Kritéria kvality")
                w.AddResource("Expander_FeatureDescription.Header", "Popis")
                w.AddResource("Expander_FeatureAttributes.Header", "Vlastnosti")
                w.AddResource("Expander_MeasurementStrategy.Header", "Strategie měření")
                w.AddResource("Expander_ToolbarFeature.Header", "Feature toolbar")
                w.AddResource("Expander_ToolbarAlignment.Header", "Alignment toolbar")
                w.AddResource("Expander_Alignment.Header", "Alignment")
                w.AddResource("Groupbox_SelectProbeFile.Header", "Vyberte soubor sondy")
                w.AddResource("Grouping_SectionCutPlaneNone.Header", "Ne")
                w.AddResource("MenuItem_SelectAll.Header", "Vybrat vše")
        End Select
    End Sub

    ''' <summary>
    ''' Adds file-dialog filter strings. Each value alternates a description and a pattern,
    ''' separated by '|', the format that FileDialog.Filter expects. "Txt files (*.txt)|*.txt|All
    ''' files (*.*)|*.*" therefore splits into two choices: "Txt files (*.txt)" maps to *.txt and
    ''' "All files (*.*)" maps to *.*.
    ''' </summary>
    Public Sub Localize_Filter(ByRef w As ResXResourceWriter, sLanguage As String)
        ' Only "de", "gb" and "cz" add filters; any other code leaves both filter names undefined
        ' in the writer.
        Select Case sLanguage
            Case "de"
                ' Only the descriptions change between languages. The patterns after each bar have
                ' to stay as they are, and the number of bars has to stay odd. Two pairs use three
                ' bars; a third choice would need two more.
                w.AddResource("TxtAllFiles.Filter", "Txt Dateien (*.txt)|*.txt|Alle Dateien (*.*)|*.*")
                ' A single description/pattern pair, so exactly one '|'.
                w.AddResource("XmlFilterFiles.Filter", "Filter Dateien (*.xml)|*.xml")
            Case "gb"
                w.AddResource("TxtAllFiles.Filter", "Txt files (*.txt)|*.txt|All files (*.*)|*.*")
                w.AddResource("XmlFilterFiles.Filter", "Filter files (*.xml)|*.xml")
            Case "cz"
                w.AddResource("TxtAllFiles.Filter", "Txt soubory (*.txt)|*.txt|Všechny soubory (*.*)|*.*")
                w.AddResource("XmlFilterFiles.Filter", "Filtrovat soubory (*.xml)|*.xml")
        End Select
    End Sub

    ''' <summary>
    ''' Adds 8 ".Title" entries. Some names mix English and German stems, such as
    ''' "Eigenschaften.Title" and "OpenFilterDatei.Title"; they are keys and must be used exactly as
    ''' written.
    ''' </summary>
    Public Sub Localize_Title(ByRef w As ResXResourceWriter, sLanguage As String)
        Select Case sLanguage
            Case "de"
                w.AddResource("SelectFileToPrint.Title", "Datei zum Drucken auswählen")
                w.AddResource("ErrorAndWarnings.Title", "Fehler & Warnungen")
                w.AddResource("Eigenschaften.Title", "Eigenschaften")
                w.AddResource("Normteil.Title", "Normteil")
                w.AddResource("MeasuredFeatures.Title", "Gemessene Elemente")
                ' The format tags in parentheses, DCA3 and BMWIPP, appear unchanged in each
                ' language; only the words around them differ.
                w.AddResource("OpenCSVFile_DCA3.Title", "Öffnen CSV (DCA3) Datei")
                w.AddResource("OpenCSVFile_BMWIPP.Title", "Öffnen CSV (BMWIPP) Datei")
                w.AddResource("OpenFilterDatei.Title", "Öffnen Filter Datei")
            Case "gb"
                w.AddResource("SelectFileToPrint.Title", "Select File to print")
                w.AddResource("ErrorAndWarnings.Title", "Errors & Warnings")
                w.AddResource("Eigenschaften.Title", "Properties")
                w.AddResource("Normteil.Title", "Standard part")
                w.AddResource("MeasuredFeatures.Title", "Measured Features")
                w.AddResource("OpenCSVFile_DCA3.Title", "Open CSV (DCA3) file")
                w.AddResource("OpenCSVFile_BMWIPP.Title", "Open CSV (BMWIPP) file")
                w.AddResource("OpenFilterDatei.Title", "Open filter file")
            Case "cz"
                w.AddResource("SelectFileToPrint.Title", "Vybrat soubor k tisku")
                w.AddResource("ErrorAndWarnings.Title", "Chyby & Varování")
                w.AddResource("Eigenschaften.Title", "Vlastnost")
                w.AddResource("Normteil.Title", "Standardní díl")
                w.AddResource("MeasuredFeatures.Title", "Measured Features")
                w.AddResource("OpenCSVFile_DCA3.Title", "Otevřít soubor CSV (DCA3)")
                w.AddResource("OpenCSVFile_BMWIPP.Title", "Otevřít soubor CSV (BMWIPP)")
                w.AddResource("OpenFilterDatei.Title", "Otevřít soubor filtru")
        End Select
    End Sub

    ''' <summary>
    ''' Adds message-box strings as ".Message"/".Caption" pairs that share a stem, so both can be
    ''' fetched from one base name. Two stems, SelectedFileDoesNotMatchGenericSpecifications and
    ''' Messagbox_FeatureWithPOPointIsAlreadyPresentInMR, have only a ".Message" entry and no
    ''' ".Caption" in any branch. Each branch adds 30 names.
    ''' </summary>
    Public Sub Localize_MessageBox(ByRef w As ResXResourceWriter, sLanguage As String)
        Select Case sLanguage
            Case "de"
                ' The quoted license option names are the same literal text in all three
                ' languages. Any code that searches a displayed message for them relies on that.
                w.AddResource("CYRODORLicenseIsMissing.Message", "Die Lizenzoption 'ZENDEDEX-CSV' ist nicht vorhanden. Ohne diese Option kann der Vorgang nicht ausgeführt werden.")
                w.AddResource("CYRODORLicenseIsMissing.Caption", "Lizenzoption 'ZENDEDEX-CSV' fehlt")

                w.AddResource("IXVIVANLicenseIsMissing.Message", "Die Lizenzoption 'ZENDEDEX-IXVIVAN-MESS' ist nicht vorhanden. Ohne diese Option kann der Vorgang nicht ausgeführt werden.")
                w.AddResource("IXVIVANLicenseIsMissing.Caption", "Lizenzoption 'ZENDEDEX-IXVIVAN-MESS' fehlt")

                ' A plain yes/no question with no placeholders, so it can be shown without
                ' formatting.
                w.AddResource("CloseApplication.Message", "Möchten sie die Anwendung beenden?")
                w.AddResource("CloseApplication.Caption", "CSV Konverter beenden")

                w.AddResource("ApplicationIsRunningAlready.Message", "Die Anwendung läuft bereits.")
                w.AddResource("ApplicationIsRunningAlready.Caption", "CSV Konverter")

                ' Environment.NewLine is evaluated when this procedure runs, so the stored value
                ' contains the line break of the machine building the .resx. Two in a row produce
                ' one blank line between the two sentences.
                w.AddResource("PCDMISMussGestartetWerden.Message", "PC-DMIS Prozess nicht gefunden." & Environment.NewLine & Environment.NewLine & "Bitte starten Sie PC-DMIS.")

                w.AddResource("PCDMISMussGestartetWerden.Caption", "Status PC-DMIS")

                ' {0} is a composite-format placeholder. The text has to go through String.Format
                ' or similar with one argument; shown unformatted, the braces appear literally.
                w.AddResource("DefaultStandardPartFileAsWritten.Message", "Die Standard Normteildatei {0} wurde aktualisisiert.")
                w.AddResource("DefaultStandardPartFileAsWritten.Caption", "Standard Normteildatei wurde aktualisisiert")

                w.AddResource("DefaultStandardPartFileUpdate.Message", "Soll die Standard Normteildatei aktualisisiert werden?")
                w.AddResource("DefaultStandardPartFileUpdate.Caption", "Standard Normteildatei wird aktualisisiert")

                w.AddResource("SuccessfullyExportedToCSV.Message", "Erfolgreich nach CSV exportiert.")
                w.AddResource("SuccessfullyExportedToCSV.Caption", "Export CSV")

                ' A message-only entry; the same stem has no caption in any branch.
                w.AddResource("SelectedFileDoesNotMatchGenericSpecifications.Message", "Die ausgewähle Datei enspricht nicht den Anforderungen für ALLGEMEINE CSV Dateien.")

                w.AddResource("TasterDialogIstOffen.Message", "Bitte den Tasterdialog in PC-DMIS schließen." & Environment.NewLine & Environment.NewLine & "Erst dann weiter mit OK")
                w.AddResource("TasterDialogIstOffen.Caption", "Tasterdialog ist geöffnet")

                w.AddResource("MessprogrammWurdeGeöffnet.Message", "Ein Messprogramm wurde gerade geöffnet." & Environment.NewLine & Environment.NewLine & "Sollen die aktuell geladenen Elemente mit diesem Messprogramm sychroniziert werden?")
                w.AddResource("MessprogrammWurdeGeöffnet.Caption", "Ein Messprogramm wurde geöffnet")

                w.AddResource("DeleteMarkedFeatures.Message", "Das Entfernen der markieren Elemente kann das Messprogramm beschädigen." & Environment.NewLine & Environment.NewLine & "Ok zum Enfernen der markierten Elemente?")
                w.AddResource("DeleteMarkedFeatures.Caption", "Entferne markierte Elemente")

                ' {0} appears four times, in pairs, and {1} and {2} fill the two "ID=" slots, so
                ' formatting needs three arguments. For String.Format(text, X, "A", "B"), X is
                ' placed at all four {0} positions, giving "ID=A" after the first pair and "ID=B"
                ' in the closing sentence.
                w.AddResource("Messagbox_FeatureWithPOPointIsAlreadyPresentInMR.Message", "Das Messprogramm enthält bereits ein Element mit{0}{0}ID={1}{0}{0}Der PO Punkt mit ID={2} kann nicht hinzugefügt werden.")

                ' Uses three indices: {0} in doubled pairs, {1} inside single quotes, and {2}
                ' alone between two pairs. The caption on the next line uses {0} inside a sentence
                ' instead, so the same index plays a different role in the caption than in the
                ' message.
                w.AddResource("ProductStructureFileIsMissing.Message", "Die product_structure Datei fehlt.{0}{0}Bitte kopiere '{1}' in den Inspection Plan Ordner:{0}{0}{2}{0}{0}Der Vorgang wird abgebrochen.")
                w.AddResource("ProductStructureFileIsMissing.Caption", "Die Datei {0} fehlt")

                ' Here the ".Caption" is added before the ".Message". Order inside the writer does
                ' not affect lookup by name.
                w.AddResource("Messagebox_DuplicateFeaturesWereFoundDuringImport.Caption", "Doppelte Elemente wurden gefunden")
                ' Two indices: {0} four times in pairs and {1} once between them. A translation
                ' must keep both indices, or String.Format with the same arguments produces
                ' different text or throws for an index out of range.
                w.AddResource("Messagebox_DuplicateFeaturesWereFoundDuringImport.Message", "Diese doppelten Elemenre wurden beim Einlesen gefunden:{0}{0}{1}{0}{0}Per Design wird nur die erste Instanz des Elements eingelesen.")

                ' Like the other questions in this procedure, the two sentences are joined by two
                ' Environment.NewLine values rather than by a placeholder.
                w.AddResource("DeleteExistingFilter.Message", "Alle vorhanden Filter im Filterordner werden gelöscht." & Environment.NewLine & Environment.NewLine & "Sind sie sicher?")
                w.AddResource("DeleteExistingFilter.Caption", "Entferne vorhandene Filter")

            ' The same 30 names as the "de" branch, and every formatted text keeps the placeholder
            ' indices of its German counterpart, so one String.Format call with the same arguments
            ' works for either language.
            Case "gb"
                w.AddResource("CYRODORLicenseIsMissing.Message", "The license option 'ZENDEDEX-CSV' is missing. Without this option the operation can not get executed.")
                w.AddResource("CYRODORLicenseIsMissing.Caption", "License option 'ZENDEDEX-CSV' is missing")

                w.AddResource("IXVIVANLicenseIsMissing.Message", "The license option 'ZENDEDEX-IXVIVAN-MESS' is missing. Without this option the operation can not get executed.")
                w.AddResource("IXVIVANLicenseIsMissing.Caption", "License option 'ZENDEDEX-IXVIVAN-MESS' is missing")

                w.AddResource("CloseApplication.Message", "Do you want to close the application?")
                w.AddResource("CloseApplication.Caption", "Close CSV Converter")

                w.AddResource("ApplicationIsRunningAlready.Message", "The application is running already.")
                w.AddResource("ApplicationIsRunningAlready.Caption", "CSV Converter")

                w.AddResource("PCDMISMussGestartetWerden.Message", "PC-DMIS process not found." & Environment.NewLine & Environment.NewLine & "Please start PC-DMIS.")
                w.AddResource("PCDMISMussGestartetWerden.Caption", "Status PC-DMIS")

                w.AddResource("DefaultStandardPartFileAsWritten.Message", "The default standard part file {0} was modified.")
                w.AddResource("DefaultStandardPartFileAsWritten.Caption", "Default standard part file was modified")

                w.AddResource("DefaultStandardPartFileUpdate.Message", "Do you want to update the standard part file?")
                w.AddResource("DefaultStandardPartFileUpdate.Caption", "Standard part file update")

                w.AddResource("SuccessfullyExportedToCSV.Message", "Successfully exported to CSV.")
                w.AddResource("SuccessfullyExportedToCSV.Caption", "Export CSV")

                ' A message-only entry, matching the German branch; there is no ".Caption" for
                ' this stem here either.
                w.AddResource("SelectedFileDoesNotMatchGenericSpecifications.Message", "The selected File does not match the specifications for GENERIC CSV files.")

                w.AddResource("TasterDialogIstOffen.Message", "Please close the probe dialog in PC-DMIS" & Environment.NewLine & Environment.NewLine & "Then continue with OK")
                w.AddResource("TasterDialogIstOffen.Caption", "Probe dialog is open")

                w.AddResource("MessprogrammWurdeGeöffnet.Message", "A measurement routine was just opened." & Environment.NewLine & Environment.NewLine & "Do you want to synchronize the current loaded elements with this measurement routine?")
                w.AddResource("MessprogrammWurdeGeöffnet.Caption", "A measurement routine was opened")

                w.AddResource("DeleteMarkedFeatures.Message", "The deletion of the marked features can damage the measurement routine." & Environment.NewLine & Environment.NewLine & "Ok to delete the marked features?")
                w.AddResource("DeleteMarkedFeatures.Caption", "Delete marked features")

                ' Keeps {0}, {1} and {2} in the same order as the German text. For
                ' String.Format(text, X, "A", "B") it yields "...with" X X "ID=A" X X "The PO
                ' point with ID=B...".
                w.AddResource("Messagbox_FeatureWithPOPointIsAlreadyPresentInMR.Message", "The measurement routine contains already a feature with{0}{0}ID={1}{0}{0}The PO point with ID={2} can not get added.")

                w.AddResource("ProductStructureFileIsMissing.Message", "The product_structure file is missing.{0}{0}Please copy '{1}' to the inspection plan folder:{0}{0}{2}{0}{0}The operation is aborted.")
                w.AddResource("ProductStructureFileIsMissing.Caption", "The file {0} is missing")

                w.AddResource("Messagebox_DuplicateFeaturesWereFoundDuringImport.Caption", "Duplicate features were found")
                w.AddResource("Messagebox_DuplicateFeaturesWereFoundDuringImport.Message", "These duplicate features were found during import:{0}{0}{1}{0}{0}Please note that by design only the first instance of each feature will import.")

                w.AddResource("DeleteExistingFilter.Message", "All existing filters in the filter folder will be deleted." & Environment.NewLine & Environment.NewLine & "Are you sure?")
                w.AddResource("DeleteExistingFilter.Caption", "Remove existing filter")

            ' Again 30 names. Placeholders and Environment.NewLine joins match the other two
            ' branches text by text, so callers need no per-language handling.
            Case "cz"
                w.AddResource("CYRODORLicenseIsMissing.Message", "Možnost licence 'ZENDEDEX-CSV' chybí. Bez této možnosti nelze operaci provést.")
                w.AddResource("CYRODORLicenseIsMissing.Caption", "Možnost licence 'ZENDEDEX-CSV' chybí")

                w.AddResource("IXVIVANLicenseIsMissing.Message", "Možnost licence 'ZENDEDEX-IXVIVAN-MESS' chybí. Bez této možnosti nelze operaci provést.")
                w.AddResource("IXVIVANLicenseIsMissing.Caption", "Možnost licence 'ZENDEDEX-IXVIVAN-MESS' chybí")

                w.AddResource("CloseApplication.Message", "Chcete aplikaci zavřít?")
                w.AddResource("CloseApplication.Caption", "Zavřete CSV Konvertor")

                w.AddResource("ApplicationIsRunningAlready.Message", "Aplikace již běží.")
                w.AddResource("ApplicationIsRunningAlready.Caption", "CSV Konvertor")

                w.AddResource("PCDMISMussGestartetWerden.Message", "Proces PC-DMIS nebyl nalezen." & Environment.NewLine & Environment.NewLine & "Spusťte prosím PC-DMIS.")
                w.AddResource("PCDMISMussGestartetWerden.Caption", "Stav PC-DMIS")

                w.AddResource("DefaultStandardPartFileAsWritten.Message", "The default standard part file {0} was modified.")
                w.AddResource("DefaultStandardPartFileAsWritten.Caption", "Default standard part file was modified")

                w.AddResource("DefaultStandardPartFileUpdate.Message", "Chcete aktualizovat soubor standardní součásti?")
                w.AddResource("DefaultStandardPartFileUpdate.Caption", "Standardní aktualizace souboru součásti")

                w.AddResource("SuccessfullyExportedToCSV.Message", "Úspěšně vyexportováno do CSV.")
                w.AddResource("SuccessfullyExportedToCSV.Caption", "Export CSV")

                w.AddResource("SelectedFileDoesNotMatchGenericSpecifications.Message", "The selected File does not match the specifications for GENERIC CSV files.")

                w.AddResource("TasterDialogIstOffen.Message", "Please close the probe dialog in PC-DMIS" & Environment.NewLine & Environment.NewLine & "Then continue with OK")
                w.AddResource("TasterDialogIstOffen.Caption", "Probe dialog is open")

                w.AddResource("MessprogrammWurdeGeöffnet.Message", "Právě byl otevřen měřicí program." & Environment.NewLine & Environment.NewLine & "Chcete synchronizovat aktuálně načtené prvky s tímto měřicím programem?")
                w.AddResource("MessprogrammWurdeGeöffnet.Caption", "Byl otevřen měřicí program")

                w.AddResource("DeleteMarkedFeatures.Message", "Smazání označených prvků může poškodit měřicí program." & Environment.NewLine & Environment.NewLine & "Je OK smazat označené prvky?")
                w.AddResource("DeleteMarkedFeatures.Caption", "Vymazat označené prvky")

                w.AddResource("Messagbox_FeatureWithPOPointIsAlreadyPresentInMR.Message", "Rutina měření již obsahuje funkci s{0}{0}ID={1}{0}{0}Bod PO s ID={2} nelze přidat.")

                ' Same three indices as the other branches, with {1} quoted and {2} standing
                ' alone, so the arguments a caller passes for "de" or "gb" fit here unchanged.
                w.AddResource("ProductStructureFileIsMissing.Message", "Chybí soubor product_structure.{0}{0}Zkopírujte prosím '{1}' do složky inspekčního plánu:{0}{0}{2}{0}{0}Operace je přerušena.")
                w.AddResource("ProductStructureFileIsMissing.Caption", "Chybí soubor {0}")

                w.AddResource("Messagebox_DuplicateFeaturesWereFoundDuringImport.Caption", "Byly nalezeny duplicitní prvky")
                w.AddResource("Messagebox_DuplicateFeaturesWereFoundDuringImport.Message", "Tyto duplicitní prvky byly nalezeny při importu:{0}{0}{1}{0}{0}„Vezměte prosím na vědomí, že podle návrhu se importuje pouze první instance každého prvku.")

                w.AddResource("DeleteExistingFilter.Message", "Všechny existující filtry ve složce filtrů budou smazány.." & Environment.NewLine & Environment.NewLine & "Jsi si jistý/á?")
                w.AddResource("DeleteExistingFilter.Caption", "Odebrat stávající filtr")
        End Select
    End Sub

    ''' <summary>
    ''' Adds 23 ".Text" entries. Unlike the other four procedures, the writer is passed ByVal.
    ''' ResXResourceWriter is a reference type, so AddResource still acts on the caller's writer;
    ''' only reassigning w inside would stay local.
    ''' </summary>
    Public Sub Localize_Text(w As ResXResourceWriter, sLang As String)
        ' The same exact match on three codes as in the other procedures; any other value writes
        ' no ".Text" entries.
        Select Case sLang
            Case "de"
                ' The seven ChangeFeatures* names form a set of related options. Each branch
                ' supplies all seven, in capitals.
                w.AddResource("ChangeFeaturesTolerance.Text", "TOLERANZ")
                w.AddResource("ChangeFeaturesKField.Text", "K-FELD")
                w.AddResource("ChangeFeaturesMissingFidesLine.Text", "FIDESZEILE FEHLT")
                w.AddResource("ChangeFeaturesNoXYZ.Text", "OHNE XYZ")
                w.AddResource("ChangeFeaturesXYZ.Text", "NUR XYZ")
                w.AddResource("ChangeFeaturesAll.Text", "ALLE")
                w.AddResource("ChangeFeaturesReportVector.Text", "REPORTVEKTOR")
                ' OlderFileStatus and NewerFileStatus form a pair of labels, and each branch sets
                ' both, so the two sides of a comparison are always labelled in the same language.
                w.AddResource("OlderFileStatus.Text", "Alter Dateistand")
                w.AddResource("NewerFileStatus.Text", "Neuer Dateistand")
                w.AddResource("CompareFiles.Text", "Vergleich Dateien")
                ' Anzahl, Suchen, Laden, Wahr and similar are German words used as keys in every
                ' branch. The key stays fixed; only the value changes per language.
                w.AddResource("Anzahl.Text", "Anzahl")
                w.AddResource("Suchen.Text", "Suchen")
                w.AddResource("Laden.Text", "Laden")
                w.AddResource("UnDefiniert.Text", "Nicht definiert")
                w.AddResource("Wahr.Text", "Wahr")
                w.AddResource("ReferencedFeaturesNotFound.Text", "Diese referenzierten Elemente wurden nicht in den CSV-Dateien gefunden!")
                w.AddResource("VorhandeneNormteile.Text", "Vorhandene Normteile")
                w.AddResource("BenötigteNormteile.Text", "Benötigte Normteile")
                w.AddResource("Thickness.Text", "Blechstärke")
                w.AddResource("Typ.Text", "Typ")
                w.AddResource("Name.Text", "Name")
                ' These two ".Text" values label two radio-button alternatives; each branch
                ' provides both names, so neither button is left without a label for a supported
                ' language.
                w.AddResource("RadioButton_CreateNewMeasurementRoutine.Text", "Erstelle neues Messprogramm")
                w.AddResource("RadioButton_AppendToActiveMeasurementRoutine.Text", "Hinzufügen zum aktuellen Messprogramm ")
            ' The English branch adds the same 23 names as the German one.
            Case "gb"
                w.AddResource("ChangeFeaturesTolerance.Text", "TOLERANCE")
                w.AddResource("ChangeFeaturesKField.Text", "K-FIELD")
                w.AddResource("ChangeFeaturesMissingFidesLine.Text", "MISSING FIDESLINE")
                w.AddResource("ChangeFeaturesNoXYZ.Text", "WITHOUT XYZ")
                w.AddResource("ChangeFeaturesXYZ.Text", "ONLY XYZ")
                w.AddResource("ChangeFeaturesAll.Text", "ALL")
                w.AddResource("ChangeFeaturesReportVector.Text", "REPORT VECTOR")
                w.AddResource("OlderFileStatus.Text", "Older file status")
                w.AddResource("NewerFileStatus.Text", "Newer file status")
                w.AddResource("CompareFiles.Text", "Compare files")
                w.AddResource("Anzahl.Text", "Amount")
                w.AddResource("Suchen.Text", "Search")
                w.AddResource("Laden.Text", "Loading")
                w.AddResource("UnDefiniert.Text", "Undefined")
                w.AddResource("Wahr.Text", "True")
                w.AddResource("ReferencedFeaturesNotFound.Text", "These referenced features were not found in the CSV files!")
                w.AddResource("VorhandeneNormteile.Text", "Available standard parts")
                w.AddResource("BenötigteNormteile.Text", "Requested standard parts")
                w.AddResource("Thickness.Text", "Thickness")
                w.AddResource("Typ.Text", "Type")
                w.AddResource("Name.Text", "Name")
                w.AddResource("RadioButton_CreateNewMeasurementRoutine.Text", "Create new measurement routine")
                w.AddResource("RadioButton_AppendToActiveMeasurementRoutine.Text", "Append to active measurement routine")
            ' The same 23 names as the other branches, which keeps ".Text" lookups consistent for
            ' all three supported codes.
            Case "cz"
                w.AddResource("ChangeFeaturesTolerance.Text", "TOLERANCE")
                w.AddResource("ChangeFeaturesKField.Text", "K-POLE")
                w.AddResource("ChangeFeaturesMissingFidesLine.Text", "CHYBEJICI FIDESLINE")
                w.AddResource("ChangeFeaturesNoXYZ.Text", "BEZ XYZ")
                w.AddResource("ChangeFeaturesXYZ.Text", "JEN XYZ")
                w.AddResource("ChangeFeaturesAll.Text", "VŠE")
                w.AddResource("ChangeFeaturesReportVector.Text", "REPORT VEKTORU")
                w.AddResource("OlderFileStatus.Text", "Starší stav souboru")
                w.AddResource("NewerFileStatus.Text", "Novější stav souboru")
                w.AddResource("CompareFiles.Text", "Porovnat soubory")
                w.AddResource("Anzahl.Text", "Množství")
                w.AddResource("Suchen.Text", "Hledat")
                w.AddResource("Laden.Text", "Nahrávání")
                w.AddResource("UnDefiniert.Text", "Nedefinováno")
                w.AddResource("Wahr.Text", "Pravda")
                w.AddResource("ReferencedFeaturesNotFound.Text", "Tyto odkazované prvky nebyly nalezeny v souborech CSV!")
                w.AddResource("VorhandeneNormteile.Text", "Dostupné standardní díly")
                w.AddResource("BenötigteNormteile.Text", "Požadované standardní díly")
                w.AddResource("Thickness.Text", "Tloušťka")
                w.AddResource("Typ.Text", "Typ")
                w.AddResource("Name.Text", "Jméno")
                w.AddResource("RadioButton_CreateNewMeasurementRoutine.Text", "Vytvořte nový program měření")
                w.AddResource("RadioButton_AppendToActiveMeasurementRoutine.Text", "Přidání k aktuálnímu programu měření")
        End Select
    End Sub

End Module
End Namespace
