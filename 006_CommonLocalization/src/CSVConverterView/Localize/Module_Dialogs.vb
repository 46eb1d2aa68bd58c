Namespace CSVConverterView.Localize
''' <summary>
''' The writer is passed ByRef, but the sub only calls AddResource on it and never reassigns,
''' generates or closes it.
''' </summary>
Friend Module Module_Dialogs

    ''' <summary>
    ''' Only "de", "gb" and "cz" write entries, and any other code leaves these keys out of the
    ''' file.
    ''' </summary>
    Public Sub Localize_IppDmsFileOpen(ByRef w As System.Resources.ResXResourceWriter, ByVal sLanguage As String)

        ' The match is exact and case-sensitive, and there is no Case Else, so a code such as "DE"
        ' or "en" adds nothing.
        Select Case sLanguage

            Case "de"
                ' German
                w.AddResource("IppDmsFileOpen.Filter", "Xml-Dateien (*.xml;*.txt)|*.xml;*.txt|Alle Dateien (*.*)|*.*")
                w.AddResource("IppDmsFileOpen.Title", "Öffnen XML (I++DMS) Datei")
                ' This key has a different prefix from the other two but is written here too, so
                ' each language case adds the same three keys.
                w.AddResource("SectionCutPrgFileOpenFilter.Filter", "PC-DMIS Messroutine")

            Case "gb"
                ' English
                w.AddResource("IppDmsFileOpen.Filter", "Xml file (*.xml;*.txt)|*.xml;*.txt|All files (*.*)|*.*")
                w.AddResource("IppDmsFileOpen.Title", "Open XML (I++DMS) file")
                w.AddResource("SectionCutPrgFileOpenFilter.Filter", "PC-DMIS measurement routine")

            Case "cz"
                ' Czech
                w.AddResource("IppDmsFileOpen.Filter", "Soubor XML (*.xml;*.txt)|*.xml;*.txt|All files (*.*)|*.*")
                w.AddResource("IppDmsFileOpen.Title", "Otevřít soubor XML (I++DMS)")
                w.AddResource("SectionCutPrgFileOpenFilter.Filter", "PC-DMIS měřicí rutina")
        End Select
    End Sub
End Module
End Namespace
