' Writes six error, warning, message, caption and question texts for one language into a resource
' writer that the caller supplies. The language code picks a branch, and each of the three
' branches adds the same six keys, so a resource built from any supported code answers the same
' lookups. A code other than "de", "gb" or "cz" adds nothing, and no English default is written. A
' failure while adding is shown in a message box and is not passed on to the caller.
Namespace CSVConverterView.Localize
Friend Class ErrorsWarningsMessages
    Public Shared Sub Create(ByRef w As System.Resources.ResXResourceWriter, ByVal sLanguage As String)

        ' Caption for the failure message box. It is built once from fixed text and does not
        ' change with the language.
        Dim Origin As String = String.Format("{0} - {1}", "ValidationErrorMessages", "Sub New()")

        Try

            ' English is chosen by "gb", not "en". There is no Case Else, so any other code falls
            ' through silently and leaves the writer without these keys.
            Select Case sLanguage

                Case "de"
                    ' German

                    w.AddResource("Error_StandardpartIsMissing", "Normteil nicht vorhanden")
                    w.AddResource("Error_FeatureExistsMoreThanOnce", "Das Element ist mehr als einmal vorhanden")
                    w.AddResource("Message_StandardpartDefinedByParameter", "Normteil definiert über Parameter")
                    w.AddResource("Error_FeatureCannotBeWritten", "Element kann nicht geschrieben werden")
                    w.AddResource("Caption_ErrorDuringImport", "Fehler beim Schreiben")
                    w.AddResource("Question_DoYouWantToContinue", "Möchten Sie fortfahren?")

                Case "gb"
                    ' English
                    w.AddResource("Error_StandardpartIsMissing", "Standardpart is missing")
                    w.AddResource("Error_FeatureExistsMoreThanOnce", "The feature exists more than once")
                    w.AddResource("Message_StandardpartDefinedByParameter", "Standard part defined by parameters")
                    w.AddResource("Error_FeatureCannotBeWritten", "Feature cannot be written")
                    w.AddResource("Caption_ErrorDuringImport", "Error when writing")
                    w.AddResource("Question_DoYouWantToContinue", "Do you want to continue?")

                Case "cz"
                    ' Czech

                    w.AddResource("Error_StandardpartIsMissing", "Chybí standardní část")
                    w.AddResource("Error_FeatureExistsMoreThanOnce", "Funkce je přítomna více než jednou")
                    w.AddResource("Message_StandardpartDefinedByParameter", "Standardní část definovaná parametry")
                    w.AddResource("Error_FeatureCannotBeWritten", "Položku nelze napsat")
                    w.AddResource("Caption_ErrorDuringImport", "Chyba při psaní")
                    w.AddResource("Question_DoYouWantToContinue", "Chceš pokračovat?")

            End Select


        Catch ex As Exception
            ' The box only reports the exception and then swallows it. The keys after the failing
            ' call in that branch are missing, while the caller carries on as if all were written.
            System.Windows.MessageBox.Show(ex.Message, Origin, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation)
        End Try
    End Sub

End Class
End Namespace
