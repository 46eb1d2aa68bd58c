Imports Common.Presentation.StatusBarView
Imports System.ComponentModel
Imports System.Windows.Threading
Imports System.ComponentModel.DataAnnotations
Imports System.Windows
Imports Common.Helper.nRelayCommand
Imports System.Windows.Media
Imports System.Windows.Controls

Namespace StatusBarViewModel

    ''' <summary>
    ''' Status bar model bound by the application's status bar. On construction it puts itself into
    ''' the application resources under "AppStatusBar", but only if that key is already declared.
    ''' </summary>
    Public Class ClsStatusBarPresenter
        Implements INotifyPropertyChanged

#Region "Const"

#End Region

#Region "Members"

        Private _PCDConnectPresenter As Common.PCDConnect.ViewModel.ViewModel_PCDConnect

        ''' <summary>
        ''' Field initializers run before the constructor body, so these presenters already exist
        ''' when InitializeView sets their text and visibility.
        ''' </summary>
        Protected _Hauptaktivität As New Common.Presentation.StatusBarViewModel.ViewModel_TextBox

        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _Timer As New Common.Presentation.StatusBarViewModel.ViewModel_TextBox

        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _Progress As New Common.Presentation.StatusBarViewModel.ViewModel_TextBox

        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ProgressBar As New ClsProgressBarPresenter

        ''' <summary>
        ''' The cancel command calls CancelAsync on this worker. BackgroundWorker throws
        ''' InvalidOperationException there when WorkerSupportsCancellation is False, and the
        ''' command shows that as a message box.
        ''' </summary>
        Protected _AsyncWorker As New BackgroundWorker

        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ProgressBarTwo As New ClsProgressBarPresenter

#Disable Warning BC42105 ' Funktion erzielt nicht für alle Codepfade einen Wert
#Disable Warning BC42117 ' Eine Funktion ist nicht in allen Pfaden korrekt zurückgegeben
#Disable Warning BC42105 ' Funktion erzielt nicht für alle Codepfade einen Wert
#Disable Warning BC42353 ' Eine Funktion "InitializeView" scheint keinen Wert zurückzugeben.
        <Browsable(False)>
        Protected _TooltipPCDConnect As String
#Enable Warning BC42353 ' Eine Funktion "InitializeView" scheint keinen Wert zurückzugeben.
#Enable Warning BC42117 ' Eine Funktion ist nicht in allen Pfaden korrekt zurückgegeben
#Enable Warning BC42105 ' Funktion erzielt nicht für alle Codepfade einen Wert
#Enable Warning BC42105 ' Funktion erzielt nicht für alle Codepfade einen Wert

#Disable Warning BC42105 ' Funktion erzielt nicht für alle Codepfade einen Wert
#Disable Warning BC42117 ' Eine Funktion ist nicht in allen Pfaden korrekt zurückgegeben
#Disable Warning BC42105 ' Funktion erzielt nicht für alle Codepfade einen Wert
#Disable Warning BC42353 ' Eine Funktion "InitializeView" scheint keinen Wert zurückzugeben.
        <Browsable(False)>
        Protected _TooltipPPConnect As String
#Enable Warning BC42353 ' Eine Funktion "InitializeView" scheint keinen Wert zurückzugeben.
#Enable Warning BC42117 ' Eine Funktion ist nicht in allen Pfaden korrekt zurückgegeben
#Enable Warning BC42105 ' Funktion erzielt nicht für alle Codepfade einen Wert
#Enable Warning BC42105 ' Funktion erzielt nicht für alle Codepfade einen Wert

        Private _StatusBarItem0Visibility As Visibility = System.Windows.Visibility.Visible

        Private _StatusBarItem1Visibility As Visibility = System.Windows.Visibility.Visible

        Private _StatusBarItem2Visibility As Visibility = System.Windows.Visibility.Visible

        Private _StatusBarItem3Visibility As Visibility = System.Windows.Visibility.Visible

        Private _SliderVisibility As Visibility = System.Windows.Visibility.Visible

        ''' <summary>
        ''' 100 means a scale factor of 1.0. The SliderValue setter accepts 75 to 200 inclusive.
        ''' </summary>
        Protected _SliderValue As Double = 100

        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _ScaleTransform As New ScaleTransform

