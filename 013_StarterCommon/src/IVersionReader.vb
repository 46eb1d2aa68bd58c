' Reads version entries: the one chosen by settings from a PCDVersions object, one looked up by
' name, or all of them.
Imports System.Collections.Generic

Public Interface IVersionReader
	Function GetSelectedVersion(settings As Settings,
								pcdVersions As PCDVersions) As PCDVersion
	Function GetPcdmisVersion(versionName As String) As PCDVersion
	Function GetPcdmisVersions() As IEnumerable(Of PCDVersion)
End Interface
