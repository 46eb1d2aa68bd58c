' Turns a path on a mapped drive letter into its network path by asking WMI for network drives
' (DriveType 4). A path on no such drive comes back unchanged.
Imports System.Windows

Public NotInheritable Class MappedDrives

	Private Sub New()

	End Sub

	Public Shared Function Get_NetworkPathName(ByVal MappedPathName) As String
		Dim strReturnValue As String = MappedPathName

		Try
			Dim strCurrentComputerName As String = "."

			Dim objWMIInstance As Object = GetObject("winmgmts:\\" & strCurrentComputerName & "\root\cimv2").ExecQuery("Select * From Win32_LogicalDisk Where DriveType = 4")

			For Each d In objWMIInstance
				Dim strDeviceId As String = TryCast(d.DeviceID, String)
				Dim strProviderName As String = TryCast(d.ProviderName, String)

				' The first drive whose letter starts the path wins, e.g. "Z:\a.txt" with Z:
				' mapped to \\server\share gives "\\server\share\a.txt".
				If MappedPathName.StartsWith(strDeviceId) Then
					strReturnValue = MappedPathName.Replace(strDeviceId, strProviderName)
					Return (strReturnValue)
				End If
			Next

		Catch ex As Exception
			MessageBox.Show(ex.Message, NameOf(MappedDrives) & " - " & NameOf(Get_NetworkPathName) & "()", MessageBoxButton.OK, MessageBoxImage.Exclamation)
		End Try

		Return strReturnValue

	End Function

End Class
