''' <summary>
''' Time stamps for the log file.
''' </summary>
Public Class DateHelper
	''' <summary>
	''' Example result: "2026-12-15 16:21:36.123 - Logfile created".
	''' </summary>
	Public Shared Function GetTimeStampedString(text As String) As String
		Return String.Format("{0:yyyy-MM-dd HH:mm:ss.fff} - {1}", Date.Now, text)
	End Function
End Class
