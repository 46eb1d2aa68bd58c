' Holds the localized texts for three task dialogs and writes their translations into .resx files.
' Each dialog class copies its strings out of the CSV converter resource class once, in its
' constructor, into the shared base properties. Localize_TaskDialogs builds one of each and hands
' them out through read-only properties. The Shared CreateInstance methods work the other way
' round: given an open ResXResourceWriter and a language code, they add the German, English or
' Czech text for each of the eight fields the constructor reads. Keys are the dialog prefix, a dot
' and the field name, while the resource properties have an underscore in that place.
Namespace CSVConverterView.ViewModel
''' <summary>
''' A set of settable strings shared by the dialog classes below. It fills nothing itself, so any
''' field a subclass leaves unset stays Nothing.
''' </summary>
Public Class Localize_TaskDialogBase

    Public Property MainInstruction As String
    Public Property Content As String
    Public Property ExpandedInfo As String

    ''' <summary>
    ''' Captions for up to three command buttons; the dialog constructors shown here assign only
    ''' CommandButtonFirst.
    ''' </summary>
    Public Property CommandButtonFirst As String
    Public Property CommandButtonSecone As String
    Public Property CommandButtonThird As String

    'Kann scheinbar nicht bearbeitet werden! -> Scheint eingebaut zu sein
    Public Property ShowDetails As String
    Public Property HideDetails As String

    'checkBox
    Public Property VerificationText As String

    Public Property FooterText As String

    Sub New()

    End Sub

End Class
''' <summary>
''' Owns one instance of each dialog text class, created in its constructor and never replaced, so
''' every read of a property returns the same object.
''' </summary>
Public Class Localize_TaskDialogs

    ''' <summary>
    ''' Assigned only in Sub New; the properties have no setters, so these objects cannot be swapped
    ''' later.
    ''' </summary>
    Private _CreateInspectionFilesComment As Localize_TaskDialog_CreateInspectionFilesComment
    Private _UpdateInspectionFilesComment As Localize_TaskDialog_UpdateInspectionFilesComment
    Private _ExportXYZ As Localize_TaskDialog_ExportXYZ

    Public ReadOnly Property CreateInspectionFilesComment As Localize_TaskDialog_CreateInspectionFilesComment
        Get
            Return _CreateInspectionFilesComment
        End Get
    End Property
    Public ReadOnly Property UpdateInspectionFilesComment As Localize_TaskDialog_UpdateInspectionFilesComment
        Get
            Return _UpdateInspectionFilesComment
        End Get
    End Property

    Public ReadOnly Property ExportXYZ As Localize_TaskDialog_ExportXYZ
        Get
            Return _ExportXYZ
        End Get

    End Property


    ''' <summary>
    ''' The three dialog objects read their resource strings here, at construction. A
    ''' Localize_TaskDialogs built before the resource values change keeps the old texts.
    ''' </summary>
    Sub New()

        _CreateInspectionFilesComment = New Localize_TaskDialog_CreateInspectionFilesComment

        _UpdateInspectionFilesComment = New Localize_TaskDialog_UpdateInspectionFilesComment

        _ExportXYZ = New Localize_TaskDialog_ExportXYZ

    End Sub
