' Writes the display texts for four ENUM_OUTPUT members into the caller's resource writer for one
' language code. There is no default branch: English needs "gb", and any other code adds nothing.
' Nothing here catches exceptions, so a failure in the writer reaches the caller.
Namespace CSVConverterView.Localize
Friend Module Module_Enumerations

    Public Sub Localize_Enumerations(ByRef w As System.Resources.ResXResourceWriter, ByVal sLanguage As String)
        Select Case sLanguage

            Case "de"
                ' German

                w.AddResource("ENUM_OUTPUT.NONE", "Keine")
                w.AddResource("ENUM_OUTPUT.BOTH", "Beide")
                w.AddResource("ENUM_OUTPUT.REPORT", "Report")
                w.AddResource("ENUM_OUTPUT.STATISTICS", "Statistik")

            Case "gb"
                ' English
                w.AddResource("ENUM_OUTPUT.NONE", "None")
                w.AddResource("ENUM_OUTPUT.BOTH", "Both")
                w.AddResource("ENUM_OUTPUT.REPORT", "Report")
                w.AddResource("ENUM_OUTPUT.STATISTICS", "Statistics")

            Case "cz"
                ' Czech
                w.AddResource("ENUM_OUTPUT.NONE", "Žádný")
                w.AddResource("ENUM_OUTPUT.BOTH", "Oba")
                w.AddResource("ENUM_OUTPUT.REPORT", "Report")
                w.AddResource("ENUM_OUTPUT.STATISTICS", "Statistika")
        End Select

    End Sub

End Module
End Namespace
