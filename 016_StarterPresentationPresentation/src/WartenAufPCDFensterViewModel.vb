' Backs a waiting window that is addressed through the WartenAufPCDFenster message types, using
' the same shape as WaitForLaunchOfPCDViewModel. Settings and Localize come from the passed
' StarterViewModel, and Title and LabelPCDMISIsLaunching notify bindings. Show, close and
' wait-cursor requests go out over WeakReferenceMessenger.Default. Only recipients registered for
' these message types react, so this view model and WaitForLaunchOfPCDViewModel do not drive each
' other's windows. It exposes no command.
Option Strict On
Imports CommunityToolkit.Mvvm.Messaging
Imports Starter.Common
Imports StarterPresentation.PresentationHelper
Imports StarterPresentation.Localization
Imports System.ComponentModel
Imports System.Windows

Public Class WartenAufPCDFensterViewModel
    Implements INotifyPropertyChanged

    Private _StarterViewModel As StarterViewModel
    Public ReadOnly Property StarterViewModel As StarterViewModel
        Get
            Return _StarterViewModel
        End Get
    End Property
    ''' <summary>
    ''' Only the designer gets a StarterViewModel here. At run time this constructor leaves it,
    ''' Settings and Localize as Nothing, and errors go to a message box.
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
    ''' Me. is needed because the parameter shadows the field. Passing Nothing makes the Settings
    ''' read throw; the message box then reports it and both properties stay unset.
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
    ''' Re-read from the StarterViewModel on each get and never announced through PropertyChanged by
    ''' this class.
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
    ''' If no recipient is registered for this CloseDialogMessage type, Send does nothing.
    ''' </summary>
    Public Sub CloseDialog()
        Dim msg As New Messages.WartenAufPCDFenster.CloseDialogMessage("")
        WeakReferenceMessenger.Default.Send(msg)
    End Sub
    Public Sub ShowDialog()
        Dim msg As New Messages.WartenAufPCDFenster.ShowDialogMessage("")
        WeakReferenceMessenger.Default.Send(msg)
    End Sub

    Public Sub WaitCursor()
        Dim msg As New Messages.WartenAufPCDFenster.SwitchCursorMessage(System.Windows.Input.Cursors.Wait)
        WeakReferenceMessenger.Default.Send(msg)
    End Sub

#Region "NotifyPropertyChanged"
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Property names arrive as literals from the setters and must match the property names exactly
    ''' for bindings to refresh.
    ''' </summary>
    Protected Overridable Sub OnPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
#End Region

End Class
