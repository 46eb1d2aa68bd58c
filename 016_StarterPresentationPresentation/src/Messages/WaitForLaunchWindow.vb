Imports System.Windows.Input

' Messages from WaitForLaunchOfPCDViewModel and StarterViewModel to the WaitForLaunchOfPCDWindow,
' handled by 014's MessageListener and MessageListenerWaitForLaunch.
Namespace Messages.WaitForLaunchWindow
    ''' <summary>
    ''' Carries the sender's StarterViewModel with the request to create the wait window; these
    ''' classes are distinct types from the same-named ones in Messages.WartenAufPCDFenster.
    ''' </summary>
    Public Class CreateWindowInstance
        Public Sub New(_StarterViewModel As StarterViewModel)
            StarterViewModel = _StarterViewModel
        End Sub
        Public Property StarterViewModel As StarterViewModel
    End Class

    ''' <summary>
    ''' Carries no data, and neither does CloseDialogMessage: the receiver acts on the type alone.
    ''' </summary>
    Public Class ShowDialogMessage
        Public Sub New(_Text As String)
        End Sub
    End Class

    Public Class CloseDialogMessage
        Public Sub New(_Text As String)
        End Sub
    End Class

    Public Class SwitchCursorMessage
        Public Sub New(_Cursor As Cursor)
            Cursor = _Cursor
        End Sub
        Public Property Cursor As Cursor
    End Class
End Namespace
