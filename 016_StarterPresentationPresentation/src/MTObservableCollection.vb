Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.Windows

Namespace Global.Common.MTObservableCollection
    ''' <summary>
    ''' ObservableCollection whose CollectionChanged is raised on the application's UI thread, so
    ''' WPF bindings also take changes made on another thread.
    ''' </summary>
    Public Class MTObservableCollection(Of T)
        Inherits ObservableCollection(Of T)

        Protected Overrides Sub OnCollectionChanged(e As NotifyCollectionChangedEventArgs)
            Dim dispatcher = Application.Current?.Dispatcher
            If dispatcher IsNot Nothing AndAlso Not dispatcher.CheckAccess() Then
                dispatcher.Invoke(Sub() RaiseCollectionChanged(e))
            Else
                RaiseCollectionChanged(e)
            End If
        End Sub

        Private Sub RaiseCollectionChanged(e As NotifyCollectionChangedEventArgs)
            MyBase.OnCollectionChanged(e)
        End Sub
    End Class
End Namespace
