' Writes the texts shown when no IPD technology file is assigned: the message, its caption, a
' longer explanation and two button labels. One call handles one language code. "de", "gb" and
' "cz" each add the same five keys, and any other code adds none.
Imports System.Resources

Namespace CSVConverterView.Localize
Module Module_TaskDialog_IPDDefaults
    Public Sub Localize_TaskDialog(ByRef w As ResXResourceWriter, sLanguage As String)
        'Erstellt die Sprachdateien 

        Select Case sLanguage
            Case "de"
                ' These keys use the "Message_…" and "Button_….Text" prefixes rather than the
                ' "TaskDialog_" prefix of the other localisation modules, so the code that reads
                ' them must ask for these exact names.
                w.AddResource("Message_IPDFileIsMissing.Message", "Die IPD Technologiedatei fehlt. Bitte eine Technologiedatei zuweisen.")
                w.AddResource("Message_IPDFileIsMissing.Caption", "IPD Technologiedatei fehlt")
                ' vbCrLf breaks the explanation into four fixed lines. The breaks are part of the
                ' stored string, so each translation places its own; the English text, for
                ' example, breaks after "parameters", "parameters" and "will".
                w.AddResource("Message_IPDFileIsMissing.ExpandedInfo", "Die IPD Datei liefert die Standardparameter" & vbCrLf & "der einzelnen Elemente. Wenn die Standardparameter" & vbCrLf & "nicht explizit zugewiesen sind, werden die Messelemente" & vbCrLf & "mit den zuletzt benutzten Parametern geschrieben.")

                w.AddResource("Button_AssignIPDFile.Text", "IPD Technologie-Datei zuweisen")
                w.AddResource("Button_ImportWithoutIPDFile.Text", "Einlesen ohne Technologie-Datei")
            Case "gb"
                w.AddResource("Message_IPDFileIsMissing.Message", "IPD technology file is missing. Please assign a technology file.")
                w.AddResource("Message_IPDFileIsMissing.Caption", "IPD technology file is missing")
                w.AddResource("Message_IPDFileIsMissing.ExpandedInfo", "The IPD file contains the standard parameters" & vbCrLf & "of the single features. If the standard parameters" & vbCrLf & "are not explicitly assigned, the features will" & vbCrLf & "be written with the last parameters that were in use.")

                w.AddResource("Button_AssignIPDFile.Text", "Assign a IPD technology file")
                w.AddResource("Button_ImportWithoutIPDFile.Text", "Import without IPD technology file")
            Case "cz"
                w.AddResource("Message_IPDFileIsMissing.Message", "Chybí soubor technologie IPD. Prosím, přiřaďte technologický soubor.")
                w.AddResource("Message_IPDFileIsMissing.Caption", "Chybí soubor technologie IPD")
                w.AddResource("Message_IPDFileIsMissing.ExpandedInfo", "Soubor IPD obsahuje standardní parametry" & vbCrLf & "jednotlivých prvků. Pokud nejsou standardní parametry" & vbCrLf & "výslovně přiřazeny, tak budou prvky" & vbCrLf & "zapsány s posledními parametry, které byly používány.")

                w.AddResource("Button_AssignIPDFile.Text", "Přiřadit technologický soubor")
                w.AddResource("Button_ImportWithoutIPDFile.Text", "Import bez souboru technologie IPD")
            ' An unknown language code leaves the writer without any of the five keys.
            Case Else
        End Select
    End Sub
End Module
End Namespace