End Class
''' <summary>
''' Texts for the dialog asking whether to embed the selected inspection files into the measurement
''' routine. To add a field, set it in Sub New and write a matching key for each language in
''' CreateInstance.
''' </summary>
Public Class Localize_TaskDialog_CreateInspectionFilesComment
    Inherits Localize_TaskDialogBase

    ''' <summary>
    ''' Copies eight resource values into the base properties once. Because these are plain property
    ''' assignments, later changes in the resource class are not reflected in this instance.
    ''' </summary>
    Sub New()

        '_Diese Felder können angepasst werden
        Me.MainInstruction = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_CreateInspectionFilesComment_MainInstruction
        Me.Content = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_CreateInspectionFilesComment_Content
        Me.ExpandedInfo = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_CreateInspectionFilesComment_ExpandedInfo

        Me.CommandButtonFirst = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_CreateInspectionFilesComment_CommandButtonFirst
        Me.ShowDetails = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_CreateInspectionFilesComment_ShowDetails
        Me.HideDetails = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_CreateInspectionFilesComment_HideDetails
        Me.VerificationText = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_CreateInspectionFilesComment_VerificationText

        Me.FooterText = Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_CreateInspectionFilesComment_FooterText

    End Sub

    ''' <summary>
    ''' Writes this dialog's eight texts for one language into the given ResXResourceWriter; nothing
    ''' reaches the file until the caller generates or closes the writer. The known codes are "de",
    ''' "gb" and "cz". Nothing or any other code matches no case, adds nothing and still returns
    ''' True. A Nothing writer throws only when a case matches.
    ''' </summary>
    Public Shared Function CreateInstance(ByVal w As System.Resources.ResXResourceWriter, ByVal SelectedLanguage As String) As Boolean
        Dim tmpb As Boolean = False

        Select Case SelectedLanguage
            Case "de"
                ' Each key matches a property read in Sub New, with a dot where the property has
                ' an underscore. For example, TaskDialog_CreateInspectionFilesComment.Content
                ' pairs with TaskDialog_CreateInspectionFilesComment_Content.
                w.AddResource("TaskDialog_CreateInspectionFilesComment.MainInstruction", "Prüfplan-Dateien einbetten")
                w.AddResource("TaskDialog_CreateInspectionFilesComment.Content", "Möchten Sie die ausgewählten Prüfplan-Dateien ins Messprogramm einbetten?")
                w.AddResource("TaskDialog_CreateInspectionFilesComment.ExpandedInfo", "Die ausgewählten Prüfplan-Dateien werden im Messprogramm in einem Kommentar hinterlegt. Das vereinfacht das erneute Einlesen und die Information wird mit dem Messprogramm weitergegeben.")

                w.AddResource("TaskDialog_CreateInspectionFilesComment.CommandButtonFirst", "Prüfplan-Dateien einbetten")
                w.AddResource("TaskDialog_CreateInspectionFilesComment.VerificationText", "Nicht mehr anzeigen")

                w.AddResource("TaskDialog_CreateInspectionFilesComment.ShowDetails", "Zeige Details")
                w.AddResource("TaskDialog_CreateInspectionFilesComment.HideDetails", "Verberge Details")

                w.AddResource("TaskDialog_CreateInspectionFilesComment.FooterText", "Weitere Informationen")

            ' Codes are compared as whole strings, so "en" or "cs" fall through without adding
            ' anything.
            Case "gb"
                w.AddResource("TaskDialog_CreateInspectionFilesComment.MainInstruction", "Embed the inspection files")
                w.AddResource("TaskDialog_CreateInspectionFilesComment.Content", "Do you want to embed the selected inspection files into the measurement routine?")
                w.AddResource("TaskDialog_CreateInspectionFilesComment.ExpandedInfo", "The selected inspection files will embed to a comment in the measurement routine. This simplifies re-reading and the inspection files are passed on with the measurement routine.")

                w.AddResource("TaskDialog_CreateInspectionFilesComment.CommandButtonFirst", "Embed inspection files")
                w.AddResource("TaskDialog_CreateInspectionFilesComment.VerificationText", "Do not show me again")

                w.AddResource("TaskDialog_CreateInspectionFilesComment.ShowDetails", "Show details")
                w.AddResource("TaskDialog_CreateInspectionFilesComment.HideDetails", "Hide details")

                w.AddResource("TaskDialog_CreateInspectionFilesComment.FooterText", "Further information")

            Case "cz"
                w.AddResource("TaskDialog_CreateInspectionFilesComment.MainInstruction", "Vložení kontrolních souborů")
                w.AddResource("TaskDialog_CreateInspectionFilesComment.Content", "Chcete vložit vybrané kontrolní soubory do měřicího programu?")
                w.AddResource("TaskDialog_CreateInspectionFilesComment.ExpandedInfo", "Vybrané kontrolní soubory se vloží do komentáře v měřicí rutině. Tím se zjednoduší opětovné čtení a kontrolní soubory se předají spolu s měřicím programem.")

                w.AddResource("TaskDialog_CreateInspectionFilesComment.CommandButtonFirst", "Vložit kontrolní soubory")
                w.AddResource("TaskDialog_CreateInspectionFilesComment.VerificationText", "Již nezobrazovat")

                w.AddResource("TaskDialog_CreateInspectionFilesComment.ShowDetails", "Zobrazit detaily")
                w.AddResource("TaskDialog_CreateInspectionFilesComment.HideDetails", "Skrýt detaily")

                w.AddResource("TaskDialog_CreateInspectionFilesComment.FooterText", "Další informace")
        End Select

        ' The result is True on every path, so it does not tell whether any resource was written.
        tmpb = True
        Return tmpb

    End Function

End Class
''' <summary>
''' Texts for the dialog shown after XYZ files have been created, offering to open their folder. It
''' is built the same way as the dialog class above.
''' </summary>
Public Class Localize_TaskDialog_ExportXYZ
    Inherits Localize_TaskDialogBase

    ''' <summary>
    ''' Fills the same eight fields as the other dialogs, this time from the
    ''' Localize_TaskDialog_ExportXYZ_ resource properties.
    ''' </summary>
    Sub New()

        '_Diese Felder können angepasst werden
        Me.MainInstruction = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Localize_TaskDialog_ExportXYZ_MainInstruction
        Me.Content = Localization.CSVKonverter.Resources.ResourceCSVConverter.Localize_TaskDialog_ExportXYZ_Content
        Me.ExpandedInfo = Localization.CSVKonverter.Resources.ResourceCSVConverter.Localize_TaskDialog_ExportXYZ_ExpandedInfo

        Me.CommandButtonFirst = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Localize_TaskDialog_ExportXYZ_CommandButtonFirst
        Me.ShowDetails = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Localize_TaskDialog_ExportXYZ_ShowDetails
        Me.HideDetails = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Localize_TaskDialog_ExportXYZ_HideDetails
        Me.VerificationText = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Localize_TaskDialog_ExportXYZ_VerificationText

        Me.FooterText = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.Localize_TaskDialog_ExportXYZ_FooterText
    End Sub


    ''' <summary>
    ''' Same contract as the other CreateInstance methods: one language per call, unmatched codes
    ''' add nothing, and True comes back regardless. Its keys start with
    ''' Localize_TaskDialog_ExportXYZ, whereas the other two dialogs' keys start with TaskDialog_.
    ''' </summary>
    Public Shared Function CreateInstance(ByVal w As System.Resources.ResXResourceWriter, ByVal SelectedLanguage As String) As Boolean
        ' Boolean locals start as False in Visual Basic, so this behaves like the explicit
        ' initialisation in the sibling methods.
        Dim tmpb As Boolean

        Select Case SelectedLanguage
            Case "de"
                w.AddResource("Localize_TaskDialog_ExportXYZ.MainInstruction", "Die XYZ Dateien wurden erstellt")
                w.AddResource("Localize_TaskDialog_ExportXYZ.Content", "Möchten Sie den XYZ Ordner öffen?")
                w.AddResource("Localize_TaskDialog_ExportXYZ.ExpandedInfo", "Der Ordner mit den XYZ Dateien kann auf Wunsch geöffnet werden.")

                w.AddResource("Localize_TaskDialog_ExportXYZ.CommandButtonFirst", "XYZ Ordner öffen")
                w.AddResource("Localize_TaskDialog_ExportXYZ.VerificationText", "Nicht mehr anzeigen")

                w.AddResource("Localize_TaskDialog_ExportXYZ.ShowDetails", "Zeige Details")
                w.AddResource("Localize_TaskDialog_ExportXYZ.HideDetails", "Verberge Details")

                w.AddResource("Localize_TaskDialog_ExportXYZ.FooterText", "Weitere Informationen")

            Case "gb"
                w.AddResource("Localize_TaskDialog_ExportXYZ.MainInstruction", "The XYZ files have been created")
                w.AddResource("Localize_TaskDialog_ExportXYZ.Content", "Do you want to open the XYZ folder?")
                w.AddResource("Localize_TaskDialog_ExportXYZ.ExpandedInfo", "The folder with the XYZ files can be opened if desired.")

                w.AddResource("Localize_TaskDialog_ExportXYZ.CommandButtonFirst", "Open XYZ folder")
                w.AddResource("Localize_TaskDialog_ExportXYZ.VerificationText", "Do not show me again")

                w.AddResource("Localize_TaskDialog_ExportXYZ.ShowDetails", "Show details")
                w.AddResource("Localize_TaskDialog_ExportXYZ.HideDetails", "Hide details")

                w.AddResource("Localize_TaskDialog_ExportXYZ.FooterText", "Further information")

            Case "cz"
                w.AddResource("Localize_TaskDialog_ExportXYZ.MainInstruction", "Soubory XYZ byly vytvořeny")
                w.AddResource("Localize_TaskDialog_ExportXYZ.Content", "Chcete otevřít složku XYZ?")
                w.AddResource("Localize_TaskDialog_ExportXYZ.ExpandedInfo", "Složku se soubory XYZ lze v případě potřeby otevřít.")

                w.AddResource("Localize_TaskDialog_ExportXYZ.CommandButtonFirst", "Otevřete složku XYZ")
                w.AddResource("Localize_TaskDialog_ExportXYZ.VerificationText", "Již nezobrazovat")

                w.AddResource("Localize_TaskDialog_ExportXYZ.ShowDetails", "Zobrazit detaily")
                w.AddResource("Localize_TaskDialog_ExportXYZ.HideDetails", "Skrýt detaily")

                w.AddResource("Localize_TaskDialog_ExportXYZ.FooterText", "Další informace")
        End Select

        tmpb = True
        Return tmpb

    End Function