#End Region

#Region "Constructors"

        ''' <summary>
        ''' Exceptions from InitializeView are shown in a message box and not rethrown, so
        ''' construction always completes.
        ''' </summary>
        Public Sub New()

            Dim methodName As String = String.Format("{0}- {1}", NameOf(Common.Presentation.StatusBarViewModel), "Sub New()")


            Try

                InitializeView()

            Catch ex As Exception

                MessageBox.Show(ex.Message, methodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)

            End Try

        End Sub

        Public Sub New(obj As Object)

            Dim methodName As String = String.Format("{0}- {1}", NameOf(Common.Presentation.StatusBarViewModel), "Sub New(1)")

            Try

                InitializeView()

            Catch ex As Exception

                MessageBox.Show(ex.Message, methodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)

            End Try

        End Sub

#End Region

#Region "Properties"

        ''' <summary>
        ''' These setters raise PropertyChanged even when the new value equals the old one. They do
        ''' not use the equality check in ViewModelBase.SetProperty.
        ''' </summary>
        Public Property PCDConnectPresenter As Common.PCDConnect.ViewModel.ViewModel_PCDConnect
            Get
                Return _PCDConnectPresenter
            End Get
            Set(ByVal value As Common.PCDConnect.ViewModel.ViewModel_PCDConnect)
                _PCDConnectPresenter = value
                OnPropertyChanged(NameOf(PCDConnectPresenter))
            End Set
        End Property


        Public Property Hauptaktivität As Common.Presentation.StatusBarViewModel.ViewModel_TextBox

            Get
                Return _Hauptaktivität
            End Get
            Set(ByVal value As Common.Presentation.StatusBarViewModel.ViewModel_TextBox)

                _Hauptaktivität = value
                OnPropertyChanged(NameOf(Hauptaktivität))

            End Set

        End Property

        Public Property Timer As Common.Presentation.StatusBarViewModel.ViewModel_TextBox

            Get
                Return _Timer
            End Get
            Set(ByVal value As Common.Presentation.StatusBarViewModel.ViewModel_TextBox)

                _Timer = value
                OnPropertyChanged(NameOf(Timer))


            End Set

        End Property

        Public Property Progress As Common.Presentation.StatusBarViewModel.ViewModel_TextBox

            Get
                Return _Progress
            End Get
            Set(ByVal value As Common.Presentation.StatusBarViewModel.ViewModel_TextBox)

                _Progress = value
                OnPropertyChanged(NameOf(Progress))


            End Set

        End Property

        Public Property ProgressBar As Common.Presentation.StatusBarViewModel.ClsProgressBarPresenter
            Get
                Return _ProgressBar
            End Get
            Set(ByVal value As Common.Presentation.StatusBarViewModel.ClsProgressBarPresenter)

                _ProgressBar = value
                OnPropertyChanged(NameOf(ProgressBar))

            End Set
        End Property

        Public Property AsyncWorker As System.ComponentModel.BackgroundWorker
            Get
                Return _AsyncWorker
            End Get
            Set(ByVal value As System.ComponentModel.BackgroundWorker)
                _AsyncWorker = value
                ' This name is a string literal, so renaming the property will not update it the
                ' way NameOf does.
                OnPropertyChanged("AsyncWorker")
            End Set
        End Property

        Public Property ProgressBarTwo As Common.Presentation.StatusBarViewModel.ClsProgressBarPresenter
            Get
                Return _ProgressBarTwo
            End Get
            Set(ByVal value As Common.Presentation.StatusBarViewModel.ClsProgressBarPresenter)

                _ProgressBarTwo = value
                OnPropertyChanged(NameOf(ProgressBarTwo))

            End Set
        End Property


        Public Property TooltipPCDConnect As String
            Get
                Return _TooltipPCDConnect
            End Get
            Set(ByVal value As String)

                _TooltipPCDConnect = value
                OnPropertyChanged(NameOf(TooltipPCDConnect))


            End Set

        End Property


        Public Property TooltipPPConnect As String
            Get
                Return _TooltipPPConnect
            End Get
            Set(ByVal value As String)

                _TooltipPPConnect = value
                OnPropertyChanged(NameOf(TooltipPPConnect))


            End Set

        End Property

        Public Property StatusBarItem0Visibility() As Visibility
            Get

                Return _StatusBarItem0Visibility

            End Get
            Set(ByVal value As Visibility)

                _StatusBarItem0Visibility = value
                OnPropertyChanged(NameOf(StatusBarItem0Visibility))

            End Set
        End Property

        Public Property StatusBarItem1Visibility() As Visibility
            Get

                Return _StatusBarItem1Visibility

            End Get
            Set(ByVal value As Visibility)

                _StatusBarItem1Visibility = value
                OnPropertyChanged(NameOf(StatusBarItem1Visibility))

            End Set
        End Property

        Public Property StatusBarItem2Visibility() As Visibility
            Get

                Return _StatusBarItem2Visibility

            End Get
            Set(ByVal value As Visibility)

                _StatusBarItem2Visibility = value
                OnPropertyChanged(NameOf(StatusBarItem2Visibility))

            End Set
        End Property

        Public Property StatusBarItem3Visibility() As Visibility
            Get

                Return _StatusBarItem3Visibility

            End Get
            Set(ByVal value As Visibility)

                _StatusBarItem3Visibility = value
                OnPropertyChanged(NameOf(StatusBarItem3Visibility))

            End Set
        End Property

        Public Property SliderVisibility() As Visibility
            Get

                Return _SliderVisibility

            End Get
            Set(ByVal value As Visibility)

                _SliderVisibility = value
                OnPropertyChanged(NameOf(SliderVisibility))

            End Set
        End Property

        Public Property SliderValue As Double
            Get
                Return _SliderValue
            End Get
            Set(value As Double)
                ' Values outside 75 to 200 are dropped with no notification, and the field and
                ' scale keep their previous values. For example, 150 gives ScaleX = ScaleY = 1.5.
                If value >= 75 AndAlso value <= 200 Then
                    _SliderValue = value

                    ' Hier den globalen Skalierungsfaktor ändern
                    ScaleTransform.ScaleX = value / 100
                    ' The existing ScaleTransform instance is changed in place, so its setter and
                    ' its notification do not run here.
                    ScaleTransform.ScaleY = value / 100

                    ' Jetzt den globalen Skalierungsfaktor ändern
                    If TypeOf Application.Current.TryFindResource("AppScaleTransform") Is ScaleTransform Then
                        ' A new instance is stored instead of this model's own transform, so the
                        ' resource and the model stay separate objects. Replacing a resource entry
                        ' updates DynamicResource references; StaticResource references keep the
                        ' old transform. The entry is replaced only if "AppScaleTransform" already
                        ' resolves to a ScaleTransform.
                        Application.Current.Resources("AppScaleTransform") = New ScaleTransform(ScaleTransform.ScaleX, ScaleTransform.ScaleY)
                    End If

                    OnPropertyChanged(NameOf(SliderValue))
                    ' This is raised by hand because the transform was changed in place, not
                    ' reassigned.
                    OnPropertyChanged(NameOf(ScaleTransform))

                End If
            End Set
        End Property

        ''' <summary>
        ''' Assigning a new transform here does not update SliderValue or the "AppScaleTransform"
        ''' resource.
        ''' </summary>
        Public Property ScaleTransform As ScaleTransform
            Get
                Return _ScaleTransform
            End Get
            Set(value As ScaleTransform)
                _ScaleTransform = value
                OnPropertyChanged(NameOf(ScaleTransform))
            End Set
        End Property

