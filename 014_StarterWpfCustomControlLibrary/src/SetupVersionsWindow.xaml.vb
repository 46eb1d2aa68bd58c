''' <summary>
''' Forwards Loaded, SizeChanged and Closing, with their event arguments, to StarterViewModel
''' commands. DataContext is read at each event, and the event is ignored when DataContext is not a
''' StarterViewModel.
''' </summary>
Public Class SetupVersionsWindow
    ' The window's events go to the commands of its view model, the StarterViewModel.
    Private Sub SetupVersionsWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        TryCast(DataContext, StarterViewModel)?.CommandWindowLoaded.Execute(e)
    End Sub

    Private Sub SetupVersionsWindow_SizeChanged(sender As Object, e As SizeChangedEventArgs) Handles Me.SizeChanged
        TryCast(DataContext, StarterViewModel)?.CommandSetupVersionsWindowSizeChanged.Execute(e)
    End Sub

    Private Sub SetupVersionsWindow_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        TryCast(DataContext, StarterViewModel)?.ClosingSetupVersionsWindowCommand.Execute(e)
    End Sub
End Class
