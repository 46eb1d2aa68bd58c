' Connects a WPF view to a running PCDLRN application over COM and keeps its state bindable. Two
' dispatcher timers are created stopped with a three-second interval. When running, each tick asks
' PCDConnect for the application instance and stores it in PCD. Setting IsPCDConnectFromSwitch to
' True enables both timers. Setting it to False disables them and calls DisconnectFromPCD, which
' resets the flags and tooltips, switches the LEDs off and force-releases the COM references. The
' application's event source in EventsPCD is reattached on each successful tick, and its closing
' notification flows through OnClosingApplicationEvent to ClsCloseApplication.
Imports System.Runtime.InteropServices
Imports System.Windows
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.Windows.Threading
Imports Common.BasisKlassen
Imports Common.Data_Error_Handler
Imports Common.Data_Error_Handler.Handler_Save_Database
Imports Common.Data_Error_Handler.StatusMessages
Imports Common.Enum_Lib
Imports Common.Enum_Lib.Enum_MessagePlatform
Imports Common.Helper
Imports Common.PCDConnect.LANGUAGE.Localization
Imports Common.PCDConnect.LANGUAGE.Resources
Imports Common.PCDInfo
Imports Common.PCDWrapper
Imports PCDLRN

Namespace ViewModel
    ''' <summary>
    ''' Nearly every setter below stores its value and then raises OnPropertyChanged with the
    ''' property name as a literal string, so renaming a property means changing that string as
    ''' well. PCDConnectView, MessprogrammeView, PCDInfo, LocalizedLangStrings, BlinkLedPCD and
    ''' BlinkLedPP raise no notification when replaced.
    ''' </summary>
    Public Class ViewModel_PCDConnect
        Inherits ViewModel_PCDConnectBase

#Region "PCDMIS Event Declarations"

        ''' <summary>
        ''' We need to specify a delagate in order 
        ''' to handle the PCDMIS Event
        ''' </summary>
        ''' <param name="PP"></param>
        ''' <remarks></remarks>
        Public Event ClosePartProgramEvent(ByVal PP As PartProgram)

        ''' <summary>
        ''' Raised only from EventsPCD_OnClosingApplication, which passes on the application's
        ''' closing notification with both arguments unchanged. InitializeViewModel subscribes
        ''' OnClosingApplication to it.
        ''' </summary>
        Public Event OnClosingApplicationEvent(ByVal UserExit As Boolean, ByVal LockObjectCount As Integer)

#End Region

#Region "PCDMIS Event Properties"

        ''' <summary>
        ''' Eventhandling for the PCDMIS Events
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public WithEvents EventsPCD As ApplicationObjectEvents


#End Region

#Region "Constant Classname"

        ''' <summary>
        ''' Prefix for the message-box captions and trace entries of this class, combined with the
        ''' member name, for example "ViewModel_PCDConnect - DisconnectFromPCD".
        ''' </summary>
        Const ConstClassName As String = "ViewModel_PCDConnect"

#End Region

#Region "IsPPAccessible Event"
        Public Delegate Sub IsPPAccessibleEventDelegate(ByVal _IsPPAccessible As Boolean)
        ''' <summary>
        ''' Shared, so one subscription receives the accessibility changes of every instance of this
        ''' view model. The IsPPAccessible setter raises it on each assignment, including one that
        ''' repeats the current value.
        ''' </summary>
        Public Shared Event IsPPAccessibleEvent As IsPPAccessibleEventDelegate
#End Region

#Region "Handle Routedevent."
        ''' <summary>
        ''' Handle Blink: Turn LED on/off
        ''' </summary>
        ''' <remarks></remarks>
        Public Blink As RoutedEvent
#End Region

#Region "Fields"
        Private _PCDConnectView As PCDConnect

        ''' <summary>
        ''' Created together with the instance. The setter swaps the whole collection without a
        ''' change notification; views follow additions and removals only through the collection's
        ''' own events.
        ''' </summary>
        Private _MessprogrammeView As New System.Collections.ObjectModel.ObservableCollection(Of
            ClsMessprogrammView)

        Private _ActiveMessprogrammPresenter As ClsMessprogrammView

        Private _PCDApplicationWrapper As ClsPCDApplicationWrapper

        Private _PCDInfo As ClsPCDInfo

        ''' <summary>
        ''' Load UserControl into ViewModel only once to avoid changing the VersionString property
        ''' </summary>
        ''' <remarks></remarks>
        Private _pcdblinkledloadedCommand As nRelayCommand.RelayCommand(Of RoutedEventArgs)
        ''' <summary>
        ''' Both commands are created only in InitializeViewModel and only when PCDIneditor is not
        ''' defined. Otherwise, and for the constructor that skips InitializeViewModel, the command
        ''' properties return Nothing.
        ''' </summary>
        Private _ppblinkledloadedCommand As nRelayCommand.RelayCommand(Of RoutedEventArgs)

        Private IsDisconnectedFromBW As Boolean = False

        ''' <summary>
        ''' Make it possible to set PCD Connect to True/False
        ''' from MainView without accessing the Method
        ''' </summary>
        ''' <remarks></remarks>
        <ComponentModel.Browsable(False)> Private _IsPCDConnectFromSwitch As Boolean

        <DebuggerBrowsable(DebuggerBrowsableState.Never)> Protected _ScaleTransform As New ScaleTransform

        ''' <summary>
        ''' When user clicks on StackPanel Enable update of Tooltip
        ''' </summary>
        ''' <remarks></remarks>
        Private _IsUpdateTooltipFromInside As Boolean = True
        <DebuggerBrowsable(DebuggerBrowsableState.Never)> Protected _IsCOPPresentInPP As Boolean = False

        <ComponentModel.Browsable(False)> Protected _TooltipPCDConnect As String
        <ComponentModel.Browsable(False)> Protected _TooltipPPConnect As String

        ''' <summary>
        ''' The live COM application reference. Both timer ticks overwrite it through the PCD
        ''' property, and DisconnectFromPCD releases it and sets it back to Nothing.
        ''' </summary>
        Private _PCD As PCDLRN.Application
        Private _ActivePartProgramm As PartProgram


        ''' <summary>
        ''' Question: Is IsPCDVisible trigger needed???
        ''' </summary>
        ''' <remarks></remarks>
        Private _IsPCDVisibleTrigger As Boolean

        ''' <summary>
        ''' Enable possibility to execute the CPMC Command block.
        ''' The Command block can only applied with a present active part program
        ''' </summary>
        ''' <remarks></remarks>
        Private _PCDCanPPExecute As Boolean

        ''' <summary>
        ''' Set IsPCDAccessible to True if PCD is not busy.
        ''' </summary>
        ''' <remarks></remarks>
        Private _IsPCDAccessible As Boolean

        ''' <summary>
        ''' This object reads the language strings from the xml file
        ''' </summary>
        ''' <remarks></remarks>
        Private _LocalizedLangStrings As ClsPCDLangStrings

