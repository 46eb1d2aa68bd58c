Imports System.Resources

Namespace CSVConverterView.Localize
''' <summary>
''' Writes the task dialog texts into a resource file, one Sub per dialog. Each Sub adds keys of the
''' form "TaskDialog_&lt;Dialog&gt;.&lt;Part&gt;". These keys are the lookup names, so a rename here
''' needs the same rename in every language branch and wherever the texts are read. Friend keeps
''' these Subs inside this assembly.
''' </summary>
Friend Module Module_TaskDialog_UnsupportedFeatures
    ''' <summary>
    ''' The caller owns the writer and decides when the file is generated; these Subs only add
    ''' entries. ResXResourceWriter refuses AddResource once its resources have been generated, so
    ''' this has to run before the caller generates or closes the writer. This dialog adds twelve
    ''' keys per language.
    ''' </summary>
    Public Sub Localize_TaskDialog_UnsupportedLaserFeatures(ByRef w As ResXResourceWriter, sLanguage As String)
        ' Only "de", "gb" and "cz" are handled. Any other code, or Nothing, falls through without
        ' adding a key, and that file then has none of this dialog's texts.
        Select Case sLanguage
            ' The match is an exact string comparison. Under the default Option Compare Binary,
            ' "DE", "De" or "de-DE" match no Case, so the call returns without adding anything.
            ' Callers must pass exactly the short codes listed here.
            Case "de"
                ' Each key is the dialog prefix, a dot and a part name, all in one flat string.
                ' The dot does not split a namespace, so a reader must ask for the whole key.
                ' ResourceManager lookups are case-sensitive unless IgnoreCase is set, so
                ' "mainInstruction" would not find this entry.
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.MainInstruction", "Nicht unterstützte Laser Elementetypen")
                ' The text has no {0} placeholder, so it can be read without String.Format.
                ' Whatever the dialog lists under this sentence has to be supplied apart from this
                ' string.
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.Content_1", "Folgende Elementtypen können nicht als Laser Elemente geschrieben werden")
                ' Content_2 is added in every language so that each file carries the same key set
                ' as the others.
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.Content_2", "")
                ' The same German wording is stored again under the TaktilSpaghettiCoded and
                ' DimensionsAboveFeatures prefixes. Each copy is a separate entry, so editing this
                ' one leaves the other dialogs' texts as they are.
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.Content_UnmarkedRMEASFeature", "Diese Elemente sind als RMEAS Elemente miteinander verknüpft, aber nicht alle sind auch schon markiert")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.VerificationText", "Nicht mehr anzeigen")
                ' "Ok" is the same in all three languages, yet each branch still adds it. That
                ' keeps the key present in every generated file.
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.CommandButtons_Ok", "Ok")
                ' This button text refers to PO points, not to the features the other buttons act
                ' on. These Subs only store the label, and nothing here carries out the removal.
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.CommandButtons_Delete", "Alle hinzugefügten PO Punkte löschen")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.CommandButtons_UnmarkFeatures", "Nicht unterstützte Elemente nur unmarkieren")
                ' The key says WriteFeatures but the label says the unsupported features are
                ' skipped. Code and translators have to go by the key, since the wording of the
                ' label does not match its name.
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.CommandButtons_WriteFeatures", "Nicht unterstützte Elemente überspringen")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.ShowDetails", "Zeige Details")
                ' ShowDetails and HideDetails come as a pair in every dialog here. Adding or
                ' removing one without the other leaves the files with half of the pair.
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.HideDetails", "Verberge Details")
                ' The text tells the user that skipped features get unmarked; keep it in step with
                ' what the write step does with skipped features.
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.ExpandedInfo", "Alle markierten Elemente, die nicht als Laser Elemente unterstützt werden, können entweder nur unmarkiert werden, oder werden beim Schreiben übersprungen. Die übersprungenen Elemente werden unmarkiert.")
            ' The "gb" branch mirrors "de" key for key. The order of the AddResource calls only
            ' sets the order of entries in the written file; lookup is by name, so reordering
            ' lines changes nothing a reader sees.
            Case "gb"
                ' Per call, twelve entries go to w. Running this Sub once for each of "de", "gb"
                ' and "cz", each on its own writer, gives 36 entries spread over three files,
                ' twelve in each.
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.MainInstruction", "Unsupported Laser feature types")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.Content_1", "These feature types cannot be written as laser features")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.Content_2", "")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.Content_UnmarkedRMEASFeature", "These Feature are link as RMEAS features but are not all of it are marked for writing")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.VerificationText", "Do not show me again")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.CommandButtons_Delete", "Remove all added PO points")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.CommandButtons_UnmarkFeatures", "Only unmark unsupported features")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.CommandButtons_WriteFeatures", "Skip unsupported features")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.ShowDetails", "Show details")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.HideDetails", "Hide details")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.ExpandedInfo", "All marked features that are unsupported as laser features can either only get unmarked or can get skipped during the write operation. The skipped features will get unmarked.")
            ' The "cz" branch of this dialog is fully Czech. The standard parts, flip and
            ' dimensions dialogs instead route "cz" into the English branch, and the BK dialog
            ' mixes English and Czech.
            Case "cz"
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.MainInstruction", "Nepodporovaný typ prvku laseru")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.Content_1", "Tyto typy prvků nelze zapisovat jako prvky laseru")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.Content_2", "")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.Content_UnmarkedRMEASFeature", "Tyto prvky jsou propojeny jako funkce RMEAS, ale nejsou všechny označeny pro zápis")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.VerificationText", "Již nezobrazovat")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.CommandButtons_Delete", "Odstranit všechny přidané PO body")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.CommandButtons_UnmarkFeatures", "Zrušit označení jen u nepodporovaných prvků")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.CommandButtons_WriteFeatures", "Přeskočit nepodporované prvky")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.ShowDetails", "Zobrazit detaily")
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.HideDetails", "Skrýt detaily")
                ' This is the last key of the dialog for "cz". A key added to one language branch
                ' has to be added to the other two, or the files stop carrying the same key set.
                w.AddResource("TaskDialog_UnsupportedLaserFeatures.ExpandedInfo", "Všechny označené prvky, které nejsou podporovány jako laserové prvky, mohou být buď neoznačeny nebo mohou být během operace zápisu přeskočeny. Přeskočené prvky budou odznačené.")
        End Select
    End Sub
    ''' <summary>
    ''' Same twelve keys as the laser dialog, under the TaktilSpaghettiCoded prefix. The texts say
    ''' these feature types can only be written as tactile ESF.
    ''' </summary>
    Public Sub Localize_TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures(ByRef w As ResXResourceWriter, sLanguage As String)
        ' w is never reassigned in any of these Subs, so ByRef behaves like ByVal here. A writer
        ' that is Nothing throws NullReferenceException at the first AddResource of a matched
        ' branch. With an unmatched code, w is never touched and nothing is thrown.
        Select Case sLanguage
            Case "de"
                ' In the "de" branch, only MainInstruction, Content_1 and ExpandedInfo differ from
                ' the laser dialog. The other nine texts are copies, kept under their own prefix
                ' so each dialog can be reworded on its own.
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.MainInstruction", "Nicht unterstützte Taktile Elementetypen")
                ' This Content_1 says the types can only be written as tactile ESF. That is a
                ' different statement from the laser dialog's "cannot be written". Translations
                ' should keep that sense, not copy the laser text.
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.Content_1", "Folgende Elementtypen können nur als taktile ESF geschrieben werden")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.Content_2", "")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.Content_UnmarkedRMEASFeature", "Diese Elemente sind als RMEAS Elemente miteinander verknüpft, aber nicht alle sind auch schon markiert")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.VerificationText", "Nicht mehr anzeigen")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_Delete", "Alle hinzugefügten PO Punkte löschen")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_UnmarkFeatures", "Nicht unterstützte Elemente nur unmarkieren")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_WriteFeatures", "Nicht unterstützte Elemente überspringen")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.ShowDetails", "Zeige Details")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.HideDetails", "Verberge Details")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.ExpandedInfo", "Alle markierten Elemente, die nur als taktile ESF unterstützt werden, können entweder nur unmarkiert werden, oder werden beim Schreiben übersprungen. Die übersprungenen Elemente werden unmarkiert.")
            ' Same twelve key suffixes as the "de" branch, in the same order.
            Case "gb"
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.MainInstruction", "Unsupported tactile feature types")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.Content_1", "These feature types can only be written as tactile ESF features")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.Content_2", "")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.Content_UnmarkedRMEASFeature", "These Feature are link as RMEAS features but are not all of it are marked for writing")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.VerificationText", "Do not show me again")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_Delete", "Remove all added PO points")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_UnmarkFeatures", "Only unmark unsupported features")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_WriteFeatures", "Skip unsupported features")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.ShowDetails", "Show details")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.HideDetails", "Hide details")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.ExpandedInfo", "All marked features that are only available as tactile ESF features can either only get unmarked or can get skipped during the write operation. The skipped features will get unmarked.")
            ' The Czech branch is fully translated here, as it is in the laser dialog.
            Case "cz"
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.MainInstruction", "Nepodporované typy dotykových prvků")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.Content_1", "Tyto typy prvků mohou být zapsány pouze jako dotykové prvky ESF")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.Content_2", "")
                ' This Czech RMEAS text differs by one word from the laser dialog's Czech entry,
                ' so the copies are not identical across dialogs. Compare them per prefix before
                ' assuming they match.
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.Content_UnmarkedRMEASFeature", "Tyto prvky jsou propojeny jako prvky RMEAS, ale nejsou všechny označeny pro zápis")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.VerificationText", "Již nezobrazovat")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_Delete", "Odstranit všechny přidané PO body")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_UnmarkFeatures", "Zrušit označení jen u nepodporovaných prvků")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.CommandButtons_WriteFeatures", "Přeskočit nepodporované prvky")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.ShowDetails", "Zobrazit detaily")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.HideDetails", "Skrýt detaily")
                w.AddResource("TaskDialog_UnsupportedTaktilSpaghettiCodedFeatures.ExpandedInfo", "Všechny označené prvky, které jsou k dispozici pouze jako dotykové prvky ESF, mohou být během zápisu buď neoznačeny, nebo mohou být přeskočeny. Přeskočené prvky budou odznačené.")
        End Select
    End Sub
    ''' <summary>
    ''' Smaller key set: there is no Content_UnmarkedRMEASFeature and no CommandButtons_Delete, so
    ''' nothing should look up those keys for this dialog. The texts say BP while the key prefix
    ''' says BK; keep the prefix exactly as written.
    ''' </summary>
    Public Sub Localize_TaskDialog_UnsupportedBKFeatures(ByRef w As ResXResourceWriter, sLanguage As String)
        ' Ten keys per language: the laser dialog's twelve minus the two named in the summary. A
        ' lookup of Content_UnmarkedRMEASFeature or CommandButtons_Delete under this prefix finds
        ' no entry in these files.
        Select Case sLanguage
            Case "de"
                w.AddResource("TaskDialog_UnsupportedBKFeatures.MainInstruction", "Nicht unterstützte BP Elemente")
                ' The point name inside this text is literal, and no shared constant supplies it.
                ' If the name changes, it must be edited by hand in each language branch.
                w.AddResource("TaskDialog_UnsupportedBKFeatures.Content_1", "Bei folgenden BK Elementen fehlt die Definition des Punktes VWG_FORM_PT2")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.Content_2", "")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.VerificationText", "Nicht mehr anzeigen")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.CommandButtons_UnmarkFeatures", "Nicht unterstützte Elemente nur unmarkieren")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.CommandButtons_WriteFeatures", "Nicht unterstützte Elemente überspringen")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.ShowDetails", "Zeige Details")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.HideDetails", "Verberge Details")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.ExpandedInfo", "Alle markierten BP Elemente können entweder nur unmarkiert werden, oder werden beim Schreiben übersprungen. Die übersprungenen Elemente werden unmarkiert.")
            Case "gb"
                ' The "gb" branch carries the same ten key suffixes as "de".
                w.AddResource("TaskDialog_UnsupportedBKFeatures.MainInstruction", "Unsupported BP features")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.Content_1", "These BP features are missing the definition of point VWG_FORM_PT2")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.Content_2", "")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.VerificationText", "Do not show me again")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.CommandButtons_UnmarkFeatures", "Only unmark unsupported features")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.CommandButtons_WriteFeatures", "Skip unsupported features")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.ShowDetails", "Show details")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.HideDetails", "Hide details")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.ExpandedInfo", "All marked BP features features can either only get unmarked or can get skipped during the write operation. The skipped features will get unmarked.")
            ' The "cz" branch stores English texts for MainInstruction, Content_1 and
            ' ExpandedInfo, while its other entries are Czech.
            Case "cz"
                w.AddResource("TaskDialog_UnsupportedBKFeatures.MainInstruction", "Unsupported BP features")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.Content_1", "These BP features are missing the definition of point VWG_FORM_PT2")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.Content_2", "")
                ' From here on the "cz" entries are Czech. VerificationText through HideDetails
                ' match the Czech texts of the laser dialog word for word.
                w.AddResource("TaskDialog_UnsupportedBKFeatures.VerificationText", "Již nezobrazovat")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.CommandButtons_UnmarkFeatures", "Zrušit označení jen u nepodporovaných prvků")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.CommandButtons_WriteFeatures", "Přeskočit nepodporované prvky")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.ShowDetails", "Zobrazit detaily")
                w.AddResource("TaskDialog_UnsupportedBKFeatures.HideDetails", "Skrýt detaily")
                ' This value is the same string as the "gb" ExpandedInfo above, so an edit to the
                ' English wording needs to be made in both places.
                w.AddResource("TaskDialog_UnsupportedBKFeatures.ExpandedInfo", "All marked BP features features can either only get unmarked or can get skipped during the write operation. The skipped features will get unmarked.")
        End Select
    End Sub
    ''' <summary>
    ''' Eight keys per language. There is no VerificationText, CommandButtons_Ok,
    ''' CommandButtons_Delete or Content_UnmarkedRMEASFeature for this dialog.
    ''' </summary>
    Public Sub Localize_TaskDialog_UnsupportedStandardPartsFound(ByRef w As ResXResourceWriter, sLanguage As String)
        ' Eight keys: MainInstruction, Content_1, Content_2, UnmarkFeatures, WriteFeatures,
        ' ShowDetails, HideDetails and ExpandedInfo. These are the only CommandButtons keys this
        ' dialog has.
        Select Case sLanguage
            Case "de"
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.MainInstruction", "Nicht unterstützte Normteiltypen sind zugewiesen")
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.Content_1", "Folgende Normteiltypen sind nicht unterstützt und können deshalb nicht zugewiesen werden")
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.Content_2", "")
                ' Here the UnmarkFeatures label speaks of removing the selection rather than
                ' unmarking, while the key suffix matches the other dialogs. The key, not the
                ' wording, is what readers depend on.
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.CommandButtons_UnmarkFeatures", "Auswahl für Elemente mit nicht unterstützten Normteiltypen aufheben")
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.CommandButtons_WriteFeatures", "Elemente mit nicht unterstützten Normteiltypen überspringen")
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.ShowDetails", "Zeige Details")
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.HideDetails", "Verberge Details")
                ' Unlike the laser, tactile and BK dialogs, this ExpandedInfo names the program
                ' being written to and does not mention unmarking skipped features.
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.ExpandedInfo", "Für alle Elemente mit nicht unterstützten Normteiltypen kann entweder die Auswahl aufgehoben werden, oder sie können beim Schreiben nach PC-DMIS übersprungen werden.")
            ' "cz" shares this branch, so the Czech file gets the English texts for this dialog.
            Case "gb", "cz"
                ' Both "gb" and "cz" run these eight lines. To give Czech its own texts later, a
                ' new "cz" branch must add all eight keys, or the Czech file loses this dialog's
                ' entries.
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.MainInstruction", "Unsupported standard part types are assigned")
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.Content_1", "These standard part types are not supported and therefore cannot get assigned to a feature")
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.Content_2", "")
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.CommandButtons_UnmarkFeatures", "Only unselect feature with unsupported standard part types")
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.CommandButtons_WriteFeatures", "Skip features with unsupported standard part types")
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.ShowDetails", "Show details")
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.HideDetails", "Hide details")
                w.AddResource("TaskDialog_UnsupportedStandardPartsFound.ExpandedInfo", "All features with unsupported standard part types can either only get unselected or can get skipped during the write operation to PC-DMIS.")
        End Select
    End Sub
    ''' <summary>
    ''' Same eight-key set as the standard parts dialog, and here too the Czech file gets the
    ''' English texts.
    ''' </summary>
    Public Sub Localize_TaskDialog_UnsupportedFeaturesForFlipOperation(ByRef w As ResXResourceWriter, sLanguage As String)
        ' Language handling matches the standard parts Sub: "de" is German, "gb" and "cz" share
        ' one branch, and any other code adds nothing.
        Select Case sLanguage
            Case "de"
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.MainInstruction", "Nicht unterstützte Elementetypen für Flip Vorgang")
                ' Content_1 cites a specification by number in both languages. Since one English
                ' string serves both "gb" and "cz", that reference only needs to be kept in step
                ' between this line and the English one.
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.Content_1", "Folgende Elementetypen können per Spezifikation VW 10126-3-1 2018-02 nicht geflippt werden")
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.Content_2", "")
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.CommandButtons_UnmarkFeatures", "Auswahl für nicht unterstützte Elemente aufheben")
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.CommandButtons_WriteFeatures", "Nicht unterstützte Elemente überspringen")
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.ShowDetails", "Zeige Details")
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.HideDetails", "Verberge Details")
                ' This ExpandedInfo speaks of the flip step rather than of writing, and it does
                ' not say that skipped features get unmarked.
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.ExpandedInfo", "Für alle nicht unterstützten Elemente kann entweder die Auswahl aufgehoben werden, oder sie können beim Flip Vorgang übersprungen werden.")
            Case "gb", "cz"
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.MainInstruction", "Unsupported feature types for flip operation")
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.Content_1", "These feature types are not supported for a flip operation per spezifikation VW 10126-3-1 2018-02")
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.Content_2", "")
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.CommandButtons_UnmarkFeatures", "Only unselect unsupported features")
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.CommandButtons_WriteFeatures", "Skip unsupported features")
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.ShowDetails", "Show details")
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.HideDetails", "Hide details")
                w.AddResource("TaskDialog_UnsupportedFeaturesForFlipOperation.ExpandedInfo", "All unsupported features can either only get unselected or can get skipped during the flip operation.")
        End Select
    End Sub

    ''' <summary>
    ''' Offers CommandButtons_EditDimensionInsertionPoint and CommandButtons_SkipFeatures in place
    ''' of the UnmarkFeatures and WriteFeatures buttons the other dialogs use. It writes twelve keys
    ''' per language.
    ''' </summary>
    Public Sub Localize_TaskDialog_DimensionsAboveFeatures(ByRef w As ResXResourceWriter, sLanguage As String)
        ' Twelve keys per language, with no UnmarkFeatures or WriteFeatures. A lookup of those two
        ' suffixes under this prefix finds nothing, even though most other dialogs here carry
        ' them.
        Select Case sLanguage
            Case "de"
                ' The German MainInstruction ends with a trailing space. The value is stored
                ' exactly as written, so the space stays part of the text.
                w.AddResource("TaskDialog_DimensionsAboveFeatures.MainInstruction", "Merkmal oberhalb Element ")
                ' Both Content_1 texts end with "für" or "for", so they read as a lead-in to text
                ' that follows. The string itself holds no placeholder for it.
                w.AddResource("TaskDialog_DimensionsAboveFeatures.Content_1", "Das Merkmale kann nicht ins Messprogramm geschrieben werden oberhalb des Elements für")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.Content_2", "")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.Content_UnmarkedRMEASFeature", "Diese Elemente sind als RMEAS Elemente miteinander verknüpft, aber nicht alle sind auch schon markiert")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.VerificationText", "Nicht mehr anzeigen")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.CommandButtons_Delete", "Alle hinzugefügten PO Punkte löschen")
                ' This button's label and the second paragraph of ExpandedInfo both describe
                ' changing the insertion position of the dimensions. When one is reworded, the
                ' other should be reworded to match.
                w.AddResource("TaskDialog_DimensionsAboveFeatures.CommandButtons_EditDimensionInsertionPoint", "Einfügeposition der Merkmale bearbeiten")
                ' SkipFeatures takes the place of WriteFeatures here. Its label does not mention
                ' unmarking; that is said only in the ExpandedInfo text.
                w.AddResource("TaskDialog_DimensionsAboveFeatures.CommandButtons_SkipFeatures", "Elemente überspringen")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.ShowDetails", "Zeige Details")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.HideDetails", "Verberge Details")
                ' Environment.NewLine is evaluated when the file is written, so the stored text
                ' holds two line breaks, each CR LF on Windows. That leaves one blank line between
                ' the two paragraphs.
                w.AddResource("TaskDialog_DimensionsAboveFeatures.ExpandedInfo", "Diese Elemente können beim Schreiben übersprungen werden. Die übersprungenen Elemente werden unmarkiert." + Environment.NewLine + Environment.NewLine + "Es besteht auch die Möglichkeit das Scheiben abzubrechen, um die Einfügeposition für die Merkmale in den Einstellungen zu ändern.")
            ' "cz" shares this branch as well, so the Czech file holds the English texts.
            Case "gb", "cz"
                w.AddResource("TaskDialog_DimensionsAboveFeatures.MainInstruction", "Dimensions above features")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.Content_1", "The dimension can not be written to the measurement routine above the feature for")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.Content_2", "")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.Content_UnmarkedRMEASFeature", "These Feature are link as RMEAS features but are not all of it are marked for writing")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.VerificationText", "Do not show me again")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.CommandButtons_Delete", "Remove all added PO points")
                ' The English button label says "position" while the key says "Point". Lookups go
                ' by the key suffix, so the wording can change without touching the key.
                w.AddResource("TaskDialog_DimensionsAboveFeatures.CommandButtons_EditDimensionInsertionPoint", "Edit dimension insertion position")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.CommandButtons_SkipFeatures", "Skip features")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.ShowDetails", "Show details")
                w.AddResource("TaskDialog_DimensionsAboveFeatures.HideDetails", "Hide details")
                ' The + operator joins strings here because every operand is a String. A
                ' non-String operand would make VB try numeric addition, so & is the join to use
                ' if other values are ever added.
                w.AddResource("TaskDialog_DimensionsAboveFeatures.ExpandedInfo", "These features can get skipped during the write operation. The skipped features will get unmarked." + Environment.NewLine + Environment.NewLine + "It's also possible to cancel from the write operation to edit the insertion position for the dimensions in the settings.")
        End Select
    End Sub
End Module
End Namespace
