' Backs a waiting window while the selected PCD version starts. It takes Settings and Localize
' from a shared StarterViewModel, and it exposes a title and a label that raise PropertyChanged
' for bindings. The window is driven by messages sent through WeakReferenceMessenger.Default
' rather than by direct references. So showing, closing and switching to the wait cursor take
' effect only when a recipient has registered for the matching WaitForLaunchWindow message types.
' The runtime constructor needs the StarterViewModel; the parameterless one fills it only in
' design mode.
Option Strict On
Imports CommunityToolkit.Mvvm.Messaging
Imports Starter.Common
Imports StarterPresentation.PresentationHelper
Imports StarterPresentation.Localization
Imports System.ComponentModel
Imports System.Windows

Public Class WaitForLaunchOfPCDViewModel
    Implements INotifyPropertyChanged

    Private _StarterViewModel As StarterViewModel
    Public ReadOnly Property StarterViewModel As StarterViewModel
        Get
            Return _StarterViewModel
        End Get
    End Property
    ''' <summary>
    ''' Outside design mode this leaves StarterViewModel, Settings and Localize as Nothing. Any
    ''' exception is shown in a message box instead of propagating to the caller.
    ''' </summary>
    Public Sub New()
        Dim errorTitle As String = String.Format("{0} - {1}", NameOf(StarterViewModel), "Sub New()")
        Try
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then
                _StarterViewModel = New StarterViewModel
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, errorTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' The parameter has the same name as the field, so Me. is what makes the assignment reach the
    ''' field. If Nothing is passed, reading Settings throws, a message box shows the error, and
    ''' Settings and Localize stay unset.
    ''' </summary>
    Public Sub New(_StarterViewModel As StarterViewModel)
        Dim errorTitle As String = String.Format("{0} - {1}", NameOf(StarterViewModel), "Sub New()")
        Try
            Me._StarterViewModel = _StarterViewModel
            Settings = Me.StarterViewModel.Settings
            Localize = Me.StarterViewModel.Localize
        Catch ex As Exception
            MessageBox.Show(ex.Message, errorTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    Public Property Settings As Settings

    Public Property Localize As Localize

    ''' <summary>
    ''' Read straight from the StarterViewModel on every get. This class never raises
    ''' PropertyChanged for it, so a binding sees a new selection only if something else refreshes
    ''' it.
    ''' </summary>
    Public ReadOnly Property SelectedPCDVersion As PCDVersion
        Get
            Return StarterViewModel.SelectedPCDVersion
        End Get
    End Property

    Private _LabelPCDMISIsLaunching As String

    Public Property LabelPCDMISIsLaunching As String
        Get
            Return _LabelPCDMISIsLaunching
        End Get
        Set(ByVal value As String)
            _LabelPCDMISIsLaunching = value
            OnPropertyChanged("LabelPCDMISIsLaunching")
        End Set
    End Property
    Private _Title As String

    Public Property Title As String
        Get
            Return _Title
        End Get
        Set(ByVal value As String)
            _Title = value
            OnPropertyChanged("Title")
        End Set
    End Property

    ''' <summary>
    ''' Send returns without effect when no recipient is registered for CloseDialogMessage; this
    ''' method has no other way to close the window.
    ''' </summary>
    Public Sub CloseDialog()
        Dim msg As New Messages.WaitForLaunchWindow.CloseDialogMessage("")
        WeakReferenceMessenger.Default.Send(msg)
    End Sub
    Public Sub ShowDialog()
        Dim msg As New Messages.WaitForLaunchWindow.ShowDialogMessage("")
        WeakReferenceMessenger.Default.Send(msg)
    End Sub

    Public Sub WaitCursor()
        Dim msg As New Messages.WaitForLaunchWindow.SwitchCursorMessage(System.Windows.Input.Cursors.Wait)
        WeakReferenceMessenger.Default.Send(msg)
    End Sub

    Protected _Command_CloseDialog As RelayCommand

    Public ReadOnly Property Command_CloseDialog As RelayCommand
        Get
            ' Created on the first get and then reused, so every binding shares one instance. Its
            ' action only writes the title to Trace, and its CanExecute always returns True.
            If _Command_CloseDialog Is Nothing Then
                _Command_CloseDialog = New RelayCommand(
                        Sub()
                            Dim errorTitle As String = String.Format("{0} - {1}", NameOf(StarterViewModel), NameOf(Command_CloseDialog))
                            Try
                                Trace.WriteLine(errorTitle)
                            Catch ex As Exception
                                MessageBox.Show(ex.Message, errorTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                            End Try
                        End Sub,
                        Function() True
                    )
            End If
            Return _Command_CloseDialog
        End Get
    End Property

#Region "NotifyPropertyChanged"
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Setters pass property names as string literals, so renaming Title or LabelPCDMISIsLaunching
    ''' also requires changing the matching string, or bindings stop updating.
    ''' </summary>
    Protected Overridable Sub OnPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
#End Region

End Class