#End Region

#Region "Methods"

        Private Sub InitializeView()

            Dim methodName As String = String.Format("{0}- {1}", NameOf(Common.Presentation.StatusBarViewModel), "InitializeView")


            Try

                If Application.Current IsNot Nothing Then
                    ' Registration needs the key to exist already. Each new instance replaces the
                    ' previous one, so the presenter built last is the one stored under
                    ' "AppStatusBar".
                    If Application.Current.TryFindResource("AppStatusBar") IsNot Nothing Then
                        Application.Current.Resources("AppStatusBar") = Me
                    End If
                End If


                Hauptaktivität.Visibility = Visibility.Visible

                Timer.Text = String.Empty

                Progress.Text = String.Empty

                ' Hidden keeps the bar's layout space, so other status bar items do not shift when
                ' it appears. Collapsed would release that space.
                ProgressBar.Visibility = Visibility.Hidden

                ProgressBarTwo.Visibility = Visibility.Hidden


            Catch ex As Exception

                MessageBox.Show(ex.Message, methodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)

            End Try

        End Sub


#End Region

#Region "Commands"

        '===============================================================================================================================
        Private _Command_Abbruch As RelayCommand

        Public ReadOnly Property Command_Abbruch As RelayCommand
            Get
                ' The command is created once and cached. Its lambdas read the AsyncWorker
                ' property on every call, so a worker assigned later is used.
                If _Command_Abbruch Is Nothing Then
                    _Command_Abbruch = New RelayCommand(
                        Sub(parameter)
                            Try

                                ' CancelAsync only sets CancellationPending. The DoWork handler
                                ' has to check that flag and stop on its own.
                                AsyncWorker.CancelAsync()


                            Catch ex As Exception

                                MessageBox.Show(ex.Message, "Command_Abbruch", MessageBoxButton.OK, MessageBoxImage.Exclamation)

                            End Try
                        End Sub,
                        Function()
                            ' Can execute whenever a worker is assigned, whether or not it is
                            ' busy.
                            Return AsyncWorker IsNot Nothing
                        End Function)

                End If

                Return Me._Command_Abbruch
            End Get
        End Property

        '===============================================================================================================================

