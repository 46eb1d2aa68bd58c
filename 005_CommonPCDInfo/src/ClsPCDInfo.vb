Imports System.IO
Imports System.Windows
Imports Common.PCDInfo.PcdmisSettingsWrapped
Imports System.Diagnostics
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Holds a version label and the path of its user data folder.
''' </summary>
Public Class ClsPCDVersion

	<DebuggerBrowsable(DebuggerBrowsableState.Never)>
	Protected _VersionNumber As String

	<DebuggerBrowsable(DebuggerBrowsableState.Never)>
	Protected _VersionFullPath As String

	Public Sub New()
	End Sub

	Property VersionNumber As String '- Like 2020, 2020MR1, 2021
		Get
			Return _VersionNumber
		End Get
		Set(value As String)
			_VersionNumber = value
		End Set
	End Property

	Property VersionFullPath As String '- Like: "C:\Users\Public\Documents\LANTALIA\PcdmisUserData\2020\" or "C:\Users\Public\Documents\LANTALIA\PcdmisUserData\2020MR3\"
		Get
			Return _VersionFullPath
		End Get
		Set(value As String)
			_VersionFullPath = value
		End Set
	End Property


End Class

Public Class ClsSettingsHandlerWrapped
	Inherits PcdmisSettingsWrapped.ClsSettingsHandler
	Public Sub New(ByRef _PCDInfo As ClsPCDInfo)
		MyBase.New(_PCDInfo)
		Dim strMethodName = $"{ConstClassName} - Sub New()"

		Try
			Me.PCDInfo = _PCDInfo

		Catch ex As Exception
			MessageBox.Show(ex.Message, strMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
		End Try

	End Sub

	Private ReadOnly PCDInfo As ClsPCDInfo

	Private Const ConstClassName As String = NameOf(ClsSettingsHandlerWrapped)

	#Region "Wrapped Settings"

	''' <summary>
	''' Every read builds a new list from the shared settings list. Adding to or removing from the
	''' result leaves the shared list unchanged.
	''' </summary>
	Public ReadOnly Property WListUserSettings As List(Of SettingWrapper)
		Get
			Return GetWrappedSettingList(PcdmisSettingsWrapped.ClsPcdmisSettingsBase.userSettingsList)
		End Get
	End Property

	Public ReadOnly Property WListLicenseSettings As List(Of SettingWrapper)
		Get
			Return GetWrappedSettingList(PcdmisSettingsWrapped.ClsPcdmisSettingsBase.licenseSettingsList)
		End Get
	End Property

	Public ReadOnly Property WListSystemSettings As List(Of SettingWrapper)
		Get
			Return GetWrappedSettingList(PcdmisSettingsWrapped.ClsPcdmisSettingsBase.systemSettingsList)
		End Get
	End Property

	''' <summary> Not used - exists only for debugging purposes in this assembly </summary>
	Public ReadOnly Property ListUserSettings As List(Of PcdmisSettings.Setting)
		Get
			Return PcdmisSettingsWrapped.ClsPcdmisSettingsBase.userSettingsList
		End Get
	End Property

	''' <summary> Not used - exists only for debugging purposes in this assembly </summary>
	Public ReadOnly Property ListLicenseSettings As List(Of PcdmisSettings.Setting)
		Get
			Return PcdmisSettingsWrapped.ClsPcdmisSettingsBase.licenseSettingsList
		End Get
	End Property

	''' <summary> Not used - exists only for debugging purposes in this assembly </summary>
	Public ReadOnly Property ListSystemSettings As List(Of PcdmisSettings.Setting)
		Get
			Return PcdmisSettingsWrapped.ClsPcdmisSettingsBase.systemSettingsList
		End Get
	End Property

	Public ReadOnly Property ListDefaultSettings As List(Of PcdmisSettings.Setting)
		Get
			Return PcdmisSettingsWrapped.ClsPcdmisSettingsBase.defaultSettingsList
		End Get
	End Property

	''' <summary>
	''' If the input is Nothing, the result is an empty list. If an exception is thrown part way, a
	''' message box shows and the wrappers built so far are returned.
	''' </summary>
	Public Function GetWrappedSettingList(ByVal _SettingList As List(Of PcdmisSettings.Setting)) As List(Of SettingWrapper)
		Dim strReturnList As New List(Of SettingWrapper)
		Dim strMethodName = $"{ConstClassName} - {NameOf(GetWrappedSettingList)}"

		Try
			If _SettingList IsNot Nothing Then
				For Each setting_ As PcdmisSettings.Setting In _SettingList
					Dim wrappedSetting = New SettingWrapper(setting_)
					strReturnList.Add(wrappedSetting)
				Next
			End If

		Catch ex As Exception
			MessageBox.Show(ex.Message, strMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
		End Try

		Return strReturnList

	End Function

	#End Region 'Wrapped Settings

	#Region "Obsolete?"

	'Less usefull due to introduction of a wrapper for accesing Pcdmisettings. Performance here?
	''' <summary> Provides the PCDVersion from file (Like: '2021R2' or 2021.1),
	''' Works for versions 2010 and later
	''' </summary>
	''' <param name="PcdExecutable"></param>
	''' <param name="OutValue"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Function GetPCDVersionStringFromExecutable(ByVal PcdExecutable As String, ByRef OutValue As String) As Boolean
		Dim blnSuccess = False
		Dim strMethodName = $"{ConstClassName} - {NameOf(GetPCDVersionStringFromExecutable)}"

		Try
			Dim PcdVersion = String.Empty
			Dim fileVersion = FileVersionInfo.GetVersionInfo(PcdExecutable)

			If fileVersion.FileMajorPart <> 0 Then

				PcdVersion = $"{fileVersion.FileMajorPart}"

				Select Case fileVersion.FileMajorPart
					Case 2010

						' Minor parts map to MR levels in groups of three. For example, minor 7
						' gives "2010MR2", and minors 0 to 2 add nothing.
						Select Case fileVersion.FileMinorPart '0,1,2,3,4,5,6,7,8,9,10,11
							Case 0, 1, 2
							Case 3, 4, 5
								PcdVersion += "MR1"
							Case 6, 7, 8
								PcdVersion += "MR2"
							Case 9, 10, 11
								PcdVersion += "MR3"
						End Select

					Case 2011 To 2013
						Select Case fileVersion.FileMinorPart
							Case 0
							Case 1
								PcdVersion += "MR1"
							Case 2
								PcdVersion += "MR2"
							Case 3
								PcdVersion += "MR3"
						End Select
					Case 2014
						Select Case fileVersion.FileMinorPart
							Case 0
							Case 1
								PcdVersion += $".{fileVersion.FileMinorPart}"
						End Select
					Case 2015
						Select Case fileVersion.FileMinorPart
							Case 0
								PcdVersion += $".{fileVersion.FileMinorPart}"
							Case 1
								PcdVersion += $".{fileVersion.FileMinorPart}"
						End Select
					Case 2016
						Select Case fileVersion.FileMinorPart
							Case 0
								PcdVersion += $".{fileVersion.FileMinorPart}"
							Case 1
								PcdVersion += $".{fileVersion.FileMinorPart}"
						End Select
					Case 2017 To 2020
						Select Case fileVersion.FileMinorPart
							Case 1
								' These forms have a space before R, unlike the MR forms above.
								' For example, 2018.1 gives "2018 R1", and minor 0 adds nothing.
								PcdVersion += $" R{fileVersion.FileMinorPart}"
							Case 2
								PcdVersion += $" R{fileVersion.FileMinorPart}"
						End Select
					Case Is >= 2021
						Select Case fileVersion.FileMinorPart
							Case 1, 2
								PcdVersion += $".{fileVersion.FileMinorPart}"
							Case Else
								' New Version started in 2021.1
						End Select
					Case Else
						MessageBox.Show($"Not yet supported PC-DMIS version: {fileVersion.FileMajorPart}", strMethodName, MessageBoxButton.OK, MessageBoxImage.Error)
						Return False
				End Select

				' A non-zero private part is appended. For example, 2021.1 with private part 5
				' gives "2021.1_Build5".
				If fileVersion.FilePrivatePart <> 0 Then
					PcdVersion += "_Build" & fileVersion.FilePrivatePart
				End If

				OutValue = PcdVersion
				blnSuccess = True
			End If

		Catch ex As Exception
			MessageBox.Show(ex.Message, strMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)

		End Try

		Return (blnSuccess)

	End Function

	''' <summary> Provides formated String used as KEY for the Registry location
	''' (like 2010MR3, 2014.1, 2015, 2021R1, 2021.2) Works for versions: 1; 2010 and later</summary>
	''' <param name="PcdExecutable">Path of the PCDLRN.exe</param>
	''' <param name="Outval">Registry key value</param>
	''' <returns>success</returns>
	''' <remarks></remarks>
	Public Shared Function GetPCDRegistryStringFromExecutable(ByVal PcdExecutable As String, ByRef Outval As String) As Boolean
		Dim blnSuccess As Boolean = False
		Dim strMethodName = $"{ConstClassName} - {NameOf(GetPCDRegistryStringFromExecutable)}"

		Try
			Dim PcdVersion = String.Empty
			Dim fileVersion = FileVersionInfo.GetVersionInfo(PcdExecutable)

			If fileVersion.FileMajorPart <> 0 Then

				Select Case fileVersion.FileMajorPart
					Case 1
						Return False

					Case 2010

						' Only minors 9 to 11 produce "2010 MR3". Any other 2010 minor returns
						' True with an empty string.
						Select Case fileVersion.FileMinorPart
							Case 9, 10, 11
								PcdVersion = $"{fileVersion.FileMajorPart}"
								PcdVersion += " MR3"
							Case Else
								' only MR3 was reported from registry
						End Select

					Case 2011, 2012, 2013
						PcdVersion = $"{fileVersion.FileMajorPart}"

						Select Case fileVersion.FileMinorPart
							Case 0
							Case 1
								PcdVersion += " MR1"
							Case 2
								PcdVersion += " MR2"
							Case 3
								PcdVersion += " MR3"
						End Select

					Case 2014
						PcdVersion = $"{fileVersion.FileMajorPart}"

						Select Case fileVersion.FileMinorPart
							Case 0
							Case 1
								PcdVersion += ".1"
							Case Else

						End Select

					' Minor 0 is kept here as ".0", so 2016.0 gives "2016.0". For 2014, minor 0
					' gives plain "2014".
					Case 2015, 2016
						PcdVersion = $"{fileVersion.FileMajorPart}"

						Select Case fileVersion.FileMinorPart
							Case 0
								PcdVersion += ".0"
							Case 1
								PcdVersion += ".1"
							Case Else

						End Select

					Case 2017 To 2020
						PcdVersion = $"{fileVersion.FileMajorPart}"

						Select Case fileVersion.FileMinorPart
							Case 0
							Case 1
								PcdVersion += " R1"
							Case 2
								PcdVersion += " R2"
							Case Else

						End Select

					Case Is >= 2021
						PcdVersion = $"{fileVersion.FileMajorPart}"

						Select Case fileVersion.FileMinorPart
							Case 0
							Case 1
								PcdVersion += ".1"
							Case 2
								PcdVersion += ".2"
							Case Else

						End Select

					Case Else
						MessageBox.Show($"Not yet supported PC-DMIS version: {fileVersion.FileMajorPart}", "PCDInfo - GetTheRegistryString()", MessageBoxButton.OK, MessageBoxImage.Error)
						Return False
				End Select

				Outval = PcdVersion
				blnSuccess = True
			End If

		Catch ex As Exception
			MessageBox.Show(ex.Message, strMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)

		End Try

		Return blnSuccess

	End Function

	#End Region 'Obsolete?

End Class

''' <summary>
''' One installed PC-DMIS, named by the full path of its pcdlrn.exe: the path that a version keeps
''' as InstallDir and that COM registers as its local server. The file version and all that is
''' read from it are read when asked for, so a missing file throws only then.
''' </summary>
Public Class ClsPCDInfo

	Private Const ConstExecutableName As String = "pcdlrn.exe"

	Public Sub New()
	End Sub

	Public Sub New(ByVal _PcdExecutable As String)
		PcdExecutable = _PcdExecutable
	End Sub

	''' <summary> Full path of pcdlrn.exe </summary>
	Public ReadOnly Property PcdExecutable As String

	Public ReadOnly Property PcdFileVersionInfo As FileVersionInfo
		Get
			Return FileVersionInfo.GetVersionInfo(PcdExecutable)
		End Get
	End Property

	''' <summary> Like 2023.1, or 2025 where the minor part is 0 </summary>
	Private ReadOnly Property PcdVersionString As String
		Get
			With PcdFileVersionInfo
				Return If(.FileMinorPart = 0, $"{ .FileMajorPart}", $"{ .FileMajorPart}.{ .FileMinorPart}")
			End With
		End Get
	End Property

	Public ReadOnly Property PCDDisplayName As String
		Get
			Return $"PC-DMIS {PcdVersionString}"
		End Get
	End Property

	''' <summary> The version's user settings in the user's data folder, like ...\LANTALIA\PcdmisUserData\2023.1\UserSettings.json </summary>
	Public ReadOnly Property PcdUserSettingsJSONFile As String
		Get
			Return $"{Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)}\LANTALIA\PcdmisUserData\{PcdVersionString}\UserSettings.json"
		End Get
	End Property

	''' <summary>
	''' Every read loads the version's settings files anew into the Shared lists, so they belong to
	''' this version even when another version was read in between.
	''' </summary>
	Public ReadOnly Property WSettingsHandler As ClsSettingsHandlerWrapped
		Get
			Return New ClsSettingsHandlerWrapped(Me)
		End Get
	End Property

	''' <summary>
	''' The pcdlrn.exe files registered as COM local servers (LocalServer32 of every CLSID), each
	''' once, that exist and carry a file version. Reading every CLSID takes a while.
	''' </summary>
	Public Function AllInstalledValidPcdVersions() As IEnumerable(Of String)
		Dim strReturnList As New List(Of String)

		Using clsidKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("CLSID")
			If clsidKey Is Nothing Then Return strReturnList

			For Each clsid As String In clsidKey.GetSubKeyNames()
				Using serverKey = clsidKey.OpenSubKey($"{clsid}\LocalServer32")
					' Like: "C:\Program Files\PC-DMIS\pcdlrn.exe" /Automation
					Dim command As String = TryCast(serverKey?.GetValue(""), String)
					Dim position As Integer = If(command Is Nothing, -1, command.IndexOf(ConstExecutableName, StringComparison.OrdinalIgnoreCase))
					If position < 0 Then Continue For

					Dim pcdExecutable As String = command.Substring(0, position + ConstExecutableName.Length).TrimStart(""""c)
					If Not strReturnList.Contains(pcdExecutable, StringComparer.OrdinalIgnoreCase) AndAlso IsValidPcdExecutable(pcdExecutable) Then
						strReturnList.Add(pcdExecutable)
					End If
				End Using
			Next
		End Using

		Return strReturnList
	End Function

	''' <summary> Removes the entries whose pcdlrn.exe is missing or carries no file version </summary>
	Public Sub AllInstalledValidPcdVersions(ByVal _PcdInfos As ObjectModel.ObservableCollection(Of ClsPCDInfo))
		For Each pcdInfo As ClsPCDInfo In _PcdInfos.ToList()
			If Not IsValidPcdExecutable(pcdInfo.PcdExecutable) Then _PcdInfos.Remove(pcdInfo)
		Next
	End Sub

	Private Shared Function IsValidPcdExecutable(ByVal _PcdExecutable As String) As Boolean
		Return File.Exists(_PcdExecutable) AndAlso FileVersionInfo.GetVersionInfo(_PcdExecutable).FileMajorPart <> 0
	End Function

End Class
