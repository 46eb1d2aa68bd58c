Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Windows

Public Class ClsSpecialFolder

	''' <summary> get the framework to access the Win32 API Functions- for the SpecialFolder enumeration </summary>
	<DllImport("SHELL32.DLL", EntryPoint:="SHGetSpecialFolderPathA", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
	Private Shared Function SHGetSpecialFolderPath(ByVal hWndOwner As IntPtr, ByVal lpszPath As StringBuilder, ByVal nFolder As Integer, ByVal fCreate As Boolean) As Integer
	End Function

	''' <summary> includes a flag that establishes whether the special folder is created if it does not already exist. </summary>
	Enum CSIDL As Integer
		ADMINTOOLS = &H30
		ALTSTARTUP = 29
		APPDATA = 26
		BITBUCKET = 10
		CDBURN_AREA = &H3B
		COMMON_ADMINTOOLS = &H2F
		COMMON_ALTSTARTUP = 30
		COMMON_APPDATA = &H23
		COMMON_DESKTOPDIRECTORY = 25
		COMMON_DOCUMENTS = &H2E
		COMMON_FAVORITES = 31
		COMMON_MUSIC = &H35
		COMMON_OEM_LINKS = &H3A
		COMMON_PICTURES = &H36
		COMMON_PROGRAMS = 23
		COMMON_STARTMENU = 22
		COMMON_STARTUP = 24
		COMMON_TEMPLATES = &H2D
		COMMON_VIDEO = &H37
		COMPUTERSNEARME = &H3D
		CONNECTIONS = &H31
		CONTROLS = 3
		COOKIES = 33
		DESKTOP = &H0
		DESKTOPDIRECTORY = 16
		DRIVES = 17
		FAVORITES = 6
		''' <summary>
		''' The FLAG_ values are OR-ed onto a folder id and are not used alone. FLAG_MASK
		''' (&amp;HFF00) covers the flag bits, and the low byte holds the folder id.
		''' </summary>
		FLAG_CREATE = &H8000
		FLAG_DONT_VERIFY = &H4000
		FLAG_MASK = &HFF00
		FLAG_NO_ALIAS = &H1000
		FLAG_PER_USER_INIT = &H800
		FONTS = 20
		HISTORY = 34
		INTERNET = 1
		INTERNET_CACHE = 32
		LOCAL_APPDATA = 28
		MYDOCUMENTS = 12
		MYMUSIC = 13
		MYPICTURES = 39
		MYVIDEO = 14
		NETHOOD = 19
		NETWORK = 18
		PERSONAL = 5
		PRINTERS = 4
		PRINTHOOD = 27
		PROFILE = 40
		PROGRAM_FILES = 38
		PROGRAM_FILES_COMMON = 43
		PROGRAM_FILES_COMMONX86 = 44
		PROGRAM_FILESX86 = 42
		PROGRAMS = 2
		RECENT = 8
		RESOURCES = 56
		RESOURCES_LOCALIZED = 57
		SENDTO = 9
		STARTMENU = 11
		STARTUP = 7
		SYSTEM = 37
		SYSTEMX86 = 41
		TEMPLATES = 21
		WINDOWS = 36

	End Enum

	''' <summary>
	''' Pass a CSIDL value, optionally OR-ed with FLAG_ bits. Errors show a message box, and then an
	''' empty string is returned.
	''' </summary>
	Public Shared Function GetSpecialFolderLocation(ByVal cId As Integer) As String
		Dim strReturn As String = String.Empty

		Try
			' A capacity of 500 is above the 260-character MAX_PATH that the ANSI call writes.
			' Passing fCreate False means a missing folder is not created.
			Dim sbPath As New StringBuilder(" ", 500)
			If SHGetSpecialFolderPath(IntPtr.Zero, sbPath, cId, False) <> 0 Then
				strReturn = sbPath.ToString
			End If

#Disable Warning BC42105 ' Function doesn 't return a value on all code paths
		Catch ex As Exception
#Enable Warning BC42105 ' Function doesn 't return a value on all code paths
			Windows.MessageBox.Show(ex.Message, "ClsSpecialFolder - GetSpecialFolderLocation()", MessageBoxButton.OK, MessageBoxImage.Warning)
		End Try

		Return strReturn

	End Function

End Class