End Class
''' <summary>
''' Texts for the dialog offered when the selected inspection files differ from the embedded ones,
''' asking whether to update the embedded comment.
''' </summary>
Public Class Localize_TaskDialog_UpdateInspectionFilesComment
    Inherits Localize_TaskDialogBase

    ''' <summary>
    ''' Reads the eight TaskDialog_UpdateInspectionFilesComment_ resource properties once, like the
    ''' other dialog constructors.
    ''' </summary>
    Sub New()
        '_Diese Felder können angepasst werden
        Me.MainInstruction = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_UpdateInspectionFilesComment_MainInstruction
        Me.Content = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_UpdateInspectionFilesComment_Content
        Me.ExpandedInfo = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_UpdateInspectionFilesComment_ExpandedInfo

        Me.CommandButtonFirst = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_UpdateInspectionFilesComment_CommandButtonFirst
        Me.ShowDetails = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_UpdateInspectionFilesComment_ShowDetails
        Me.HideDetails = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_UpdateInspectionFilesComment_HideDetails
        Me.VerificationText = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_UpdateInspectionFilesComment_VerificationText

        Me.FooterText = Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.TaskDialog_UpdateInspectionFilesComment_FooterText

    End Sub
    ''' <summary>
    ''' Writes the update-dialog texts for "de", "gb" or "cz". To add a language, add a Case here
    ''' and in the two sibling methods so that all three dialogs are translated together.
    ''' </summary>
    Public Shared Function CreateInstance(ByVal w As System.Resources.ResXResourceWriter, ByVal SelectedLanguage As String) As Boolean
        Dim tmpb As Boolean = False

        Select Case SelectedLanguage
            Case "de"
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.MainInstruction", "Eingebettete Prüfplan-Dateien aktualisieren")
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.Content", "Möchten Sie die eingebetteten Prüfplan-Dateien im Messprogramm aktualisieren?")
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.ExpandedInfo", "Die ausgewählten und die eingebetteten Prüfplan-Dateien sind unterschiedlich. Der Kommentar mit den eingebetteten Prüfplan-Dateien kann auf Wunsch aktualisiert werden.")

                w.AddResource("TaskDialog_UpdateInspectionFilesComment.CommandButtonFirst", "Prüfplan-Dateien akualisieren")
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.VerificationText", "Nicht mehr anzeigen")

                w.AddResource("TaskDialog_UpdateInspectionFilesComment.ShowDetails", "Zeige Details")
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.HideDetails", "Verberge Details")

                w.AddResource("TaskDialog_UpdateInspectionFilesComment.FooterText", "Weitere Informationen")

            Case "gb"
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.MainInstruction", "Update the emdedded inspection files")
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.Content", "Do you want update the embedded inspection files in the measurement routine?")
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.ExpandedInfo", "The selected and the embedded inspection files are different. The comment with the embedded inspection files can be updated if desired.")

                w.AddResource("TaskDialog_UpdateInspectionFilesComment.CommandButtonFirst", "Update inspection files")
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.VerificationText", "Do not show me again")

                w.AddResource("TaskDialog_UpdateInspectionFilesComment.ShowDetails", "Show details")
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.HideDetails", "Hide details")

                w.AddResource("TaskDialog_UpdateInspectionFilesComment.FooterText", "Further information")

            Case "cz"
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.MainInstruction", "Aktualizace vložených kontrolních souborů")
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.Content", "Chcete aktualizovat vložené kontrolní soubory v měřicím programu?")
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.ExpandedInfo", "Vybrané a vložené kontrolní soubory se liší. Komentář s vloženými kontrolními soubory lze v případě potřeby aktualizovat.")

                w.AddResource("TaskDialog_UpdateInspectionFilesComment.CommandButtonFirst", "Aktualizovat kontrolní soubory")
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.VerificationText", "Již nezobrazovat")

                w.AddResource("TaskDialog_UpdateInspectionFilesComment.ShowDetails", "Zobrazit detaily")
                w.AddResource("TaskDialog_UpdateInspectionFilesComment.HideDetails", "Skrýt detaily")

                w.AddResource("TaskDialog_UpdateInspectionFilesComment.FooterText", "Další informace")
        End Select

        tmpb = True
        Return tmpb

    End Function

End Class
End Namespace
