' Writes the texts of the dialog that reports RMEAS features referencing each other in a cycle,
' for one language code. Each of "de", "gb" and "cz" adds the same four keys under
' "TaskDialog_CircularRMEAS.". Other codes add nothing, so this dialog's keys are absent from that
' resource set.
Imports System.Resources

Namespace CSVConverterView.Localize
Module Module_RMEASCircularTaskDialog
    Public Sub Localize_RMEASCircularTaskDialog(ByRef w As ResXResourceWriter, sLanguage As String)
        Select Case sLanguage
            Case "de"
                w.AddResource("TaskDialog_CircularRMEAS.MainInstruction", "Zirkulare referenzierte RMEAS Elemente")
                ' Content_1 and Content_2 form one sentence in two halves, e.g. "The marked
                ' features" … "references each other.", so a translation must keep a split at the
                ' same place.
                w.AddResource("TaskDialog_CircularRMEAS.Content_1", "Die marierten Elemente")
                w.AddResource("TaskDialog_CircularRMEAS.Content_2", "referenzieren sich gegenseitig.")

                w.AddResource("TaskDialog_CircularRMEAS.ExpandedInfo", "Zirkulare RMEAS Referenzen sind nicht zulässig. Er wird kein Elemente ins Messprogramm geschreiben.")
            Case "gb"
                w.AddResource("TaskDialog_CircularRMEAS.MainInstruction", "Circular referencing RMEAS features")
                w.AddResource("TaskDialog_CircularRMEAS.Content_1", "The marked features")
                w.AddResource("TaskDialog_CircularRMEAS.Content_2", "references each other.")

                w.AddResource("TaskDialog_CircularRMEAS.ExpandedInfo", "Circular RMEAS references are not allowed. No feature will be written to the part program.")
            Case "cz"
                w.AddResource("TaskDialog_CircularRMEAS.MainInstruction", "Odkazy na kruhové prvky RMEAS")
                w.AddResource("TaskDialog_CircularRMEAS.Content_1", "Označené prvky")
                w.AddResource("TaskDialog_CircularRMEAS.Content_2", "se navzájem odkazují.")

                w.AddResource("TaskDialog_CircularRMEAS.ExpandedInfo", "Kruhové odkazy RMEAS nejsou povoleny. Do měřícího programu nebude zapsán žádný prvek.")
            ' Unknown language codes end here without touching the writer.
            Case Else
        End Select
    End Sub
End Module
End Namespace
