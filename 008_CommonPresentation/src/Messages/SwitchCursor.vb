' Message payload carrying a cursor; ClsMessageListener receives it through the messenger and puts
' the cursor on the main window.
Imports System.Windows
Imports System.Windows.Input
Imports CommunityToolkit.Mvvm.Messaging

Namespace Messages
Public Class SwitchCursor

    Public Sub New(_Cursor As Cursor)

        Dim strFunctionName As String = $"{NameOf(SwitchCursor)} - Sub New()"

        Try
            'Variable
            Me.Cursor = _Cursor

        Catch ex As Exception
            MessageBox.Show(ex.Message, strFunctionName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

    End Sub


    Public Property Cursor As Cursor


End Class
End Namespace
