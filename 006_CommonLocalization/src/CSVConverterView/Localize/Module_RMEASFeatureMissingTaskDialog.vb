' Writes the texts of the dialog that reports marked features referencing RMEAS features which are
' missing, for one language code. "de", "gb" and "cz" each add the same four keys under
' "TaskDialog_RMEASFeatureMissing."; any other code adds none.
Imports System.Resources

Namespace CSVConverterView.Localize
Module Module_RMEASFeatureMissingTaskDialog
    Public Sub Localize_RMEASFeatureMissingTaskDialog(ByRef w As ResXResourceWriter, sLanguage As String)
        Select Case sLanguage
            Case "de"
                w.AddResource("TaskDialog_RMEASFeatureMissing.MainInstruction", "Fehlende RMEAS Elemente")
                ' These words match Content_1 of the circular-reference dialog but are stored
                ' again under this dialog's own key, so changing one text leaves the other
                ' untouched.
                w.AddResource("TaskDialog_RMEASFeatureMissing.Content_1", "Die marierten Elemente")
                w.AddResource("TaskDialog_RMEASFeatureMissing.Content_2", "referenzieren fehlende RMEAS Elemente.")

                w.AddResource("TaskDialog_RMEASFeatureMissing.ExpandedInfo", "Die referenzierten RMEAS Elemente wurden nicht in der CSV Liste gefunden.")
            Case "gb"
                w.AddResource("TaskDialog_RMEASFeatureMissing.MainInstruction", "Missing RMEAS features")
                w.AddResource("TaskDialog_RMEASFeatureMissing.Content_1", "The marked features")
                w.AddResource("TaskDialog_RMEASFeatureMissing.Content_2", "references missing RMEAS features.")

                w.AddResource("TaskDialog_RMEASFeatureMissing.ExpandedInfo", "The referenced RMEAS features were not found in the CSV list.")
            Case "cz"
                w.AddResource("TaskDialog_RMEASFeatureMissing.MainInstruction", "Chybějící prvky RMEAS")
                w.AddResource("TaskDialog_RMEASFeatureMissing.Content_1", "Označené prvky")
                w.AddResource("TaskDialog_RMEASFeatureMissing.Content_2", "odkazy na chybějící prvky RMEAS.")

                w.AddResource("TaskDialog_RMEASFeatureMissing.ExpandedInfo", "Odkazované prvky RMEAS nebyly nalezeny v seznamu CSV.")
            ' Codes other than the three handled ones fall through here with no keys written.
            Case Else
        End Select
    End Sub
End Module
End Namespace
