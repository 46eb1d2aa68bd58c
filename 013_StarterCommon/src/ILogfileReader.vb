''' <summary>
''' Opens a log file, closes its stream or opens its folder, each reporting success.
''' </summary>
Public Interface ILogfileReader
	Function OpenLogfile() As Boolean
	Function CloseOpenFileStream() As Boolean
	Function OpenLogfileFolder() As Boolean
End Interface
