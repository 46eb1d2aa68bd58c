''' <summary>
''' Time stamps and durations for trace output.
''' </summary>
Public Class DateHelper
    ''' <summary>
    ''' The current time of day, for example "16:21:36.123".
    ''' </summary>
    Public Shared Function GetFormattedTime() As String
        Return Date.Now.ToString("HH:mm:ss.fff")
    End Function

    ''' <summary>
    ''' The time passed since StartAt, for example "00:01:05.250".
    ''' </summary>
    Public Shared Function GetFormattedTimeSpan(StartAt As Date) As String
        Return (Date.Now - StartAt).ToString("hh\:mm\:ss\.fff")
    End Function
End Class

''' <summary>
''' How long one operation took, as the texts of DateHelper.
''' </summary>
Public Class ClsTimeItTakes
    Public Property Operation As String
    Public Property StartAt As String
    Public Property EndAt As String
    Public Property TimeItTake As String
End Class
