Imports System.IO
Imports System.Xml.Serialization
Imports System.Windows.Forms

''' <summary>
''' One PC-DMIS version of the list: its name, the full path of its pcdlrn.exe and its folders.
''' </summary>
<Serializable> Public Class PCDVersion
	Public Property VersionsName As String
	Public Property StartupOptions As String
	Public Property InstallDir As String
	Public Property ProbeDir As String
	Public Property PPDir As String
	Public Property SubProgDir As String
	Public Property SettingsDir As String
	Public Property ComandFile As String
	Public Property IsCommandFileEnabled As Boolean

	''' <summary>
	''' For XmlSerializer.
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' The arguments follow the order of the labels in the version's view.
	''' </summary>
	Public Sub New(versionsName As String, startupOptions As String, installDir As String, probeDir As String,
				   ppDir As String, subProgDir As String, settingsDir As String, comandFile As String)
		Me.VersionsName = versionsName
		Me.StartupOptions = startupOptions
		Me.InstallDir = installDir
		Me.ProbeDir = probeDir
		Me.PPDir = ppDir
		Me.SubProgDir = subProgDir
		Me.SettingsDir = settingsDir
		Me.ComandFile = comandFile
	End Sub

	Public Function Clone() As PCDVersion
		Return DirectCast(MemberwiseClone(), PCDVersion)
	End Function
End Class

''' <summary>
''' The list of versions, stored as XML in the per-user versions file.
''' </summary>
<Serializable> Public Class PCDVersions
	Inherits List(Of PCDVersion)

	Public Sub New()
	End Sub

	Public Sub New(versions As List(Of PCDVersion))
		MyBase.New(versions)
	End Sub

	''' <summary>
	''' Moves the older versions file to the new folder, as Settings.GetFilename does.
	''' </summary>
	Public Shared Function GetFilename() As String
		Return Settings.GetFilename("SOLLETIXStarterPCDVersions.verxml", "StarterPCDVersions.verxml")
	End Function

	''' <summary>
	''' Replaces any existing file. Errors reach the caller.
	''' </summary>
	Public Sub XMLSerialize(ByVal Dateiname As String)
		Using sw As New StreamWriter(Dateiname)
			Dim x As New XmlSerializer(GetType(PCDVersions))
			x.Serialize(sw, Me)
		End Using
	End Sub

	''' <summary>
	''' Never returns Nothing. An empty name gives an empty list, and a missing file is created
	''' empty. If reading fails, the file is deleted and rewritten empty.
	''' </summary>
	Public Shared Function XmlDeserialize(ByVal Dateiname As String) As PCDVersions
		Dim RetValue As New PCDVersions
		Try
			If String.IsNullOrEmpty(Dateiname) Then
				Return RetValue
			End If
			Dim fi As New FileInfo(Dateiname)
			If fi.Exists Then
				Using sr As New StreamReader(Dateiname)
					RetValue = DirectCast(New XmlSerializer(GetType(PCDVersions)).Deserialize(sr), PCDVersions)
				End Using
			Else
				Directory.CreateDirectory(fi.DirectoryName)
				RetValue.XMLSerialize(Dateiname)
			End If
		Catch ex As Exception
			Try
				File.Delete(Dateiname)
				RetValue.XMLSerialize(Dateiname)
			Catch ex1 As Exception
				MessageBox.Show(String.Format("{0}{1}{1}{2}", ex1.Message, vbCrLf, Dateiname),
								"PCDVersions - XmlDeserialize",
								MessageBoxButtons.OK,
								MessageBoxIcon.Warning)
			End Try
		End Try
		Return RetValue
	End Function
End Class