#End Region

#Region "Constructor"
        ''' <summary>
        ''' needed for ViewModel1 == new ViewmModel???
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New()
            ' InitializeViewModel builds the timers without starting them, so this constructor
            ' leaves the view model idle until IsPCDConnectFromSwitch is set to True. A failure is
            ' only shown in a message box; the object is still constructed.
            Try
                InitializeViewModel()
            Catch ex As Exception
                MessageBox.Show(ex.Message, ConstClassName & " - Sub New()", MessageBoxButton.OK,
                                MessageBoxImage.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Idea for MainView: make it possible to only switch/untick the checkbox
        ''' to execute the method PCDConnect
        ''' </summary>
        ''' <param name="IsConnectDirectly"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal IsConnectDirectly As Boolean)
            Dim strErrorMessage As String = String.Format("{0} - {1}", ConstClassName, "Sub New()")
            Try
                InitializeViewModel()
                ' Goes through the property setter. True may fetch the application instance at
                ' once and enables both timers. False disables them and runs DisconnectFromPCD
                ' even though nothing has been connected yet.
                IsPCDConnectFromSwitch = IsConnectDirectly
                Trace.WriteLine(ConstClassName & Common.BasisKlassen.DateHelper.GetFormattedTime)
                Trace.WriteLine("IsPCDConnectFromSwitch = " & IsPCDConnectFromSwitch)
            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK,
                                MessageBoxImage.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Idea for MainView: make it possible to only switch/untick the checkbox
        ''' to execute the method PCDConnect
        ''' </summary>
        ''' <param name="IsConnectDirectly"></param>
        ''' <remarks></remarks>
        Public Sub New(ByVal IsConnectDirectly As Boolean, ByVal IsStartDispatcher As Boolean)
            Dim strErrorMessage As String = String.Format("{0} - {1}", ConstClassName, "Sub New()")
            Try
                InitializeViewModel()
                ' With IsStartDispatcher False the switch is not touched. The field keeps its
                ' default False, the timers stay disabled and DisconnectFromPCD is not called.
                If IsStartDispatcher = True Then
                    IsPCDConnectFromSwitch = IsConnectDirectly
                End If
                Trace.WriteLine(ConstClassName & Common.BasisKlassen.DateHelper.GetFormattedTime)
                Trace.WriteLine("IsPCDConnectFromSwitch = " & IsPCDConnectFromSwitch)
            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK,
                                MessageBoxImage.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Idea for MainView1: Provide the Arguments for the
        ''' _BlinkLedPCD and _BlinkLedPP
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub New(ByRef _BlinkLedPCD As UserControl_BlinkLed, ByRef _BlinkLedPP As UserControl_BlinkLed)
            ' This overload skips InitializeViewModel and only stores the two LED controls. No
            ' timers exist, no handlers are attached to the close events, the LED commands stay
            ' Nothing and the tooltip fields stay unset.
            Dim strErrorMessage As String = String.Format("{0} - {1}", ConstClassName, "Sub New(1)")
            Try
                BlinkLedPCD = _BlinkLedPCD
                BlinkLedPP = _BlinkLedPP
            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK,
                                MessageBoxImage.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Each call adds both handlers again and replaces both timers, so a second call makes each
        ''' close event reach its handler twice. Every constructor except the LED overload calls it.
        ''' </summary>
        Public Sub InitializeViewModel()
            Dim strErrorMessage As String = String.Format("{0} - {1}", ConstClassName, "InitializeViewModel")
            Try

                AddHandler ClosePartProgramEvent, AddressOf ReleasePartProgramm
                AddHandler OnClosingApplicationEvent, AddressOf OnClosingApplication

                ' The five-argument TimeSpan is days, hours, minutes, seconds and milliseconds, so
                ' both timers tick every 3 seconds once enabled.
                Start_DispatcherTimer_PCD(New TimeSpan(0, 0, 0, 3, 0))
                Start_DispatcherTimer_PP(New TimeSpan(0, 0, 0, 3, 0))

                ''' <summary>
                ''' Initialize Property has to be set
                ''' change version 1.8.0
                ''' </summary>
                ''' <remarks></remarks>

#If Not PCDIneditor Then
                ' The tooltip fields are written directly, skipping their setters, so no change
                ' notification is raised here. Bindings pick these values up when they first
                ' evaluate.
                _TooltipPCDConnect = Localized_Messages.ToolTip_NotConnected
                _TooltipPPConnect = Localized_Messages.ToolTip_PPIsNotOpen
                ' Overrides the field initializer, which is True.
                _IsUpdateTooltipFromInside = False

                _pcdblinkledloadedCommand = New nRelayCommand.RelayCommand(Of RoutedEventArgs)(
                    AddressOf OnPCDBlinkLedLoadedCommand)
                _ppblinkledloadedCommand = New nRelayCommand.RelayCommand(Of RoutedEventArgs)(
                    AddressOf OnPPBlinkLedLoadedCommand)
#End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK,
                                MessageBoxImage.Exclamation)
            End Try
        End Sub

#End Region

#Region "Properties"

        Public Property PCDConnectView As PCDConnect
            Get
                Return _PCDConnectView
            End Get
            Set(value As PCDConnect)
                _PCDConnectView = value
            End Set
        End Property

        Public Property MessprogrammeView As System.Collections.ObjectModel.ObservableCollection(Of ClsMessprogrammView)
            Get
                Return _MessprogrammeView
            End Get
            Set(value As System.Collections.ObjectModel.ObservableCollection(Of ClsMessprogrammView))
                _MessprogrammeView = value
            End Set
        End Property

        Public Property ActiveMessprogrammPresenter As ClsMessprogrammView
            Get
                Return _ActiveMessprogrammPresenter
            End Get
            Set(value As ClsMessprogrammView)
                _ActiveMessprogrammPresenter = value
                OnPropertyChanged("ActiveMessprogrammPresenter")
            End Set
        End Property

        ''' <summary>
        ''' Set by the PCD tick on the first successful connection and cleared by DisconnectFromPCD.
        ''' Its wLockObjectCount remembers the application's last lock count seen by the tick.
        ''' </summary>
        Public Property PCDApplicationWrapper As ClsPCDApplicationWrapper
            Get
                Return _PCDApplicationWrapper
            End Get
            Set(value As ClsPCDApplicationWrapper)
                _PCDApplicationWrapper = value
                OnPropertyChanged("PCDApplicationWrapper")
            End Set
        End Property

        Public Property PCDInfo As ClsPCDInfo
            Get
                Return _PCDInfo
            End Get
            Set(value As ClsPCDInfo)
                _PCDInfo = value
            End Set
        End Property

        Public ReadOnly Property PCDBlinkLedLoadedCommand() As nRelayCommand.RelayCommand(Of RoutedEventArgs)
            Get
                Return _pcdblinkledloadedCommand
            End Get
        End Property

        Private Sub OnPCDBlinkLedLoadedCommand(ByVal e As RoutedEventArgs)
            Try
                ' TryCast yields Nothing when the event source is not a UserControl_BlinkLed,
                ' which clears BlinkLedPCD. A Nothing argument throws and ends in the message box.
                Dim _UserControl_BlinkLed As UserControl_BlinkLed = TryCast(e.Source, UserControl_BlinkLed)
                BlinkLedPCD = _UserControl_BlinkLed
            Catch ex As Exception
                MessageBox.Show(ex.Message, ConstClassName & " - Sub OnPCDBlinkLedLoadedCommand()", MessageBoxButton.OK,
                                MessageBoxImage.Exclamation)
            End Try
        End Sub

        Public ReadOnly Property PPBlinkLedLoadedCommand() As nRelayCommand.RelayCommand(Of RoutedEventArgs)
            Get
                Return _ppblinkledloadedCommand
            End Get
        End Property

        Private Sub OnPPBlinkLedLoadedCommand(ByVal e As RoutedEventArgs)
            Try
                ' Same handling as the PCD LED: a source of another type leaves BlinkLedPP as
                ' Nothing.
                Dim _UserControl_BlinkLed As UserControl_BlinkLed = TryCast(e.Source, UserControl_BlinkLed)
                BlinkLedPP = _UserControl_BlinkLed
            Catch ex As Exception
                MessageBox.Show(ex.Message, ConstClassName & " - Sub OnPPBlinkLedLoadedCommand()", MessageBoxButton.OK,
                                MessageBoxImage.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' MainView use-case: Make it possible to only switch/untick the checkbox
        ''' to execute the method PCDConnect and to Disconnect
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IsPCDConnectFromSwitch As Boolean
            Get
                Return _IsPCDConnectFromSwitch
            End Get
            Set(ByVal value As Boolean)
                Dim strErrorMessage As String = String.Format("{0} - {1}", ConstClassName, "IsPCDConnectFromSwitch")
                _IsPCDConnectFromSwitch = value
                Trace.WriteLine(String.Format("{0} {1}: {2} {3}", strErrorMessage, "IsPCDConnectFromSwitch",
                                              _IsPCDConnectFromSwitch, Common.BasisKlassen.DateHelper.GetFormattedTime))
                ' Fetches the instance immediately only when switching on, with
                ' PCDConnect.ConnectedCounter at 0 and no reference held. DisconnectFromPCD resets
                ' the counter to 0 and clears PCD, so a reconnect after a disconnect meets this
                ' condition again.
                If (value = True) AndAlso (PCDConnect.ConnectedCounter = 0) AndAlso (PCD Is Nothing) Then
                    PCD = PCDConnect.Get_PCDMISInstanceIfPossibleAndMangeAllErrors(Me)
                End If
                ' The timers are Nothing when InitializeViewModel never ran, hence the checks.
                ' Setting IsEnabled True starts polling; setting it False stops further ticks.
                If Not DispatcherTimer_PCD Is Nothing Then
                    DispatcherTimer_PCD.IsEnabled = value
                    Trace.WriteLine(String.Format("{0} {1}: {2} {3}", strErrorMessage, "DispatcherTimer_PCD.IsEnabled",
                                                  DispatcherTimer_PCD.IsEnabled, Common.BasisKlassen.DateHelper.GetFormattedTime))
                End If
                If Not DispatcherTimer_PP Is Nothing Then
                    DispatcherTimer_PP.IsEnabled = value
                    Trace.WriteLine(String.Format("{0} {1}: {2} {3}", strErrorMessage, "DispatcherTimer_PP.IsEnabled",
                                                  DispatcherTimer_PP.IsEnabled, Common.BasisKlassen.DateHelper.GetFormattedTime))
                End If
                ' Switching off disables the timers before disconnecting, so later ticks do not
                ' reacquire the application after its references are released.
                If value = False Then DisconnectFromPCD()
                OnPropertyChanged("IsPCDConnectFromSwitch")
            End Set
        End Property

        Public Property ScaleTransform As ScaleTransform
            Get
                Return _ScaleTransform
            End Get
            Set(ByVal value As ScaleTransform)
                _ScaleTransform = value
                OnPropertyChanged("ScaleTransform")
            End Set
        End Property

        ''' <summary>
        ''' Use the property for delta tooltip in
        ''' PCDConnect.xaml
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IsUpdateTooltipFromInside() As Boolean
            Get
                Return _IsUpdateTooltipFromInside
            End Get
            Set(ByVal value As Boolean)
                _IsUpdateTooltipFromInside = value
                OnPropertyChanged("IsUpdateTooltipFromInside")
            End Set
        End Property

        ''' <summary>
        ''' COP as a sub program can only be into main program.
        ''' This flag is set to true when the Sub programm is read and text
        ''' [ProgramStartID("COP",...   is present into this sub program
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IsCOPPresentInPP() As Boolean
            Get
                Return _IsCOPPresentInPP
            End Get
            Set(ByVal value As Boolean)
                _IsCOPPresentInPP = value
                OnPropertyChanged("IsCOPPresentInPP")
            End Set
        End Property

        Public ReadOnly Property TooltipPCDConnectSwitch() As String
            Get
                Return Localized_Tooltip.PCDConnectSwitch
            End Get
        End Property

        Public Property TooltipPCDConnect() As String
            Get
                ' Appends a space and PCDConnect.VersionString to the stored text on every read.
                ' Only the setter raises the change notification, so a new VersionString shows in
                ' the view after this property is set again or the binding re-reads it.
                Return _TooltipPCDConnect & " " & PCDConnect.VersionString
            End Get
            Set(ByVal value As String)
                _TooltipPCDConnect = value
                OnPropertyChanged("TooltipPCDConnect")
            End Set
        End Property

        Public Property TooltipPPConnect() As String
            Get
                Return _TooltipPPConnect
            End Get
            Set(ByVal value As String)
                _TooltipPPConnect = value
                OnPropertyChanged("TooltipPPConnect")
            End Set
        End Property

        ''' <summary>
        ''' We need to be able to set Multiple PCD Applications to the Collectioncontaining the Executions
        ''' 
        ''' </summary>
        ''' <remarks></remarks>
        Public Property PCD As PCDLRN.Application
            Get
                Return _PCD
            End Get
            Set(value As PCDLRN.Application)
                _PCD = value
                OnPropertyChanged("PCD")
            End Set
        End Property


        Public Property ActivePartProgramm As PartProgram
            Get
                Return _ActivePartProgramm
            End Get
            Set(value As PartProgram)
                _ActivePartProgramm = value
                OnPropertyChanged("ActivePartProgramm")
            End Set
        End Property

        ''' <summary>
        ''' Read from the live application on each access and Nothing while no application is held.
        ''' It raises no change notification of its own.
        ''' </summary>
        Public ReadOnly Property PartPrograms As PartPrograms
            Get
                If Me.PCD IsNot Nothing Then
                    Return Me.PCD.PartPrograms
                Else
                    Return Nothing
                End If
            End Get
        End Property

        ''' <summary>
        ''' Question: Is IsPCDVisibleTrigger still needed?
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IsPCDVisibleTrigger As Boolean
            Get
                Return _IsPCDVisibleTrigger
            End Get
            Set(value As Boolean)
                _IsPCDVisibleTrigger = value
                OnPropertyChanged("IsPCDVisibleTrigger")
            End Set
        End Property


        Public Property PCDCanPPExecute As Boolean
            Get
                Return _PCDCanPPExecute
            End Get
            Set(value As Boolean)
                _PCDCanPPExecute = value
                OnPropertyChanged("PCDCanPPExecute")
            End Set
        End Property

        ''' <summary>
        ''' Set False by DisconnectFromPCD and by a PCD tick that finds no application; no code in
        ''' this class sets it True.
        ''' </summary>
        Public Property IsPCDAccessible As Boolean
            Get
                Return _IsPCDAccessible
            End Get
            Set(value As Boolean)
                _IsPCDAccessible = value
                OnPropertyChanged("IsPCDAccessible")
            End Set
        End Property

        Public Property LocalizedLangStrings As ClsPCDLangStrings
            Get
                Return _LocalizedLangStrings
            End Get
            Set(value As ClsPCDLangStrings)
                _LocalizedLangStrings = value
            End Set
        End Property

        Private IsFirstConnectToPP As Boolean
        Private _IsPPAccessible As Boolean

        Public Property IsPPAccessible As Boolean
            Get
                Return _IsPPAccessible
            End Get
            Set(value As Boolean)
                _IsPPAccessible = value
                ' The flag is latched before the null checks. The language strings are therefore
                ' built at most once per instance, on the first assignment of either value. They
                ' are built only if an application with an active part program is held at that
                ' moment.
                If IsFirstConnectToPP = False Then
                    IsFirstConnectToPP = True
                    If PCD IsNot Nothing Then
                        If PCD.ActivePartProgram IsNot Nothing Then
                            ' ClsPCDLangStrings is constructed from the current command of the
                            ' active part program.
                            Dim NewCurrentCommand As Command = PCD.ActivePartProgram.Commands.CurrentCommand
                            LocalizedLangStrings = New ClsPCDLangStrings(NewCurrentCommand)
                        End If
                    End If
                End If
                ' The shared event fires before the property notification on every assignment,
                ' including the False written by DisconnectFromPCD.
                RaiseEvent IsPPAccessibleEvent(value)
                OnPropertyChanged("IsPPAccessible")
            End Set
        End Property

        ''' <summary>
        ''' Make PCDMIS visible within InfoView and transparent (Red info should be visible)
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IsPCDVisible As Boolean
            Get
                ' Nothing is cached: each read queries the application's Visible property, and
                ' False is reported while no application is held. PCDVisiblityToggle reads and
                ' writes the same application property, but neither property notifies bindings of
                ' the other.
                If PCD IsNot Nothing Then
                    Return PCD.Visible
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                ' Without an application the value is dropped, but the notification is still
                ' raised, so a bound control re-reads and falls back to False.
                If PCD IsNot Nothing Then
                    PCD.Visible = value
                End If
                OnPropertyChanged("IsPCDVisible")
            End Set
        End Property

        Private _IsFirstConnect As Boolean

        Public Property IsFirstConnect As Boolean
            Get
                Return _IsFirstConnect
            End Get
            Set(value As Boolean)
                ' Only True cascades. It sets IsPCDAvailabilityHasChangedTheFirstTime, which
                ' copies the application's version string. False leaves that flag as it was.
                _IsFirstConnect = value
                ''' <summary>
                ''' Set IsPCDAvailabilityHasChangedTheFirsttime to true in order
                ''' to UnHide the MainView. It is only needed at the first time.
                ''' </summary>
                ''' <remarks></remarks>
                If value = True Then IsPCDAvailabilityHasChangedTheFirstTime = value
                OnPropertyChanged("IsFirstConnect")
            End Set
        End Property

        Private _IsPCDAvailabilityHasChangedTheFirstTime As Boolean


        ''' <summary>
        ''' Is set while set the HookTableUpdate
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property IsPCDAvailabilityHasChangedTheFirstTime() As Boolean
            Get
                Return _IsPCDAvailabilityHasChangedTheFirstTime
            End Get
            Set(value As Boolean)
                _IsPCDAvailabilityHasChangedTheFirstTime = value
                ' True with an application held copies its VersionString into
                ' PCDConnect.VersionString, which the TooltipPCDConnect getter appends.
                ' DisconnectFromPCD clears it again.
                If value = True AndAlso PCD IsNot Nothing Then
                    PCDConnect.VersionString = PCD.VersionString
                End If
                OnPropertyChanged("IsPCDAvailabilityHasChangedTheFirstTime")
            End Set
        End Property

        ''' <summary>
        ''' Set from Inside the directory of ToolKitFolder
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private _DI_ToolKitFolder As IO.DirectoryInfo

        Public Property DI_ToolKitFolder() As IO.DirectoryInfo
            Get
                Return _DI_ToolKitFolder
            End Get
            Set(value As IO.DirectoryInfo)
                _DI_ToolKitFolder = value
                OnPropertyChanged("DI_ToolKitFolder")
            End Set
        End Property

        Private _FI_StandardPartFile As IO.FileInfo
        Public Property FI_StandardPartFile() As IO.FileInfo
            Get
                Return _FI_StandardPartFile
            End Get
            Set(value As IO.FileInfo)
                _FI_StandardPartFile = value
                OnPropertyChanged("FI_StandardPartFile")
            End Set
        End Property

        Private _IsTurnOnPCDVisibilityRequested As Boolean

        Public Property IsTurnOnPCDVisibilityRequested() As Boolean
            Get
                Return _IsTurnOnPCDVisibilityRequested
            End Get
            Set(value As Boolean)
                _IsTurnOnPCDVisibilityRequested = value
                OnPropertyChanged("IsTurnOnPCDVisibilityRequested")
            End Set
        End Property

        ''' <summary>
        ''' PCDConnectSettingsView: Machines Combobox
        ''' </summary>
        ''' <remarks></remarks>
        Private _PCDDefaultMachine As String

        Public Property PCDDefaultMachine() As String
            Get
                Return _PCDDefaultMachine
            End Get
            Set(value As String)
                _PCDDefaultMachine = value
                OnPropertyChanged("PCDDefaultMachine")
            End Set
        End Property

        Public Property PCDVisiblityToggle() As Boolean
            Get
                Dim bln As Boolean = False
                If Not PCD Is Nothing Then bln = PCD.Visible()
                Return bln
            End Get
            Set(ByVal value As Boolean)
                If Not PCD Is Nothing Then PCD.Visible() = value
                OnPropertyChanged("PCDVisiblityToggle")
            End Set
        End Property

        Public Property IsChangeOnPPDetected As Boolean
            Get
                ' The flag lives in PCDConnect.IsChangeOnPPDetected rather than in a field here,
                ' so this property only forwards it. PP_Events sets it to True when a part program
                ' is reported open.
                Return PCDConnect.IsChangeOnPPDetected
            End Get
            Set(value As Boolean)
                PCDConnect.IsChangeOnPPDetected = value
                OnPropertyChanged("IsChangeOnPPDetected")
            End Set
        End Property

        <DebuggerBrowsable(DebuggerBrowsableState.Never)> Protected _IsWKSAlignmentPresent As Boolean

        Public Property IsWKSAlignmentPresent() As Boolean
            Get
                Return _IsWKSAlignmentPresent
            End Get
            Set(value As Boolean)
                _IsWKSAlignmentPresent = value
                OnPropertyChanged("IsWKSAlignmentPresent")
            End Set
        End Property

#Region "Timer"

        Protected _DispatcherTimer_PCD As DispatcherTimer

        Public Property DispatcherTimer_PCD() As DispatcherTimer
            Get
                Return _DispatcherTimer_PCD
            End Get
            Set(value As DispatcherTimer)
                _DispatcherTimer_PCD = value
                OnPropertyChanged("DispatcherTimer_PCD")
            End Set
        End Property


        Protected _DispatcherTimer_PP As DispatcherTimer

        Public Property DispatcherTimer_PP() As DispatcherTimer
            Get
                Return _DispatcherTimer_PP
            End Get
            Set(value As DispatcherTimer)
                _DispatcherTimer_PP = value
                OnPropertyChanged("DispatcherTimer_PP")
            End Set
        End Property

        ''' <summary>
        ''' Required when PCDConnectUserControl_BlinkLed
        ''' Problem: Blinking of 2nd Master is activate when switching to LED 
        ''' 
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>

#Region "UserControl_BlinkLed"

        Private _BlinkLedPCD As UserControl_BlinkLed
        Private _BlinkLedPP As UserControl_BlinkLed

        ''' <summary>
        ''' Make it possible to hold the value into Path
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property BlinkLedPCD() As UserControl_BlinkLed
            Get
                Return _BlinkLedPCD
            End Get
            Set(value As UserControl_BlinkLed)
                _BlinkLedPCD = value
            End Set
        End Property


        Public Property BlinkLedPP() As UserControl_BlinkLed
            Get
                Return _BlinkLedPP
            End Get
            Set(value As UserControl_BlinkLed)
                _BlinkLedPP = value
            End Set
        End Property
#End Region
#End Region

        ''' <summary>
        ''' Starts True. The first PCD tick that finds the application makes it visible and clears
        ''' this flag, so later ticks leave the visibility to the user.
        ''' </summary>
        Protected _IsFirstPCDConnectAfterStart As Boolean = True

        Public Property IsFirstPCDConnectAfterStart() As Boolean
            Get
                Return _IsFirstPCDConnectAfterStart
            End Get
            Set(ByVal value As Boolean)
                _IsFirstPCDConnectAfterStart = value
                OnPropertyChanged("IsFirstPCDConnectAfterStart")
            End Set
        End Property


#End Region

        Public Event MeasurementroutineOpens()

#Region "Methods and Functions"

        ''' <summary>
        ''' This method makes it possible to collect clean all uncollected objects
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub CollectAndWaitForPendingFinalizers()
            ' The first Collect finds unreachable runtime callable wrappers and queues their
            ' finalizers, WaitForPendingFinalizers runs them, and the second round reclaims what
            ' those finalizers let go. The PCD tick calls this when the application's
            ' LockObjectCount changes, and DisconnectFromPCD calls it before releasing references.
            Dim strErrorMessage As String = String.Format("{0} - {1}", ConstClassName,
                                                          "CollectAndWaitForPendingFinalizers")
            Try
                'To avoid System.InvalidCastException and to release the comobject
                'It has to be done twice for PCD Application
                GC.Collect()
                GC.WaitForPendingFinalizers()
                GC.Collect()
                GC.WaitForPendingFinalizers()

            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK,
                                MessageBoxImage.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Disconnect from PCD into PP and set references to NOTHING
        ''' After the execute of the method the application should not be
        ''' accessible anymore, for example Exit_PCValidation before was commented 
        ''' out. But after release the application was in running state.
        ''' Status message has to be reset because otherwise the info message will 
        ''' displayed before saving is done.
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub DisconnectFromPCD()
            ' Order matters. The accessibility flags drop first, so listeners of
            ' IsPPAccessibleEvent see False. The wrapper and counter reset next, the LEDs go off,
            ' and only then are the COM objects released and the event source cleared. An
            ' exception at any step shows a message box and skips the remaining steps.
            Dim strErrorMessage As String = String.Format("{0} - {1}", ConstClassName, "DisconnectFromPCD")
            Try
                Me.IsPCDAccessible = False
                IsPPAccessible = False
                IsCOPPresentInPP = False
                PCDApplicationWrapper = Nothing
                ' Resetting to 0 reopens the condition in the IsPCDConnectFromSwitch setter that
                ' fetches the instance on the next switch-on.
                PCDConnect.ConnectedCounter = 0
                PCDConnect.VersionString = String.Empty
                HasBeenShown_ProcessNotFoundMessage = False

#If Not PCDIneditor Then
                _TooltipPCDConnect = Localized_Messages.ToolTip_NotConnected
                _TooltipPPConnect = Localized_Messages.ToolTip_PPIsNotOpen
                CollectAndWaitForPendingFinalizers()
                ' TurnLedsOff catches its own exceptions and reports them through its return
                ' value, so an LED failure does not stop the release steps below.
                TurnLedsOff(BlinkLedPCD, BlinkLedPP)
#End If

                If Me.PCD Is Nothing = False Then

                    ''' <summary>
                    ''' Error raised calling PartProgramFirstBackup.
                    ''' </summary>
                    ''' <remarks></remarks>
                    If Not PCD.PartPrograms Is Nothing Then
                        ' FinalReleaseComObject sets the wrapper's reference count to zero and
                        ' returns the new count, which the trace line records. PartPrograms is
                        ' released before the active part program and the application itself.
                        Trace.WriteLine(Marshal.FinalReleaseComObject(PCD.PartPrograms))
                        Marshal.FinalReleaseComObject(PCD.PartPrograms)
                    End If

                    ''' <summary>
                    ''' Calling parts of the object while disposing generates error
                    ''' System.InvalidCastException.
                    ''' </summary>
                    ''' <remarks></remarks>
                    If Not Me.PCD.ActivePartProgram Is Nothing Then
                        ' For a ClsPPWrapper, the COM object held in its PP member is the one
                        ' released. FinalReleaseComObject accepts only COM wrapper objects and
                        ' throws ArgumentException for anything else.
                        If TypeOf Me.PCD.ActivePartProgram Is ClsPPWrapper Then
                            Dim PPWrapper As ClsPPWrapper = TryCast(Me.PCD.ActivePartProgram, ClsPPWrapper)
                            Trace.WriteLine(Marshal.FinalReleaseComObject(PPWrapper.PP))
                            Marshal.FinalReleaseComObject(PPWrapper.PP)
                        Else
                            Trace.WriteLine(Marshal.FinalReleaseComObject(Me.PCD.ActivePartProgram))
                            Marshal.FinalReleaseComObject(Me.PCD.ActivePartProgram)
                        End If
                    End If

                    ' Same rule for the application: a ClsPCDApplicationWrapper has its
                    ' Application member released, and any other object is released directly.
                    If TypeOf PCD Is ClsPCDApplicationWrapper Then
                        Dim _PCDApplicationWrapper As ClsPCDApplicationWrapper = TryCast(Me.PCD, ClsPCDApplicationWrapper)
                        Trace.WriteLine(Marshal.FinalReleaseComObject(_PCDApplicationWrapper.Application))
                        Marshal.FinalReleaseComObject(_PCDApplicationWrapper.Application)
                    Else
                        Trace.WriteLine(Marshal.FinalReleaseComObject(Me.PCD))
                        Marshal.FinalReleaseComObject(Me.PCD)
                    End If

                    ' Cleared through the property so bindings on PCD are notified.
                    Me.PCD = Nothing
                End If
                ' Assigning Nothing to a WithEvents field detaches the Handles methods of this
                ' class from the application's event source.
                If Me.EventsPCD IsNot Nothing = True Then
                    ''' <summary>
                    ''' Without this set to nothing an error generates while the viewmodel is releasing
                    ''' MainWindow_PCDConnect
                    ''' Error: System.InvalidCastException : Unable to cast object of type 'System.__ComObject' to type 'PCDLRN.ApplicationObjectEvents'.
                    ''' From: (999265340 - #Unknown Token)
                    ''' This is the same problem as above.
                    ''' </summary>
                    ''' <remarks></remarks>
                    EventsPCD = Nothing
                End If

                ' Repeated collect-and-wait rounds, two of them naming generation 2, let the
                ' finalizers of the just-released wrappers run before the method returns.
                GC.Collect()
                GC.WaitForPendingFinalizers()
                GC.Collect()
                GC.WaitForPendingFinalizers()
                GC.Collect(2)
                GC.WaitForPendingFinalizers()
                GC.Collect(2)
                GC.WaitForPendingFinalizers()
                'Make it possible to view Nothing has gone wrong while GC.collect is not finished.
                Trace.WriteLine("GC.Collect()")
                Trace.WriteLine("GC.WaitForPendingFinalizers()")
                Trace.WriteLine("GC.Collect()")
                Trace.WriteLine("GC.WaitForPendingFinalizers()")
                Trace.WriteLine("GC.Collect(2)")
                Trace.WriteLine("GC.WaitForPendingFinalizers()")
                Trace.WriteLine("GC.Collect(2)")
                Trace.WriteLine("GC.WaitForPendingFinalizers()")

                Trace.WriteLine("IsPCDConnectFromSwitch (Done): " & Common.BasisKlassen.DateHelper.GetFormattedTime)
                PCDConnect.ReleaseCOMObjectsAndCargageCollection(Me.PCD)
            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK,
                                MessageBoxImage.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Delegates to PCDConnect with this view model and String.Empty as the last argument. An
        ''' exception is shown in a message box and Nothing is returned, which the PCD tick treats
        ''' as no application. The ticks pass Nothing for the LED they do not own: the PCD tick
        ''' passes only BlinkLedPCD, and the PP tick only BlinkLedPP.
        ''' </summary>
        Public Function Get_PCDMISInstanceIfPossibleAndMangeAllErrors(ByRef _BlinkLedPCD As UserControl_BlinkLed,
                                                                      ByRef _BlinkLedPP As UserControl_BlinkLed) _
            As PCDLRN.Application
            Dim app As PCDLRN.Application = Nothing
            Try
                app = PCDConnect.Get_PCDMISInstanceIfPossibleAndMangeAllErrors(_BlinkLedPCD, _BlinkLedPP, Me, String.Empty)

            Catch ex As Exception
                Dim strErrorMessage As String = String.Format("{0} - {1}", ConstClassName,
                                                              "Get_PCDMISInstanceIfPossibleAndMangeAllErrors")
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK,
                                MessageBoxImage.Exclamation)
            End Try
            Return app
        End Function

        ''' <summary>
        ''' Returns True only when PCDConnect.TurnLedsOff completes without throwing. A failure is
        ''' shown in a message box and reported as False.
        ''' </summary>
        Public Function TurnLedsOff(ByRef _BlinkLedPCD As UserControl_BlinkLed,
                                    ByRef _BlinkLedPP As UserControl_BlinkLed) As Boolean
            Dim IsTurnedOff As Boolean = False
            Try
                PCDConnect.TurnLedsOff(_BlinkLedPCD, _BlinkLedPP, Me, String.Empty)
                IsTurnedOff = True
            Catch ex As Exception
                Dim strErrorMessage As String = String.Format("{0} - {1}", ConstClassName, "TurnLedsOff")
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK,
                                MessageBoxImage.Exclamation)
            End Try
            Return IsTurnedOff
        End Function

        ''' <summary>
        ''' Creates a new timer that is not started; it ticks only after IsPCDConnectFromSwitch
        ''' enables it. A previous timer is replaced without being stopped or detached.
        ''' </summary>
        Public Sub Start_DispatcherTimer_PCD(ByVal _TimeSpan As TimeSpan)
            ''' <summary>
            ''' This value should not be set to high because this or higher
            ''' value is the elapsed time when memory warning is thrown.
            ''' Status Message is overwritten by this timer.
            ''' When NO ERROR or other info message follows
            ''' --> Permanent check if PCDMIS is present
            ''' </summary>
            ''' <remarks></remarks>
            DispatcherTimer_PCD = New DispatcherTimer() With {.Interval = _TimeSpan}
            AddHandler DispatcherTimer_PCD.Tick, AddressOf DispatcherTimer_PCD_Tick
        End Sub

        ''' <summary>
        ''' This Timer is activated when user unlocks PCDConnectUserControl_DefaultMachine
        ''' and activates the check box
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Private Sub DispatcherTimer_PCD_Tick(sender As Object, e As EventArgs)
            ' Any exception in a tick is discarded, so the timer keeps running and the next
            ' attempt follows one interval later.
            Try
                ' Each tick re-queries the application and assigns PCD through its setter.
                ' PropertyChanged for PCD therefore fires every interval, even when the instance
                ' is unchanged.
                PCD = Get_PCDMISInstanceIfPossibleAndMangeAllErrors(BlinkLedPCD, Nothing)
                If Me.PCD IsNot Nothing Then
                    ' The wrapper is built once per connection. DisconnectFromPCD sets it to
                    ' Nothing, so the next connection builds a new one around the new instance.
                    If Me.PCDApplicationWrapper Is Nothing = True Then
                        Me.PCDApplicationWrapper = New ClsPCDApplicationWrapper(Me.PCD)
                    End If

                    ' A change in the application's LockObjectCount triggers a collection and then
                    ' records the new count. For example, stored 2 and reported 3 means collect
                    ' and store 3; a following tick that still reports 3 does nothing.
                    If Me.PCDApplicationWrapper.wLockObjectCount <> Me.PCD.LockObjectCount Then
                        '''Collect the GarbageCollection
                        Me.CollectAndWaitForPendingFinalizers()
                        Me.PCDApplicationWrapper.wLockObjectCount = Me.PCD.LockObjectCount
                    End If

                    If Me.IsFirstPCDConnectAfterStart = True Then
                        Me.IsPCDVisible = True
                        Me.IsFirstPCDConnectAfterStart = False
                    End If
                    ' Reassigning the WithEvents field on every tick detaches the Handles methods
                    ' from the previous event source and attaches them to the new one, so they
                    ' stay attached only once.
                    EventsPCD = Me.PCD.ApplicationEvents()
                Else
                    ''' <summary>
                    ''' IsPCDAccessible set to true again changed earlier. Readd: set IsPCDAccessible to false
                    ''' </summary>
                    ''' <remarks></remarks>
                    IsPCDAccessible = False
                    ' With no application found, IsPCDAccessible drops to False and clearing
                    ' EventsPCD detaches the event handlers.
                    EventsPCD = Nothing
                End If
                ' Asks WPF to re-evaluate CanExecute of all commands, because the connection state
                ' changed without the user input that would otherwise trigger it.
                CommandManager.InvalidateRequerySuggested()
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Same as Start_DispatcherTimer_PCD for the part-program timer: created stopped and
        ''' enabled only by the switch.
        ''' </summary>
        Public Sub Start_DispatcherTimer_PP(ByVal _TimeSpan As TimeSpan)
            DispatcherTimer_PP = New DispatcherTimer() With {.Interval = _TimeSpan}
            AddHandler DispatcherTimer_PP.Tick, AddressOf DispatcherTimer_PP_Tick
        End Sub

        Public Sub DispatcherTimer_PP_Tick(sender As Object, e As EventArgs)
            Try
                ' Also assigns PCD, so both timers write the same property. This tick passes only
                ' BlinkLedPP and does not touch the wrapper, the event source or the accessibility
                ' flags.
                PCD = Get_PCDMISInstanceIfPossibleAndMangeAllErrors(Nothing, BlinkLedPP)
                CommandManager.InvalidateRequerySuggested()
            Catch ex As Exception

            End Try
        End Sub

#End Region

#Region "Methods and Functions for Event PartProgramm"

        ''' <summary>
        ''' This private method makes it possible to release the partprogrammobject from RAM
        ''' 
        ''' </summary>
        ''' <param name="PP"></param>
        ''' <remarks></remarks>
        Private Sub ReleasePartProgramm(ByVal PP As PartProgram)
            Dim strErrorMessage As String = String.Format("{0} - {1}", ConstClassName, "ReleasePartProgramm")
            Try

                ' The part program passed in is the object that gets released.
                If PP IsNot Nothing = True Then
                    ' A ClsPPWrapper has the COM object in its PP member released, and any other
                    ' part program is released directly; Nothing is ignored. Afterwards the
                    ' released wrapper can no longer be used to reach the COM object.
                    If TypeOf PP Is ClsPPWrapper Then
                        Dim PPWrapper As ClsPPWrapper = TryCast(PP, ClsPPWrapper)
                        Trace.WriteLine(Marshal.FinalReleaseComObject(PPWrapper.PP))
                        Marshal.FinalReleaseComObject(PPWrapper.PP)
                    Else
                        Trace.WriteLine(Marshal.FinalReleaseComObject(PP))
                        Marshal.FinalReleaseComObject(PP)
                    End If
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End Try
        End Sub


        Private Sub OnClosingApplication(ByVal UserExit As Boolean, ByVal LockObjectCount As Integer)
            Dim strErrorMessage As String = String.Format("{0} - {1}", ConstClassName, "OnClosingApplication")
            Try
                ' Both event arguments are ignored. Closing is handed to a new ClsCloseApplication
                ' built around this view model, which is asked to disconnect from the background
                ' worker.
                Dim ClsCloseApplication As New ClsCloseApplication(Me)
                ClsCloseApplication.DisconnectFromBackgroundWorker()
            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End Try

        End Sub

        Public Event OpenPartProgramEvent()
        ''' <summary>
        ''' Traces the program name, then raises MeasurementroutineOpens before OpenPartProgramEvent
        ''' and finally sets the change flag. A Nothing part program throws at FullName, so neither
        ''' event fires and the flag is unchanged. No Handles clause attaches it, so it runs only
        ''' when called.
        ''' </summary>
        Public Sub PP_Events(ByVal PP As PCDLRN.PartProgram)
            Dim strErrorMessage As String = String.Format("{0} - {1}.OnOpenPartProgram", ConstClassName, "PP_Events")
            Try
                Trace.WriteLine(strErrorMessage)
                Trace.WriteLine(PP.FullName)
                RaiseEvent MeasurementroutineOpens()
                RaiseEvent OpenPartProgramEvent()
                IsChangeOnPPDetected = True

            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' DO NOT USE IT, because it has name cross with System User Shutdown
        ''' </summary>
        ''' <param name="PP"></param>
        ''' <remarks></remarks>
        Public Sub OnClosePartProgram(ByVal PP As PCDLRN.PartProgram)
            Dim strErrorMessage As String = String.Format("{0} - {1}", ConstClassName, "OnClosePartProgram")
            Try
                Trace.WriteLine(strErrorMessage)
                ' If PP is Nothing, reading FullName throws before the event is raised, so no
                ' release happens.
                Trace.WriteLine(PP.FullName)
                ' InitializeViewModel wires this event to ReleasePartProgramm, so raising it
                ' releases PP.
                RaiseEvent ClosePartProgramEvent(PP)
            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End Try
        End Sub

        Private Sub EventsPCD_OnClosingApplication(ByVal UserExit As Boolean,
                                                   ByVal LockObjectCount As Integer) _
            Handles EventsPCD.OnClosingApplication
            ' Fires only while EventsPCD holds the application's event source, that is after a PCD
            ' tick found the application. It forwards both arguments unchanged and has no
            ' exception handling of its own.
            Dim strErrorMessage As String = String.Format("{0} - {1}.OnClosePartProgram", ConstClassName,
                                                          "EventsPCD_OnClosingApplication")
            RaiseEvent OnClosingApplicationEvent(UserExit, LockObjectCount)
        End Sub

        Public Sub OnUpdateStatusMessage(ByVal _msg As String)
            Dim strErrorMessage As String = String.Format("{0} - {1}.{2}", ConstClassName, "ApplicationObjectEvents",
                                                          "OnUpdateStatusMessage")

        End Sub

        Public Sub OnDialogOpen(ByVal _DmisDialog As DmisDialog)
            ' Only writes the caption to the trace; no Handles clause attaches it in this class.
            Dim strErrorMessage As String = String.Format("{0} - {1}.{2}", ConstClassName, "ApplicationObjectEvents",
                                                          "OnDialogOpen")
            Try
                Trace.WriteLine(strErrorMessage)
            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End Try
        End Sub

        Public Sub OnOpenRemotePanelDialog(ByVal PartProg As PartProgram, ByVal DialogId As Integer,
                                           ByVal hWnd As Integer, ByVal Message As String, ByVal BtnId1 As Integer,
                                           ByVal BtnId2 As Integer, ByVal BtnId3 As Integer, ByVal BtnId4 As Integer,
                                           ByVal DefaultBtn As Integer)
            ' Like OnDialogOpen, it only traces the caption and ignores all dialog arguments.
            Dim strErrorMessage As String = String.Format("{0} - {1}.{2}", ConstClassName, "ApplicationObjectEvents",
                                                          "OnOpenRemotePanelDialog")
            Try
                Trace.WriteLine(strErrorMessage)
            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' CPMC = Change point measuring circle
        ''' </summary>
        ''' <param name="QuickFeatureSelection"></param>
        ''' <remarks></remarks>
        Private Sub EventsPCD_OnQuickFeatureSelection(ByVal QuickFeatureSelection As QuickFeatureSelection) _
            Handles EventsPCD.OnQuickFeatureSelection
            ' Breaks into an attached debugger on every quick feature selection; without a
            ' debugger the event has no effect.
            If Debugger.IsAttached Then Debugger.Break()
        End Sub


        Private Sub EventsPCD_OnObjectAboutToExecute(ByVal PartProg As PartProgram, ByVal Cmmd As Command) _
            Handles EventsPCD.OnObjectAboutToExecute
            ' Runs before each object the application executes while EventsPCD is attached, and
            ' only writes the caption to the trace.
            Dim strErrorMessage As String = String.Format("{0} - {1}.{2}", ConstClassName, "ApplicationObjectEvents",
                                                          "OnObjectAboutToExecute")
            Try
                Trace.WriteLine(strErrorMessage)

            Catch ex As Exception
                MessageBox.Show(ex.Message, strErrorMessage, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End Try
        End Sub

#End Region

    End Class

End Namespace
