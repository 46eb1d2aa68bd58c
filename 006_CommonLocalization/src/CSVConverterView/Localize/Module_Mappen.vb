' Adds the title, labels, filter captions and reset tooltip of the matching view for one language
' code into a resource writer. Keys follow "<control>.<property>", such as "Mappen.Title" or
' "ButtonReset.ToolTip", so each text is bound to one property of one named element. Only "de",
' "gb" and "cz" produce entries.
Imports System.Resources

Namespace CSVConverterView.Localize
Module Module_Mappen
    ''' <summary>
    ''' Every branch writes the same set of key names, so switching the language file changes only
    ''' the texts and never which keys exist.
    ''' </summary>
    Public Sub Localize_Mappen(ByRef w As ResXResourceWriter, sLanguage As String)
        Select Case sLanguage
            Case "de"
                w.AddResource("Mappen.Title", "Abgleichen")
                w.AddResource("ElementInMessprogramm.Content", "Element im Messprogramm")
                w.AddResource("ElementInDatei.Content", "Element in Datei")
                w.AddResource("GruppiertNach.Content", "Gruppiert nach")
                w.AddResource("Filter.Content", "Filter:")
                w.AddResource("Filtername.Content", "Filtername:")
                w.AddResource("Filtername.Content", "Filtername:")
                w.AddResource("CurrentFilter.Content", "Aktueller Filter:")
                w.AddResource("ActiveFilter.Content", "Aktiver Filter")
                w.AddResource("ButtonReset.ToolTip", "Abgleich zurücksetzen")
            Case "gb"
                w.AddResource("Mappen.Title", "Matching")
                w.AddResource("ElementInMessprogramm.Content", "Feature in measurement routine")
                w.AddResource("ElementInDatei.Content", "Feature in file")
                w.AddResource("GruppiertNach.Content", "Grouped by")
                w.AddResource("Filter.Content", "Filter:")
                w.AddResource("Filtername.Content", "Filter name:")
                w.AddResource("CurrentFilter.Content", "Current filter:")
                w.AddResource("ActiveFilter.Content", "Active filter")
                w.AddResource("ButtonReset.ToolTip", "Reset matching")
            Case "cz"
                w.AddResource("Mappen.Title", "Porovnání")
                w.AddResource("ElementInMessprogramm.Content", "Prvek v měřícím programu")
                w.AddResource("ElementInDatei.Content", "Prvek v souboru")
                w.AddResource("GruppiertNach.Content", "Seskupen v")
                w.AddResource("Filter.Content", "Filtr:")
                w.AddResource("Filtername.Content", "Název filtru:")
                w.AddResource("CurrentFilter.Content", "Aktuální filtr:")
                w.AddResource("ActiveFilter.Content", "Aktivní filtr")
                w.AddResource("ButtonReset.ToolTip", "Reset porovnání")
            Case Else
                ' Exit Sub returns here just as falling out of the Select would, so no keys are
                ' written for an unrecognised language.
                Exit Sub
        End Select
    End Sub
End Module
End Namespace