#End Region

#Region "Events"

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Overridable Sub OnPropertyChanged(ByVal propertyName As String)

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))

        End Sub

#End Region

    End Class

    ''' <summary>
    ''' ViewModel für Statusbar TextBox-Controls
    ''' </summary>
    Public Class ViewModel_TextBox
        Implements INotifyPropertyChanged

#Region "Const"

#End Region

#Region "Members"

        <DebuggerBrowsable(DebuggerBrowsableState.Never)>
        Protected _Text As String

        Protected _Visibility As Visibility = Nothing

#End Region

#Region "Constructor"

        Public Sub New()

            Try

                ' The view starts visible. Callers hide the item by setting Visibility.
                Me._Visibility = Visibility.Visible

            Catch ex As Exception

                MessageBox.Show(ex.Message, "ViewModel_TextBox - Sub New()", MessageBoxButton.OK, MessageBoxImage.Exclamation)

            End Try
        End Sub

#End Region

#Region "Properties"

        Public Property Text As String
            Get
                Return Me._Text
            End Get
            Set(ByVal value As String)

                Me._Text = value

                OnPropertyChanged(NameOf(Text))

            End Set
        End Property

        Public Property Visibility As Visibility
            Get
                Return Me._Visibility
            End Get
            Set(ByVal value As Visibility)

                Me._Visibility = value

                OnPropertyChanged(NameOf(Visibility))

            End Set

        End Property

#End Region

#Region "Methods"

#End Region

#Region "Commands"

#End Region

#Region "Events"

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Protected Overridable Sub OnPropertyChanged(ByVal propertyName As String)

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))

        End Sub

#End Region

    End Class

End Namespace
