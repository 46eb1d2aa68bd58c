Imports Newtonsoft.Json
Imports PcdmisSettings
Imports System.IO
Imports System.Threading

Namespace PcdmisSettingsWrapped

''' <summary>
''' All lists, flags and locks are Shared. Every instance and subclass in the process therefore
''' works on one set of settings.
''' </summary>
Public Class ClsPcdmisSettingsBase
#Region "Settings private members"

	''' <summary> Contains the user settings for the current instance </summary>
	Protected Shared userSettingsList As List(Of Setting)

	''' <summary> Contains the system settings for the current instance </summary>
	Protected Shared systemSettingsList As List(Of Setting)

	''' <summary> Contains the Settings with Default Value from the DefaultSettings.json for the current instance </summary>
	Protected Shared defaultSettingsList As List(Of Setting)

	''' <summary> Contains license settings parsed from the saved instance </summary>
	Protected Shared licenseSettingsList As List(Of Setting)

	Protected Shared userSettingsUpdated As Boolean = False

	Protected Shared systemSettingsUpdated As Boolean = False

	Protected Shared licenseSettingsUpdated As Boolean = False

	''' <summary>
	''' Each file has its own lock, so the three saves in SaveUpdatedSettingsAsync do not wait for
	''' each other.
	''' </summary>
	Private Shared userSettingslock_ As ReaderWriterLockSlim = New ReaderWriterLockSlim

	Private Shared systemSettingslock_ As ReaderWriterLockSlim = New ReaderWriterLockSlim

	Private Shared licenseSettingslock_ As ReaderWriterLockSlim = New ReaderWriterLockSlim

#End Region

#Region "Constructors"

	''' <summary> Constructor for the ClsPcdmisSettingsBase. Some basic initialization is done in the ClsPcdmisSettingsBase class in case of unloaded
	''' settings - like initializing JsonSettings </summary>
	Protected Sub New()

		PcdmisSettingsManager.SetJsonSettings()

	End Sub

#End Region

#Region "Save methods"
	''' <summary> Save Updated settings for current PCDInstance in Background Async </summary>
	Public Shared Sub SaveUpdatedSettingsAsync()
		' The tasks are not awaited, so this returns before any file is written. Save errors are
		' swallowed inside each save and never reach the caller.
		Task.Factory.StartNew(Sub()
								  SaveUserSettingsFile()
							  End Sub
							 )
		Task.Factory.StartNew(Sub()
								  SaveSystemSettingsFile()
							  End Sub
							 )
		Task.Factory.StartNew(Sub()
								  SaveLicenseFile()
							  End Sub
							 )
	End Sub

	''' <summary> Save Updated settings for current PCDInstance</summary>
	Public Shared Sub SaveUpdatedSettings()
		SaveUserSettingsFile()
		SaveSystemSettingsFile()
		SaveLicenseFile()
	End Sub

	''' <summary> Save updated userSettings from ByLicType prefix to UserSettings.json file in PcdmisUserData</summary>
	Protected Shared Sub SaveUserSettingsFile()
		Try
			' EnterWriteLock sits outside the inner Try, so ExitWriteLock only runs once the lock
			' is actually held.
			userSettingslock_.EnterWriteLock()
			Try
				' Nothing is written unless the Updated flag is set. The flag is cleared before
				' writing and set again if the write fails, so the next save tries this file again.
				If userSettingsUpdated AndAlso userSettingsList IsNot Nothing Then
					userSettingsUpdated = False
					Dim settings As JsonSerializerSettings = PcdmisSettingsManager.GetSerializerSettings()
					Dim userSettingsJson As String = JsonConvert.SerializeObject(userSettingsList, settings)
					' Only this file gets Encoding.UTF8, which writes a byte-order mark. The
					' system and licence files use the WriteAllText default of UTF-8 without one.
					System.IO.File.WriteAllText(PcdmisSettingsManager.UserSettingFileName, userSettingsJson, System.Text.Encoding.UTF8)
				End If
			Catch
				userSettingsUpdated = True
				Throw
			Finally
				userSettingslock_.ExitWriteLock()
			End Try

		Catch
		End Try

	End Sub
	''' <summary> Save updated settings from ByLicType prefix to ByLicType_System.json file in the PCDMIS install System folder</summary>
	Protected Shared Sub SaveSystemSettingsFile()
		Try
			systemSettingslock_.EnterWriteLock()
			Try
				If systemSettingsUpdated AndAlso systemSettingsList IsNot Nothing Then
					systemSettingsUpdated = False
					Dim settings As JsonSerializerSettings = PcdmisSettingsManager.GetSerializerSettings()
					Dim systemSettingsJson As String = JsonConvert.SerializeObject(systemSettingsList, settings)
					System.IO.File.WriteAllText(PcdmisSettingsManager.SystemSettingFileName, systemSettingsJson)
				End If
			Catch
				systemSettingsUpdated = True
				Throw
			Finally
				systemSettingslock_.ExitWriteLock()
			End Try

		Catch
		End Try
	End Sub

	''' <summary> Save updated license settings in License.json file</summary>
	Protected Shared Sub SaveLicenseFile()
		Try
			licenseSettingslock_.EnterWriteLock()
			Try
				If licenseSettingsUpdated AndAlso licenseSettingsList IsNot Nothing Then
					licenseSettingsUpdated = False
					Dim settings As JsonSerializerSettings = PcdmisSettingsManager.GetSerializerSettings()
					Dim licenseSettingsJson As String = JsonConvert.SerializeObject(licenseSettingsList, settings)
					System.IO.File.WriteAllText(PcdmisSettingsManager.LicenseFileName, licenseSettingsJson)
				End If
			Finally
				licenseSettingslock_.ExitWriteLock()
			End Try
		Catch
		End Try
	End Sub

#End Region

End Class
End Namespace
