' Holds the main window's bindable state (title, cursor and the status bar presenter) and raises
' PropertyChanged by name from each setter. The status bar presenter is created in the
' constructor, and ScaleTransform is read through it.
Imports CommunityToolkit.Mvvm.ComponentModel
Imports Common.Presentation.StatusBarViewModel
Imports System.Windows
Imports System.Windows.Input

Namespace MainWindowViewModel
Public Class MainWindowPresenter
    Inherits ObservableObject


#Region "Constants"
    Const ConstClassName As String = "MainWindowPresenter"
#End Region


    Public Property Title As String
        Get
            Return _Title
        End Get
        Set(value As String)
            _Title = value
            OnPropertyChanged("Title")
        End Set
    End Property
    Private _Title As String


    Public Property Cursor As Cursor
        Get
            Return _Cursor
        End Get
        Set(value As Cursor)
            _Cursor = value
            OnPropertyChanged("Cursor")
        End Set
    End Property
    Private _Cursor As Cursor

    ''' <summary>
    ''' Throws if StatusBarPresenter is Nothing; bindings are not told of a new value when
    ''' StatusBarPresenter is replaced, because no notification names this property.
    ''' </summary>
    Public ReadOnly Property ScaleTransform As System.Windows.Media.ScaleTransform
        Get
            Return StatusBarPresenter.ScaleTransform
        End Get
    End Property


#Region "Display"


    Public Property StatusBarPresenter As ClsStatusBarPresenter
        Get
            Return _StatusBarPresenter
        End Get
        Set(value As ClsStatusBarPresenter)
            _StatusBarPresenter = value
            OnPropertyChanged("StatusBarPresenter")
        End Set
    End Property
    Private _StatusBarPresenter As ClsStatusBarPresenter


    Public Sub New()

        Dim strFunctionName As String = $"{ConstClassName}- Sub New()"

        Try

            ' If this throws, the error is shown and StatusBarPresenter stays Nothing.
            StatusBarPresenter = New ClsStatusBarPresenter()


        Catch ex As Exception
            MessageBox.Show(ex.Message, strFunctionName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

#End Region


End Class
End Namespace
