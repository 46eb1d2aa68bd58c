Imports System.Windows
Imports System.Windows.Input

' Messages from StarterViewModel to the setup-versions window, handled by 014's
' MessageListenerSetupStarterWindow.
Namespace Messages.SetupStarterWindow
    ''' <summary>
    ''' Carries no data: the receiver acts on the message's type alone, and the same-named class in
    ''' Messages.StarterWindow is a distinct type.
    ''' </summary>
    Public Class CloseDialogMessage
        Public Sub New(_Text As String)
        End Sub
    End Class

    Public Class ChangeCursorMessage
        Public Sub New(_Cursor As Cursor)
            Cursor = _Cursor
        End Sub
        Public Property Cursor As Cursor
    End Class

    ''' <summary>
    ''' Hands the WPF SizeChangedEventArgs on unchanged, so the receiver sees both NewSize and
    ''' PreviousSize.
    ''' </summary>
    Public Class SizeChangedMessage
        Public Sub New(_e As SizeChangedEventArgs)
            e = _e
        End Sub
        Public Property e As SizeChangedEventArgs
    End Class
End Namespace
