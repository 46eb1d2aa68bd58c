' Stand-in for PcdmisSettings.Setting of PC-DMIS's settings library (installed with PC-DMIS, not
' served as a package): one entry of a settings JSON file, its fields in the order of the file.

''' <summary>
''' One entry of a settings file. Section and Entry name it, OriginalValue holds its value.
''' </summary>
Public Class Setting
	Public Property Section As String
	Public Property Entry As String
	Public Property SearchKey As String
	Public Property GuidEntry As String
	Public Property Description As String
	Public Property DisplayValue As String
	Public Property DataType As String
	Public Property AccessLevel As String
	Public Property Group As String
	Public Property IsEnabled As Boolean
	Public Property Units As String
	Public Property OriginalValue As String
	Public Property MaxAllowedValue As String
	Public Property MinAllowedValue As String
	Public Property DefaultValues As List(Of String)
End Class
