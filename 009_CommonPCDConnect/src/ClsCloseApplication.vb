''' <summary>
''' Disconnects a view model from PC-DMIS when PC-DMIS closes. PC-DMIS waits for its
''' OnClosingApplication event to return, so the disconnect runs after that: a BackgroundWorker
''' whose completion comes back on the thread that started it, the view model's.
''' </summary>
Public Class ClsCloseApplication

    Const ConstClassName As String = "ClsCloseApplication"

    Private ReadOnly _PCDConnectPresenter As ViewModel.ViewModel_PCDConnect

    Private WithEvents AsyncWorker As New System.ComponentModel.BackgroundWorker

    Public Sub New(_ViewModel As ViewModel.ViewModel_PCDConnect)
        _PCDConnectPresenter = _ViewModel
    End Sub

    Public Sub DisconnectFromBackgroundWorker()
        Trace.WriteLine($"{ConstClassName} - DisconnectFromBackgroundWorker")
        AsyncWorker.RunWorkerAsync()
    End Sub

    Private Sub AsyncWorker_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles AsyncWorker.RunWorkerCompleted
        ' Switching off stops both timers and runs DisconnectFromPCD, which releases the COM objects.
        _PCDConnectPresenter.IsPCDConnectFromSwitch = False
    End Sub

End Class
