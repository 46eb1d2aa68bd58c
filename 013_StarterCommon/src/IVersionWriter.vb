''' <summary>
''' Writes a PCDVersions object to an XML file and returns whether writing succeeded.
''' </summary>
Public Interface IVersionWriter
	Function SerializePcdmisVersionsToXMLFile(_PCDVersions As PCDVersions) As Boolean
End Interface
