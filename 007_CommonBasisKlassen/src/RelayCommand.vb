Namespace Global.Common.Helper.nRelayCommand
    ''' <summary>
    ''' Command that hands Execute and CanExecute on to the delegates it is given. Without a
    ''' CanExecute delegate it can always execute. WPF asks CanExecute again whenever the
    ''' CommandManager suggests a requery.
    ''' </summary>
    Public Class RelayCommand
        Implements System.Windows.Input.ICommand

        Private ReadOnly _Execute As Action(Of Object)
        Private ReadOnly _CanExecute As Predicate(Of Object)

        Public Sub New(Execute As Action(Of Object))
            _Execute = Execute
        End Sub

        Public Sub New(Execute As Action(Of Object), CanExecute As Predicate(Of Object))
            _Execute = Execute
            _CanExecute = CanExecute
        End Sub

        Public Custom Event CanExecuteChanged As EventHandler Implements System.Windows.Input.ICommand.CanExecuteChanged
            AddHandler(value As EventHandler)
                AddHandler System.Windows.Input.CommandManager.RequerySuggested, value
            End AddHandler
            RemoveHandler(value As EventHandler)
                RemoveHandler System.Windows.Input.CommandManager.RequerySuggested, value
            End RemoveHandler
            RaiseEvent(sender As Object, e As EventArgs)
            End RaiseEvent
        End Event

        Public Function CanExecute(parameter As Object) As Boolean Implements System.Windows.Input.ICommand.CanExecute
            Return _CanExecute Is Nothing OrElse _CanExecute(parameter)
        End Function

        Public Sub Execute(parameter As Object) Implements System.Windows.Input.ICommand.Execute
            _Execute(parameter)
        End Sub
    End Class

    ''' <summary>
    ''' RelayCommand whose parameter is passed on as a T, for example the RoutedEventArgs of a
    ''' Loaded event.
    ''' </summary>
    Public Class RelayCommand(Of T)
        Inherits RelayCommand

        Public Sub New(Execute As Action(Of T))
            MyBase.New(Sub(parameter) Execute(CType(parameter, T)))
        End Sub

        Public Sub New(Execute As Action(Of T), CanExecute As Predicate(Of T))
            MyBase.New(Sub(parameter) Execute(CType(parameter, T)), Function(parameter) CanExecute(CType(parameter, T)))
        End Sub
    End Class
End Namespace
