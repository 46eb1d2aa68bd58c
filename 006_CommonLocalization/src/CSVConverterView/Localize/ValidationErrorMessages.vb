' Writes two validation error texts for one language into the caller's resource writer: one
' rejects '*' as a character, the other reports a duplicate standard part. Only "de", "gb" and
' "cz" add anything. A writer failure is shown in a message box and then swallowed.
Namespace CSVConverterView.Localize
Friend Class ValidationErrorMessages
    Public Shared Sub Create(ByRef w As System.Resources.ResXResourceWriter, ByVal sLanguage As String)

        Dim Origin As String = String.Format("{0} - {1}", "ValidationErrorMessages", "Sub New()")

        Try

            ' The keys end in .ErrorMessage and keep their German stems in every language, so they
            ' must be looked up under exactly these names.
            Select Case sLanguage

                Case "de"
                    ' German

                    w.AddResource("SternIstKeinGültigesZeichen.ErrorMessage", "'*' ist kein gültiges Zeichen")
                    w.AddResource("DiesesNormteilIstBereitsVorhanden.ErrorMessage", "Diese Normteil ist bereits vorhanden")

                Case "gb"
                    ' English
                    w.AddResource("SternIstKeinGültigesZeichen.ErrorMessage", "'*' is not a valid character")
                    w.AddResource("DiesesNormteilIstBereitsVorhanden.ErrorMessage", "This standard part alsready exists")

                Case "cz"
                    ' Czech

                    w.AddResource("SternIstKeinGültigesZeichen.ErrorMessage", "'*' není platný znak")
                    w.AddResource("DiesesNormteilIstBereitsVorhanden.ErrorMessage", "Tato standardní část již existuje")
            End Select


        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, Origin, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation)
        End Try
    End Sub

End Class
End Namespace
