' Stand-in for PcdmisSettings.PcdmisSettingsManager of PC-DMIS's settings library (installed with
' PC-DMIS, not served as a package): the names of the settings files and the JSON settings they
' are written with, through Newtonsoft.Json.
Imports Newtonsoft.Json

''' <summary>
''' The file names are set by whoever loads a version's settings. The files are indented JSON
''' arrays of Setting, one entry a block.
''' </summary>
Public Class PcdmisSettingsManager

	Private Shared jsonSettings As JsonSerializerSettings

	Public Shared Property UserSettingFileName As String

	Public Shared Property SystemSettingFileName As String

	Public Shared Property LicenseFileName As String

	Public Shared Sub SetJsonSettings()
		If jsonSettings Is Nothing Then
			jsonSettings = New JsonSerializerSettings With {.Formatting = Formatting.Indented}
		End If
	End Sub

	Public Shared Function GetSerializerSettings() As JsonSerializerSettings
		SetJsonSettings()
		Return jsonSettings
	End Function

End Class
