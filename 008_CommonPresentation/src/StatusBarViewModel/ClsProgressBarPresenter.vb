' Holds the state of one progress bar for data binding, raising PropertyChanged from every setter,
' even when the value does not change. An instance starts empty or copies its fields from a
' ClsStatusBarInfo or a ClsProgressbar, and Reset later restores the numeric range. Value is kept
' as text, so numbers assigned to it are converted to strings.
Imports System.ComponentModel
Imports System.Windows
Imports Common.BasisKlassen

Namespace StatusBarViewModel
Public Class ClsProgressBarPresenter
    Implements INotifyPropertyChanged

#Region "Properties"
    Public Property IsIndeterminate As Boolean
        Get
            Return _IsIndeterminate
        End Get
        Set(value As Boolean)
            _IsIndeterminate = value
            OnPropertyChanged("IsIndeterminate")
        End Set
    End Property
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _IsIndeterminate As Boolean


#End Region

    Public Property Visibility As Visibility
        Get
            Return _Visibility
        End Get
        Set(value As Visibility)
            _Visibility = value
            OnPropertyChanged("Visibility")
        End Set
    End Property
    ''' <summary>
    ''' Starts Hidden, so a bar built with the empty constructor is not shown until Visibility is
    ''' set.
    ''' </summary>
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Visibility As Visibility = Visibility.Hidden

    Protected _Width As Double
    Public Property Width() As Double
        Get
            Return _Width
        End Get
        Set(value As Double)
            _Width = value
            Me.OnPropertyChanged("Width")
        End Set
    End Property

    Public Property Minimum As Double
        Get
            Return _Minimum
        End Get
        Set(value As Double)
            _Minimum = value
            OnPropertyChanged("Minimum")
        End Set
    End Property
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Minimum As Double


    Public Property Maximum As Double
        Get
            Return _Maximum
        End Get
        Set(value As Double)
            _Maximum = value
            OnPropertyChanged("Maximum")
        End Set
    End Property
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Maximum As Double


    Public Property Value As String
        Get
            Return _Value
        End Get
        Set(value As String)
            _Value = value
            OnPropertyChanged("Value")
        End Set
    End Property
    ''' <summary>
    ''' Starts as "-1" rather than empty; Reset replaces it with "0".
    ''' </summary>
    Protected _Value As String = "-1"


    Public Property Text As String
        Get
            Return _Text
        End Get
        Set(value As String)
            _Text = value
            OnPropertyChanged("Text")
        End Set
    End Property
    <DebuggerBrowsable(DebuggerBrowsableState.Never)>
    Protected _Text As String = String.Empty


    Public Sub New()

    End Sub
    ''' <summary>
    ''' Copies five values, with PGBMaximum feeding Maximum; Minimum and Width keep their defaults.
    ''' Each assignment goes through its setter, so each raises PropertyChanged.
    ''' </summary>
    Public Sub New(StatusBarInfo As ClsStatusBarInfo)

        Dim strFunctionName As String = String.Empty

        Try
            strFunctionName = String.Format(System.Globalization.CultureInfo.CurrentCulture, "Class {0} - {1}", NameOf(ClsStatusBarPresenter), "Sub New(ByVal StatusBarInfo As StatusBarInfo)")

            Visibility = StatusBarInfo.Visibility
            Text = StatusBarInfo.Text
            IsIndeterminate = StatusBarInfo.IsIndeterminate

            Maximum = StatusBarInfo.PGBMaximum
            Value = StatusBarInfo.Value

        Catch ex As Exception
            ' The warning is shown and the exception is rethrown, so the caller still sees it; a
            ' Nothing argument ends up here too.
            MessageBox.Show(ex.Message, strFunctionName, MessageBoxButton.OK, MessageBoxImage.Warning)
            Throw
        End Try


    End Sub

    ''' <summary>
    ''' Copies four values; IsIndeterminate, Minimum and Width keep their defaults.
    ''' </summary>
    Public Sub New(Progressbar As ClsProgressbar)

        Dim strFunctionName As String = String.Empty

        Try
            strFunctionName = String.Format(System.Globalization.CultureInfo.CurrentCulture, "Class {0} - {1}", NameOf(ClsStatusBarPresenter), "Sub New(ByVal StatusBarInfo As StatusBarInfo)")

            Visibility = Progressbar.Visibility
            Text = Progressbar.Text
            Maximum = Progressbar.Maximum
            Value = Progressbar.Value

        Catch ex As Exception
            MessageBox.Show(ex.Message, strFunctionName, MessageBoxButton.OK, MessageBoxImage.Warning)
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Assigns Value before Maximum and Minimum; the integer 0 becomes the string "0". Visibility,
    ''' Text and IsIndeterminate are left as they are.
    ''' </summary>
    Public Sub Reset()
        Me.Value = 0
        Me.Maximum = 100
        Me.Minimum = 0
    End Sub


    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Protected Overridable Sub OnPropertyChanged(propertyName As String)
        ' RaiseEvent does nothing when no handler is attached; an override that skips the base
        ' call silences every setter.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
