Namespace ViewModel
    ''' <summary>
    ''' Base of ViewModel_PCDConnect: the change notification and the flag that keeps the
    ''' process-not-found message from being shown again until the next disconnect.
    ''' </summary>
    Public Class ViewModel_PCDConnectBase
        Implements System.ComponentModel.INotifyPropertyChanged

        Public Property HasBeenShown_ProcessNotFoundMessage As Boolean

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Overridable Sub OnPropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class
End Namespace
