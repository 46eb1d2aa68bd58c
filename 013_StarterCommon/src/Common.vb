' Keeps user settings in an XML file under local application data and resolves file paths, moving
' a file from an older folder into a newer one. A Settings instance is written and read whole with
' XmlSerializer. XmlDeserialize loads the file if it exists, writes defaults if it is missing, and
' on a read error deletes the file and rewrites defaults. The constructor creates the shared
' settings folder, so every new instance, including one built during deserializing, makes sure
' that folder exists. WindowTitle builds a caption from a name, the version, the process bitness
' and an administrator marker.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Windows.Forms

<Serializable> Public Class Settings
	''' <summary>
	''' Named from the application's company and product names, and created by the constructor when
	''' it does not exist.
	''' </summary>
	Private Shared LocalApplicationDataDirectoryInfo As New DirectoryInfo(
		String.Format("{0}\{1}\{2}",
					  Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData),
					  Application.CompanyName,
					  Application.ProductName))
	''' <summary>
	''' XmlSerializer skips shared members, so this path is never written into the settings file
	''' itself.
	''' </summary>
	Public Shared Property Dateiname As String = LocalApplicationDataDirectoryInfo.FullName & "\SOLLETIXStarterSettings.Settingsxml"
	Public Shared Function GetFilename() As String
		Return GetFilename("SOLLETIXStarterSettings.Settingsxml", "StarterSettings.Settingsxml")
	End Function
	''' <summary>
	''' Shared with PCDVersions.GetFilename: the file's old name in the old folder and its new
	''' name in the new folder.
	''' </summary>
	Friend Shared Function GetFilename(oldFileName As String, newFileName As String) As String
		Dim caption As String = String.Format("{0} - {1}",
											  "PCDVersions",
											  "GetFilename")
		Try
			Dim tempPCDVersionXMLFile = New FileInfo(
				String.Format("{0}\Contoso Instruments\SOLLETIX Starter\{1}",
							  Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), oldFileName)
							  )
			Dim tempPCDVersionDirectoryInfo As New DirectoryInfo(
				String.Format("{0}\Contoso\Starter",
							  Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
							  )
			Dim tempPCDVersionXMLFilename As String = String.Format("{0}\{1}",
															  tempPCDVersionDirectoryInfo.FullName, newFileName)
			Dim newTempPCDVersionFileInfo = New FileInfo(tempPCDVersionXMLFilename)
			' Once the new file exists it wins, and any leftover old file is deleted, so the move
			' happens only once.
			If newTempPCDVersionFileInfo.Exists Then
				If tempPCDVersionXMLFile.Exists Then
					tempPCDVersionXMLFile.Delete()
				End If
				Return newTempPCDVersionFileInfo.FullName
			End If
			If tempPCDVersionXMLFile.Exists Then
				If Not tempPCDVersionDirectoryInfo.Exists Then
					tempPCDVersionDirectoryInfo.Create()
				End If
				' Passing True overwrites any partial copy from an earlier failed attempt.
				tempPCDVersionXMLFile.CopyTo(tempPCDVersionXMLFilename, True)
				' A new FileInfo is needed because the earlier one cached Exists as False when it
				' was first read.
				newTempPCDVersionFileInfo = New FileInfo(tempPCDVersionXMLFilename)
				If newTempPCDVersionFileInfo.Exists Then
					tempPCDVersionXMLFile.Delete()
					Return newTempPCDVersionFileInfo.FullName
				End If
			End If
			' Neither file exists, so this path has no file behind it yet; XmlDeserialize writes
			' defaults there when given such a path.
			Return tempPCDVersionXMLFilename
		Catch ex As Exception
			MessageBox.Show(ex.Message,
							caption,
							MessageBoxButtons.OK,
							MessageBoxIcon.Warning)
		End Try
		' Reached only after an exception.
		Return Nothing
	End Function
	''' <summary>
	''' The initial values are the defaults for a fresh file and for any element absent from an
	''' existing XML file, since the serializer builds the object with New and sets only the
	''' elements it finds.
	''' </summary>
	Public Property IndexLastUsedRadiobutton As Int32 = 0
	Public Property Language As String = "gb"
	Public Property StandardVersionsFile As String = String.Empty
	Public Property IsReadFromStandardVersionsFile As Boolean = False

	Public Property CultureInfoName As String = "en-US"

	Public Property CurrentTimeoutPCDMIS As Int32 = 10000
	Public Property CurrentTimeoutPostPCDMIS As Int32 = 100
	Public Property SelectedColorHex As String = "#FFFAFAD2"
	''' <summary>
	''' XmlSerializer also calls this when it deserializes, so reading settings creates the folder
	''' as well.
	''' </summary>
	Public Sub New()
		If Not LocalApplicationDataDirectoryInfo.Exists Then
			LocalApplicationDataDirectoryInfo.Create()
		End If
	End Sub
	Public Sub XMLSerialize(ByVal Dateiname As String)
		Dim x As XmlSerializer = New XmlSerializer(GetType(Settings))
		Using sw As New StreamWriter(Dateiname)
			x.Serialize(sw, Me)
			sw.Flush()
			sw.Close()
		End Using
	End Sub
	''' <summary>
	''' Always returns an instance: defaults for an empty name, a missing file or an unreadable
	''' file, and the loaded values otherwise.
	''' </summary>
	Public Shared Function XmlDeserialize(ByVal Dateiname As String) As Settings
		Dim RetValue As New Settings
		Dim sr As StreamReader = Nothing
		Dim fi As FileInfo = Nothing
		Dim x As XmlSerializer = Nothing

		Dim caption As String = String.Format("{0} - {1}",
											  "Settings",
											  "XmlDeserialize")
		Try
			If String.IsNullOrEmpty(Dateiname) Then
				Return RetValue
			End If

			Dim t As Type = GetType(Settings)
			x = New XmlSerializer(t)
			fi = New FileInfo(Dateiname)

			If fi.Exists Then
				sr = New StreamReader(Dateiname)
				RetValue = TryCast(x.Deserialize(sr), Settings)
			Else
				Dim DirectoryInfo As New DirectoryInfo(fi.DirectoryName)
				If Not DirectoryInfo.Exists Then
					DirectoryInfo.Create()
				End If
				RetValue.XMLSerialize(Dateiname)
			End If

		Catch ex As Exception
			Try
				' The reader must be closed first, or Delete fails because the file is still in
				' use.
				If sr IsNot Nothing Then sr.Close()
				If fi IsNot Nothing Then fi.Delete()
				RetValue.XMLSerialize(Dateiname)
			Catch ex1 As Exception
				' Shown only when the recovery rewrite fails; the caller still gets the defaults.
				MessageBox.Show(String.Format("{0}{1}{1}{2}",
												ex1.Message,
												vbCrLf,
												Dateiname),
							caption,
							MessageBoxButtons.OK,
							MessageBoxIcon.Warning)
			End Try
		Finally
			x = Nothing
			' Closing a StreamReader that the Catch block already closed does nothing more.
			If Not sr Is Nothing Then
				sr.Close()
			End If
		End Try
		Return RetValue
	End Function
End Class

Namespace SharedMethods
	Public Class WindowTitle
		''' <summary>
		''' For example, name "Starter", ready, version 1.2.3, a 64-bit process and an administrator
		''' give "Starter 1.2.3 64 (Administrator) " with a trailing space. If not ready, the result
		''' is "Starter 64". On an error it returns an empty string.
		''' </summary>
		Public Shared Function GetWindowTitle(_LocalizedApplicationName As String, Optional ByVal IsApplicationReady As Boolean = False) As String
			Dim Version As String = String.Empty
			Dim caption As String = String.Format("{0} - {1}",
												  "WindowTitle",
												  "GetWindowTitle")
			Try
				Dim WindowText As String = String.Empty
				WindowText = _LocalizedApplicationName
				If IsApplicationReady Then
					' Only Major.Minor.Build is shown; the revision is left out.
					With My.Application.Info.Version
						WindowText = _LocalizedApplicationName & " " & .Major.ToString & "." & .Minor.ToString & "." & .Build.ToString
					End With
				End If

				If Environment.Is64BitProcess Then
					WindowText = WindowText & " 64"
				Else
					WindowText = WindowText & " 86"
				End If

				If WindowTitle.isAdmin Then

					WindowText = WindowText & " (Administrator) "
				End If

				Trace.WriteLine(String.Format("{0}: {1}", "GetWindowTitle", WindowText))

				Version = WindowText
			Catch ex As Exception
				MessageBox.Show(ex.Message,
								caption,
								MessageBoxButtons.OK,
								MessageBoxIcon.Warning)
			End Try
			Return Version
		End Function

		''' <summary>
		''' Checks the Windows identity of the current process against the built-in Administrators
		''' role.
		''' </summary>
		Public Shared Function isAdmin() As Boolean
			Dim id As Security.Principal.WindowsIdentity
			Dim principal As Security.Principal.WindowsPrincipal
			id = Security.Principal.WindowsIdentity.GetCurrent
			principal = New Security.Principal.WindowsPrincipal(id)
			Return principal.IsInRole(Security.Principal.WindowsBuiltInRole.Administrator)
		End Function
	End Class
End Namespace
