' Reads licensing settings read-only from the 32-bit view of HKEY_LOCAL_MACHINE, under the given
' key plus a Licensing subkey. Inside their Try blocks, both functions map a missing key, a
' missing value or a registry error to a default: False or an empty string.
Option Explicit On
Option Strict On
Option Infer On

Imports Microsoft.Win32

Namespace SharedMethods
Public Class ConfiguratorLogic
    ''' <summary>
    ''' Gibt zurück, ob die Lizenzierung mit LMS, oder mit Kundennummer geschehen soll
    ''' </summary>
    Public Shared Function GetUseLMS(regKey As String) As Boolean
        GetUseLMS = False

        Try
            Dim LMSPath = regKey
            ' VB strings have no escape sequences, so both backslash characters become part of the
            ' path.
            LMSPath &= "\\Licensing"

            Dim Key As RegistryKey = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry32).OpenSubKey(LMSPath, False)
            Trace.WriteLine(String.Format("{0} - {1}", "GetUseLMS", "Key : " & Key.Name))
            If Not Key Is Nothing Then
                ' A missing key or value raises an exception here or just above, and the Catch
                ' turns it into False.
                Dim UseLMSLicensing As String = Key.GetValue("UseLMSLicensing").ToString()
                Trace.WriteLine(String.Format("{0} - {1}", "GetUseLMS", "UseLMSLicensing : " & UseLMSLicensing))
                Dim result As Integer = 0
                If Integer.TryParse(UseLMSLicensing, result) Then
                    ' Any nonzero integer becomes True: "1" and "2" give True, "0" gives False,
                    ' and non-numeric text leaves the result False.
                    Dim resultBool As Boolean = Convert.ToBoolean(result)
                    GetUseLMS = resultBool
                    Trace.WriteLine(String.Format("{0} - {1}", "GetUseLMS", "Returns : " & GetUseLMS))
                End If

            End If
        Catch
            GetUseLMS = False
        End Try

    End Function


    Public Shared Function GetLicenseServer(regKey As String) As String
        GetLicenseServer = String.Empty

        ' This line sits outside the Try, so a Nothing regKey raises to the caller instead of
        ' returning an empty string.
        Dim licenseServerPath As String = regKey.ToString() & "\\Licensing"

        Try
            Dim Key As RegistryKey = _
                RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry32).OpenSubKey(licenseServerPath, False)
            If Not Key Is Nothing Then
                GetLicenseServer = Key.GetValue("LmsLicenseServers").ToString()
            End If
        Catch
            GetLicenseServer = String.Empty
        End Try

    End Function

End Class
End Namespace
