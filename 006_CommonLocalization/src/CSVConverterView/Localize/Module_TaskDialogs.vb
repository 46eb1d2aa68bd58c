' Writes the texts of the dialog shown after an IXVIVANIpp export, for one language code, into a
' resource writer supplied by the caller. The single method adds ten keys under
' "TaskDialog_OpenIXVIVANIppFileOrFolder." in each of the "de", "gb" and "cz" branches, with
' identical key names in all three. It adds nothing for any other code. Like the other
' localisation modules it keeps no state of its own, so calls to it can come before or after
' theirs on the same writer.
Imports System.Resources

Namespace CSVConverterView.Localize
Module Module_TaskDialogs
    ''' <summary>
    ''' Writes the texts of the dialog shown after a IXVIVANIpp export. These cover the success
    ''' message, buttons to import the file or open its folder, and a do-not-show-again option.
    ''' </summary>
    Public Sub Localize_TaskDialog_OpenIXVIVANIppFileOrFolder(ByRef w As ResXResourceWriter, sLanguage As String)

        Select Case sLanguage
            Case "de"
                ' MainInstruction holds the same product name in all three languages. Content_1
                ' ends at "exported to" / "exportiert nach", so the text placed after it completes
                ' the sentence.
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.MainInstruction", "IXVIVANIpp Export")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.Content_1", "Das Messprogramm wurde erfolgreich exportiert nach")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.Content_2", "referenziert werden wurden auch ins Messprogramm eingefügt")

                ' VerificationText is only the label of the do-not-show-again option. Nothing in
                ' this method stores or reads the user's choice.
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.VerificationText", "Nicht mehr anzeigen")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.CommandButtons_ImportFile", "Datei einlesen")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.CommandButtons_OpenFolder", "Öffne Ordner")
                ' ShowDetails and HideDetails are the two labels of the control that expands or
                ' collapses ExpandedInfo, so every language needs both.
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.ShowDetails", "Zeige Details")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.HideDetails", "Verberge Details")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.ExpandedInfo", "Die exportierte Datei oder der Ordner in dem die Datei steht können jetzt geöffnet werden.")

            Case "gb"
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.MainInstruction", "IXVIVANIpp Export")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.Content_1", "The measurement routine was successfully exported to")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.Content_2", "were also added to the part program")

                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.VerificationText", "Do not show me again")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.CommandButtons_ImportFile", "Import file")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.CommandButtons_OpenFolder", "Open folder")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.ShowDetails", "Show details")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.HideDetails", "Hide details")

                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.ExpandedInfo", "The exported file or the folder with the file can now be opened.")

            Case "cz"
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.MainInstruction", "IXVIVANIpp Export")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.Content_1", "Měřící program byl úspěšně exportován do")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.Content_2", "byly také přidány do měřícího programu")

                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.VerificationText", "Již nezobrazovat")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.CommandButtons_Ok", "Ok")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.CommandButtons_ImportFile", "Otevřít soubor")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.CommandButtons_OpenFolder", "Otevřít složku")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.ShowDetails", "Zobrazit detaily")
                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.HideDetails", "Skrýt detaily")

                w.AddResource("TaskDialog_OpenIXVIVANIppFileOrFolder.ExpandedInfo", "Exportovaný soubor nebo složku se souborem lze nyní otevřít.")
            ' Unknown codes reach this empty branch and leave the writer as it was.
            Case Else

        End Select

    End Sub
End Module
End Namespace
