Imports System.IO
Imports Newtonsoft.Json
Imports PcdmisSettings

Namespace PcdmisSettingsWrapped

''' <summary>
''' Loads the settings files of one PC-DMIS version into the Shared lists of ClsPcdmisSettingsBase:
''' UserSettings.json of the version's user data folder, and from the System folder beside
''' pcdlrn.exe its *_System.json, License.json and DefaultSettings.json. A missing file leaves its
''' list Nothing. rootKeyIndex 1 names the user settings, 2 the system settings.
''' </summary>
Public Class ClsSettingsHandler
	Inherits ClsPcdmisSettingsBase

	Public Sub New(ByVal _PCDInfo As ClsPCDInfo)
		MyBase.New()
		Dim systemFolder As String = $"{Path.GetDirectoryName(_PCDInfo.PcdExecutable)}\System"

		PcdmisSettingsManager.UserSettingFileName = _PCDInfo.PcdUserSettingsJSONFile
		PcdmisSettingsManager.SystemSettingFileName = If(Directory.Exists(systemFolder), Directory.GetFiles(systemFolder, "*_System.json").FirstOrDefault(), Nothing)
		PcdmisSettingsManager.LicenseFileName = $"{systemFolder}\License.json"

		userSettingsList = LoadSettings(PcdmisSettingsManager.UserSettingFileName)
		systemSettingsList = LoadSettings(PcdmisSettingsManager.SystemSettingFileName)
		licenseSettingsList = LoadSettings(PcdmisSettingsManager.LicenseFileName)
		defaultSettingsList = LoadSettings($"{systemFolder}\DefaultSettings.json")
		userSettingsUpdated = False
		systemSettingsUpdated = False
		licenseSettingsUpdated = False
	End Sub

	Private Shared Function LoadSettings(ByVal fileName As String) As List(Of Setting)
		If Not File.Exists(fileName) Then Return Nothing
		Return JsonConvert.DeserializeObject(Of List(Of Setting))(File.ReadAllText(fileName), PcdmisSettingsManager.GetSerializerSettings())
	End Function

	Private Shared Function FindSetting(ByVal rootKeyIndex As Integer, ByVal section As String, ByVal entry As String) As Setting
		Dim settings As List(Of Setting) = If(rootKeyIndex = 1, userSettingsList, If(rootKeyIndex = 2, systemSettingsList, Nothing))
		Return settings?.FirstOrDefault(Function(s) s.Section = section AndAlso s.Entry = entry)
	End Function

	''' <summary> False when the list has no entry of that section and name </summary>
	Public Function GetValue(ByVal rootKeyIndex As Integer, ByVal section As String, ByVal entry As String, ByRef value As String) As Boolean
		Dim setting As Setting = FindSetting(rootKeyIndex, section, entry)
		If setting Is Nothing Then Return False
		value = setting.OriginalValue
		Return True
	End Function

	''' <summary> Changes an existing entry and saves its file at once. False when there is no such entry </summary>
	Public Function SetValue(ByVal rootKeyIndex As Integer, ByVal section As String, ByVal entry As String, ByVal value As String) As Boolean
		Dim setting As Setting = FindSetting(rootKeyIndex, section, entry)
		If setting Is Nothing Then Return False
		setting.OriginalValue = value
		If rootKeyIndex = 1 Then userSettingsUpdated = True Else systemSettingsUpdated = True
		SaveUpdatedSettings()
		Return True
	End Function

End Class
End Namespace
