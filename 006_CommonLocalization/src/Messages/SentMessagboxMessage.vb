' Carries the text, caption, button set and icon of a WPF message box as one object, so a sender
' can describe the box without showing it.
Imports System.Resources
Imports System.Windows

Namespace Messages

    Public Class SentMessagboxMessage
        ''' <summary>
        ''' Copies the four arguments unchanged; the properties stay settable afterwards.
        ''' </summary>
        Public Sub New(ByVal _Message As String, ByVal _Caption As String, ByVal _MessageBoxButon As MessageBoxButton, ByVal _MessageBoxImage As MessageBoxImage)
            Me.Message = _Message
            Me.Caption = _Caption
            Me.MessageBoxButton = _MessageBoxButon
            Me.MessageBoxImage = _MessageBoxImage
        End Sub


        Public Property Message As String

        Public Property Caption As String

        Public Property MessageBoxButton As MessageBoxButton

        Public Property MessageBoxImage As MessageBoxImage

    End Class

End Namespace
