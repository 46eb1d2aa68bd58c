''' <summary>
''' The connection to the running PC-DMIS (process pcdlrn) for ViewModel_PCDConnect: checks the
''' process, hands out its Application object, sets the view model's state and tooltips and
''' switches the two LEDs. The state is Shared: one PC-DMIS runs on a machine.
''' </summary>
Public Class PCDConnect

#Region "Constants"

    Const ConstClassName As String = "PCDConnect"

    ''' <summary>
    ''' PC-DMIS's process name, without ".exe", as Process.GetProcessesByName takes it.
    ''' </summary>
    Public Const ConstProcessName As String = "pcdlrn"

    Const ConstProgId As String = "PCDLRN.Application"

    Const TOKEN_QUERY As Integer = &H8
    Const TokenElevation As Integer = 20

#End Region

#Region "Process states"

    Public Enum PCDProcessState
        Running
        ProcessNotFound
        HandleNotAccessible
        PCDIs64Bit_ClientIs32Bit
        PCDIs32Bit_ClientIs64Bit
        DifferentRoles
        UnsupportedProcess
    End Enum

#End Region

#Region "Shared properties"

    ''' <summary>
    ''' Successful look-ups since the last disconnect or lost connection: 0 while not connected.
    ''' </summary>
    Public Shared Property ConnectedCounter As Integer

    ''' <summary>
    ''' The version of the connected PC-DMIS, empty while not connected.
    ''' </summary>
    Public Shared Property VersionString As String = String.Empty

    Public Shared Property IsChangeOnPPDetected As Boolean

    ''' <summary>
    ''' The state of the last look-up: an error is shown in a message box only when it is new.
    ''' </summary>
    Private Shared _LastState As PCDProcessState = PCDProcessState.Running

#End Region

#Region "Native"
    <System.Runtime.InteropServices.DllImport("kernel32.dll", SetLastError:=True)> Private Shared Function IsWow64Process(hProcess As IntPtr, ByRef Wow64Process As Boolean) As Boolean : End Function
    <System.Runtime.InteropServices.DllImport("advapi32.dll", SetLastError:=True)> Private Shared Function OpenProcessToken(ProcessHandle As IntPtr, DesiredAccess As Integer, ByRef TokenHandle As IntPtr) As Boolean : End Function
    <System.Runtime.InteropServices.DllImport("advapi32.dll", SetLastError:=True)> Private Shared Function GetTokenInformation(TokenHandle As IntPtr, TokenInformationClass As Integer, ByRef TokenInformation As Integer, TokenInformationLength As Integer, ByRef ReturnLength As Integer) As Boolean : End Function
    <System.Runtime.InteropServices.DllImport("kernel32.dll")> Private Shared Function CloseHandle(hObject As IntPtr) As Boolean : End Function
#End Region

#Region "Connect"

    ''' <summary>
    ''' Switched on by the user: the view model's own LEDs, and an error is shown again even if it
    ''' was the last one.
    ''' </summary>
    Public Shared Function Get_PCDMISInstanceIfPossibleAndMangeAllErrors(_ViewModel As ViewModel.ViewModel_PCDConnect) As PCDLRN.Application
        _LastState = PCDProcessState.Running
        Return Get_PCDMISInstanceIfPossibleAndMangeAllErrors(_ViewModel.BlinkLedPCD, _ViewModel.BlinkLedPP, _ViewModel, String.Empty)
    End Function

    ''' <summary>
    ''' The Application object of the running PC-DMIS, or Nothing. Sets the view model's state and
    ''' tooltips and switches the LEDs that are given (Nothing leaves that LED as it is).
    ''' </summary>
    Public Shared Function Get_PCDMISInstanceIfPossibleAndMangeAllErrors(ByRef _BlinkLedPCD As UserControl_BlinkLed,
                                                                          ByRef _BlinkLedPP As UserControl_BlinkLed,
                                                                          _ViewModel As ViewModel.ViewModel_PCDConnect,
                                                                          _Caller As String) As PCDLRN.Application
        Dim app As PCDLRN.Application = Nothing
        Dim State As PCDProcessState = CheckPCDProcess()

        If State = PCDProcessState.Running Then
            Try
                ' PC-DMIS runs one instance, and CreateObject hands out that running one. An object
                ' of another PC-DMIS library than this program's is not an Application here.
                app = TryCast(CreateObject(ConstProgId), PCDLRN.Application)
                If app Is Nothing Then State = PCDProcessState.UnsupportedProcess
            Catch ex As System.Runtime.InteropServices.COMException
                ' PC-DMIS is busy or still starting: the next look-up tries again.
                Trace.WriteLine($"{ConstClassName} - {_Caller} {ex.Message}")
            End Try
        End If

        Dim IsShowMessage As Boolean = State <> _LastState
        _LastState = State

        If app IsNot Nothing Then
            If ConnectedCounter = 0 Then VersionString = app.VersionString
            ConnectedCounter += 1
            ' The view model reads the part program's language strings through PCD.
            _ViewModel.PCD = app
            _ViewModel.IsPCDAccessible = True
            _ViewModel.TooltipPCDConnect = Localized_Messages.ToolTip_Connected

            Dim IsPPOpen As Boolean = app.ActivePartProgram IsNot Nothing
            _ViewModel.TooltipPPConnect = If(IsPPOpen, Localized_Messages.ToolTip_PPIsOpen, Localized_Messages.ToolTip_PPIsNotOpen)
            _ViewModel.PCDCanPPExecute = IsPPOpen
            If _ViewModel.IsPPAccessible <> IsPPOpen Then _ViewModel.IsPPAccessible = IsPPOpen

            SwitchLed(_BlinkLedPCD, True, _ViewModel.TooltipPCDConnect)
            SwitchLed(_BlinkLedPP, IsPPOpen, _ViewModel.TooltipPPConnect)
            Return app
        End If

        ConnectedCounter = 0
        VersionString = String.Empty
        _ViewModel.IsPCDAccessible = False
        _ViewModel.PCDCanPPExecute = False
        If _ViewModel.IsPPAccessible Then _ViewModel.IsPPAccessible = False
        _ViewModel.TooltipPPConnect = Localized_Messages.ToolTip_PPIsNotOpen

        Dim ToolTip As String = Localized_Messages.ToolTip_NotConnected
        Dim Message As String = Nothing
        Select Case State
            Case PCDProcessState.ProcessNotFound
                ' Shown once until the next disconnect: PC-DMIS may still be started.
                ToolTip = Localized_Messages.ToolTip_PCDProcessNotFound
                Message = ToolTip
                IsShowMessage = Not _ViewModel.HasBeenShown_ProcessNotFoundMessage
                _ViewModel.HasBeenShown_ProcessNotFoundMessage = True
            Case PCDProcessState.HandleNotAccessible
                ToolTip = Localized_Messages.Message_PCDIsRunningButHandleNotAccessible
                Message = ToolTip
            Case PCDProcessState.PCDIs64Bit_ClientIs32Bit
                ToolTip = Localized_Messages.ToolTip_PCDIs64Bit_ClientIs32Bit
                Message = Localized_Messages.PCDIs64Bit_ClientIs32Bit
            Case PCDProcessState.PCDIs32Bit_ClientIs64Bit
                ToolTip = Localized_Messages.ToolTip_PCDIs32Bit_ClientIs64Bit
                Message = Localized_Messages.PCDIs32Bit_ClientIs64Bit
            Case PCDProcessState.DifferentRoles
                ToolTip = Localized_Messages.PCDAndClientInDifferentRoles
                Message = ToolTip
            Case PCDProcessState.UnsupportedProcess
                ToolTip = Localized_Messages.ToolTip_IsUnsupportedProcessRunning
                Message = ToolTip
        End Select
        _ViewModel.TooltipPCDConnect = ToolTip
        TurnLedsOff(_BlinkLedPCD, _BlinkLedPP, _ViewModel, _Caller)

        If IsShowMessage AndAlso Message IsNot Nothing Then
            System.Windows.MessageBox.Show(Message, Localized_Messages.Caption, System.Windows.MessageBoxButton.OK,
                                           System.Windows.MessageBoxImage.Exclamation)
        End If
        Return Nothing
    End Function

    Public Shared Sub TurnLedsOff(ByRef _BlinkLedPCD As UserControl_BlinkLed, ByRef _BlinkLedPP As UserControl_BlinkLed,
                                  _ViewModel As ViewModel.ViewModel_PCDConnect, _Caller As String)
        Trace.WriteLine($"{ConstClassName} - TurnLedsOff {_Caller}")
        SwitchLed(_BlinkLedPCD, False, _ViewModel.TooltipPCDConnect)
        SwitchLed(_BlinkLedPP, False, _ViewModel.TooltipPPConnect)
    End Sub

    Private Shared Sub SwitchLed(_BlinkLed As UserControl_BlinkLed, IsOn As Boolean, ToolTip As String)
        If _BlinkLed Is Nothing Then Return
        _BlinkLed.IsOn = IsOn
        _BlinkLed.ToolTip = ToolTip
    End Sub

    Public Shared Sub ReleaseCOMObjectsAndCargageCollection(_PCD As PCDLRN.Application)
        If _PCD IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(_PCD) Then
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(_PCD)
        End If
        GC.Collect()
        GC.WaitForPendingFinalizers()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

#End Region

#Region "Process checks"

    ''' <summary>
    ''' Whether PC-DMIS runs, and whether this program can reach it: its handle, its bitness and
    ''' its user role against this process's.
    ''' </summary>
    Public Shared Function CheckPCDProcess() As PCDProcessState
        Dim PCDProcesses As Process() = Process.GetProcessesByName(ConstProcessName)
        If PCDProcesses.Length = 0 Then Return PCDProcessState.ProcessNotFound

        Dim IsPCD64Bit, IsPCDElevated As Boolean
        Try
            IsPCD64Bit = Is64BitProcess(PCDProcesses(0).Handle)
            IsPCDElevated = IsElevated(PCDProcesses(0).Handle)
        Catch ex As ComponentModel.Win32Exception
            Return PCDProcessState.HandleNotAccessible
        End Try
        Return CompareProcesses(IsPCD64Bit, Environment.Is64BitProcess, IsPCDElevated, IsElevated(Process.GetCurrentProcess.Handle))
    End Function

    ''' <summary>
    ''' PC-DMIS against this program: both of one bitness, both run with or both without
    ''' administrator rights.
    ''' </summary>
    Public Shared Function CompareProcesses(IsPCD64Bit As Boolean, IsClient64Bit As Boolean,
                                            IsPCDElevated As Boolean, IsClientElevated As Boolean) As PCDProcessState
        If IsPCD64Bit AndAlso Not IsClient64Bit Then Return PCDProcessState.PCDIs64Bit_ClientIs32Bit
        If IsClient64Bit AndAlso Not IsPCD64Bit Then Return PCDProcessState.PCDIs32Bit_ClientIs64Bit
        If IsPCDElevated <> IsClientElevated Then Return PCDProcessState.DifferentRoles
        Return PCDProcessState.Running
    End Function

    Private Shared Function Is64BitProcess(hProcess As IntPtr) As Boolean
        If Not Environment.Is64BitOperatingSystem Then Return False
        Dim IsWow64 As Boolean
        If Not IsWow64Process(hProcess, IsWow64) Then Throw New ComponentModel.Win32Exception()
        Return Not IsWow64
    End Function

    Private Shared Function IsElevated(hProcess As IntPtr) As Boolean
        Dim hToken As IntPtr
        If Not OpenProcessToken(hProcess, TOKEN_QUERY, hToken) Then Throw New ComponentModel.Win32Exception()
        Try
            Dim Elevation, Size As Integer
            If Not GetTokenInformation(hToken, TokenElevation, Elevation, 4, Size) Then Throw New ComponentModel.Win32Exception()
            Return Elevation <> 0
        Finally
            CloseHandle(hToken)
        End Try
    End Function

#End Region

End Class
