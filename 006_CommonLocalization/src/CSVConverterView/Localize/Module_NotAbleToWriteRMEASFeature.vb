' Writes the texts of the error dialog shown when an RMEAS reference cannot be written, for one
' language code, into the given resource writer. Each known language adds the same four keys under
' "TaskDialog_NotAbleToWriteRMEASFeature."; other codes add none.
Imports System.Resources

Namespace CSVConverterView.Localize
Module Module_NotAbleToWriteRMEASFeature
    Public Sub Localize_NotAbleToWriteRMEASFeatureTaskDialog(ByRef w As ResXResourceWriter, sLanguage As String)
        Select Case sLanguage
            Case "de"
                ' MainInstruction is the short headline of the dialog. Content_1 and Content_2
                ' form one sentence in two parts, e.g. "… for the selected feature" followed by
                ' "or one of its referenced RMEAS features".
                w.AddResource("TaskDialog_NotAbleToWriteRMEASFeature.MainInstruction", "Fehler beim Schreiben der RMEAS Referenz")
                w.AddResource("TaskDialog_NotAbleToWriteRMEASFeature.Content_1", "Fehler beim Schreiben der RMEAS Referenz für das selektierte Elemente")
                w.AddResource("TaskDialog_NotAbleToWriteRMEASFeature.Content_2", "oder eines seiner RMEAS Elemente")

                ' The longer explanation goes into ExpandedInfo rather than Content, which keeps
                ' it separate from the two sentence halves above.
                w.AddResource("TaskDialog_NotAbleToWriteRMEASFeature.ExpandedInfo", "Die RMEAS Referenz ist zwar im Messprorgamm vorhanden, aber an der aktuellen Cursorposition nicht verfügbar.")
            Case "gb"
                w.AddResource("TaskDialog_NotAbleToWriteRMEASFeature.MainInstruction", "Error writting the RMEAS Reference")
                w.AddResource("TaskDialog_NotAbleToWriteRMEASFeature.Content_1", "Error writting the RMEAS reference for the selected feature")
                w.AddResource("TaskDialog_NotAbleToWriteRMEASFeature.Content_2", "or one of its referenced RMEAS features")

                w.AddResource("TaskDialog_NotAbleToWriteRMEASFeature.ExpandedInfo", "The RMEAS feature exists in the part program but is not available at the current cursor position.")
            Case "cz"
                w.AddResource("TaskDialog_NotAbleToWriteRMEASFeature.MainInstruction", "Chyba při zápisu reference RMEAS")
                w.AddResource("TaskDialog_NotAbleToWriteRMEASFeature.Content_1", "Chyba při zápisu reference RMEAS pro vybraný prvek")
                w.AddResource("TaskDialog_NotAbleToWriteRMEASFeature.Content_2", "nebo jednoho z jeho referenčních prvků RMEAS")

                w.AddResource("TaskDialog_NotAbleToWriteRMEASFeature.ExpandedInfo", "Prvek RMEAS existuje v měřícím programu, ale není k dispozici v aktuální pozici kurzoru.")
            ' Codes other than "de", "gb" and "cz" reach this empty branch and write nothing.
            Case Else
        End Select
    End Sub
End Module
End Namespace
