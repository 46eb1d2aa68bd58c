Imports System.Windows
Imports CommunityToolkit.Mvvm.Messaging

Namespace Messages
''' <summary>
''' Message asking the listener to write Message into TextboxPresenter.Text.
''' </summary>
Public Class UpdateHauptaktivität


    Public Property TextboxPresenter As StatusBarViewModel.ViewModel_TextBox


    Public Property Message As String

    Public Sub New(_TextboxPresenter As StatusBarViewModel.ViewModel_TextBox, _Message As String)

        ' Serves only as the caption of the error dialog below, so it reads "UpdateHauptaktivität
        ' - Sub New()".
        Dim strFunctionName As String = $"{NameOf(UpdateHauptaktivität)} - Sub New()"

        Try
            'Variable
            Me.TextboxPresenter = _TextboxPresenter
            Me.Message = _Message


        Catch ex As Exception
            ' Errors are shown as a warning dialog, not rethrown, so construction still completes
            ' and the sender gets an object with whatever properties were assigned before the
            ' failure.
            MessageBox.Show(ex.Message, strFunctionName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

    End Sub


End Class
End Namespace
