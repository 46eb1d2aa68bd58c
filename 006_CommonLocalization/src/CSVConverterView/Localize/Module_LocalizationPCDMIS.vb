' Writes seven PC-DMIS connection error texts for one language into a resource writer that the
' caller supplies. The texts are a caption, not running, process handle not accessible, no active
' part program, and three cannot-connect variants. Two of those variants add a note about
' mismatched 32-bit and 64-bit processes. Each branch adds the same seven keys, so every lookup
' works whichever language was chosen. English is the Case Else branch here, and exceptions from
' the writer are not caught.
Namespace CSVConverterView.Localize
Friend Module Module_LocalizationPCDMIS

    ''' <summary>
    ''' sLanguage is compared against "de" and "cz" only. "gb", Nothing, an empty string and any
    ''' unknown code all produce the English texts.
    ''' </summary>
    Public Sub Localize_PCDMIS(ByRef w As System.Resources.ResXResourceWriter, ByVal sLanguage As String)

        Select Case sLanguage

            Case "de"
                ' German

                w.AddResource("msgPCDMISCaption", "PCD-Connect: FEHLER")

                ' Multi-line texts are joined with vbCrLf. Two in a row leave a blank line, so a
                ' message box shows the heading, the body and the instruction as separate
                ' paragraphs.
                w.AddResource("msgPCDMISIsNotRunning", "PC-DMIS läuft nicht auf diesem Rechner." & vbCrLf & vbCrLf &
                        "Diese Anwendung benutzt die PC-DMIS Automation" & vbCrLf &
                        "und kann nicht ausgeführt werden ohne das PC-DMIS läuft." & vbCrLf & vbCrLf &
                        "Bitte starten Sie PC-DMIS.")

                w.AddResource("msgPCDMISIsRunningButHandleNotAccessible", "PC-DMIS läuft zwar auf diesem Rechner," & vbCrLf & vbCrLf &
                        "aber die Prozess-Handle ist nicht zugänglich." & vbCrLf &
                        "Bitte Starten Sie PC-DMIS und diese Anwendung unter dem gleichen Benutzer.")

                w.AddResource("msgPCDMISNoActivePP", "Kein aktives Messprogramm geöffnet." & vbCrLf & vbCrLf &
                        "Diese Anwendung benutzt die PC-DMIS Automation" & vbCrLf &
                        "und setzt voraus, dass ein Messprogramm geöffnet ist in das" & vbCrLf &
                        "geschrieben werden kann" & vbCrLf & vbCrLf &
                        "Öffnen Sie ein Messprogramm.")
                w.AddResource("msgPCDMISCannotConnect", "Fehler beim Verbinden." & vbCrLf & vbCrLf & "Die Verbindung zu PC-DMIS kann nicht hergestellt werden.")
                ' The bitness variants repeat the generic cannot-connect text and then state which
                ' process is 64-bit. The key suffix names the PC-DMIS side first, so
                ' _PCDIs64Bit_PRTIs32Bit means a 64-bit PC-DMIS with a 32-bit client.
                w.AddResource("msgPCDMISCannotConnect_PCDIs64Bit_PRTIs32Bit", "Fehler beim Verbinden." & vbCrLf & vbCrLf & "Die Verbindung zu PC-DMIS kann nicht hergestellt werden." & vbCrLf & vbCrLf & "PC-DMIS läuft als 64-Bit Prozess während der Automation Client als 32-Bit Prozess läuft.")
                w.AddResource("msgPCDMISCannotConnect_PCDIs32Bit_PRTIs64Bit", "Fehler beim Verbinden." & vbCrLf & vbCrLf & "Die Verbindung zu PC-DMIS kann nicht hergestellt werden." & vbCrLf & vbCrLf & "PC-DMIS läuft als 32-Bit Prozess während der Automation Client als 64-Bit Prozess läuft.")

            ' The Czech texts keep the same keys and the same line-break layout as the German
            ' ones.
            Case "cz"
                ' Czech

                w.AddResource("msgPCDMISCaption", "PCD-Připojení: CHYBA")

                w.AddResource("msgPCDMISIsNotRunning", "Na tomto počítači není spuštěn program PC-DMIS." & vbCrLf & vbCrLf &
                        "Tato aplikace využívá automatizaci PC-DMIS" & vbCrLf &
                        "a nelze ji spustit bez spuštění PC-DMIS." & vbCrLf & vbCrLf &
                        "Prosím spusťte PC-DMIS.")

                w.AddResource("msgPCDMISIsRunningButHandleNotAccessible", "Na tomto počítači sice běží program PC-DMIS," & vbCrLf & vbCrLf &
                        "ale proces není přístupný." & vbCrLf &
                        "Spusťte aplikaci PC-DMIS a tuto aplikaci pod stejným uživatelem.")

                w.AddResource("msgPCDMISNoActivePP", "Není otevřen žádný měřicí program." & vbCrLf & vbCrLf &
                        "Tato aplikace využívá automatizaci PC-DMIS" & vbCrLf &
                        "a předpokládá, že je otevřen měřicí program," & vbCrLf &
                        "do kterého může být zapisováno" & vbCrLf & vbCrLf &
                        "Otevřete měřicí program.")
                w.AddResource("msgPCDMISCannotConnect", "Při připojování došlo k chybě." & vbCrLf & vbCrLf & "Připojení k PC-DMIS nelze provést.")
                w.AddResource("msgPCDMISCannotConnect_PCDIs64Bit_PRTIs32Bit", "Při připojování došlo k chybě." & vbCrLf & vbCrLf & "Připojení k PC-DMIS nelze provést." & vbCrLf & vbCrLf & "PC-DMIS běží jako 64bitový proces, zatímco automatizovaný klient běží jako 32bitový proces.")
                w.AddResource("msgPCDMISCannotConnect_PCDIs32Bit_PRTIs64Bit", "Při připojování došlo k chybě." & vbCrLf & vbCrLf & "Připojení k PC-DMIS nelze provést." & vbCrLf & vbCrLf & "PC-DMIS běží jako 32bitový proces, zatímco automatizovaný klient běží jako 64bitový proces.")

            ' English default. Its part-program text splits the write-target sentence over two
            ' lines instead of three, so it has one line fewer than the German and Czech versions.
            Case Else
                ' Default English
                w.AddResource("msgPCDMISCaption", "PCD-Connect: ERROR")

                w.AddResource("msgPCDMISIsNotRunning", "PC-DMIS is not running on this machine." & vbCrLf & vbCrLf &
                        "This application is using PC-DMIS automation" & vbCrLf &
                        "and can not execute without having PC-DMIS running." & vbCrLf & vbCrLf &
                        "Start PC-DMIS first and try again.")

                w.AddResource("msgPCDMISIsRunningButHandleNotAccessible", "PC-DMIS is running on this machine," & vbCrLf & vbCrLf &
                        "but its process handle is not accessible." & vbCrLf &
                        "Please start PC-DMIS and this application from the same user.")

                w.AddResource("msgPCDMISNoActivePP", "No active part program found." & vbCrLf & vbCrLf &
                        "This application is using PC-DMIS automation" & vbCrLf &
                        "and expects that a part program is active to write to." & vbCrLf & vbCrLf &
                        "Open a part program and try again")
                ' In every branch the generic cannot-connect text is the prefix of both bitness
                ' variants. Changing its wording means changing three strings per language.
                w.AddResource("msgPCDMISCannotConnect", "Cannot connect." & vbCrLf & vbCrLf & "Cannot get the connection to PC-DMIS.")
                w.AddResource("msgPCDMISCannotConnect_PCDIs64Bit_PRTIs32Bit", "Cannot connect." & vbCrLf & vbCrLf & "Cannot get the connection to PC-DMIS." & vbCrLf & vbCrLf & "PC-DMIS runs as 64-bit process while the automation client is a 32-bit process.")
                w.AddResource("msgPCDMISCannotConnect_PCDIs32Bit_PRTIs64Bit", "Cannot connect." & vbCrLf & vbCrLf & "Cannot get the connection to PC-DMIS." & vbCrLf & vbCrLf & "PC-DMIS runs as 32-bit process while the automation client is a 64-bit process.")

        End Select

    End Sub

End Module
End Namespace
