''' <summary>
''' A command that loads a probe file. It finds the command through its uid, switches the arm so
''' the probe can be read, and opens and closes PC-DMIS's probe dialog for it.
''' </summary>
Public Class ClsLoadCommandWrapper

    Public Sub New(_Uid As ClsUID)
        Uid = _Uid
    End Sub

    Public ReadOnly Property Uid As ClsUID

    Public ReadOnly Property Command As PCDLRN.Command
        Get
            Return Uid.FindCommandFromUid
        End Get
    End Property

    ''' <summary>
    ''' The probe file the command loads.
    ''' </summary>
    Public ReadOnly Property FileName As String
        Get
            Return Command.LoadProbeCommand.FileName
        End Get
    End Property

    ''' <summary>
    ''' The command loads the probe of the second arm of a machine with two arms.
    ''' </summary>
    Public ReadOnly Property IsArm2Probe As Boolean
        Get
            Return Command.SlaveArm
        End Get
    End Property

    ''' <summary>
    ''' Switches the part program to the command's arm, so its probe can be read and written;
    ''' False when that fails.
    ''' </summary>
    Public ReadOnly Property ToggleArmEnvironment As Boolean
        Get
            Dim _Cmd As ClsCommandWrapper = If(Uid.WrappedCmd, New ClsCommandWrapper(Command))
            Return _Cmd.ToggleArmEnvironmentToGrantReadWriteAccess(Command.Parent.Parent)
        End Get
    End Property

    Public Property wProbe As ClsProbeWrapper

    ''' <summary>
    ''' The part program's probes, taken when the dialog opens.
    ''' </summary>
    Public Property Probes As PCDLRN.Probes

    Public Property IsInProbeDialogOpenOperation As Boolean

    ''' <summary>
    ''' Sets the insertion point behind the command, so the dialog shows the probe it loads, and
    ''' opens the dialog.
    ''' </summary>
    Public Sub OpenProbeDialog()
        Dim _Command As PCDLRN.Command = Uid.FindCommandAndPositionCursorBehindIt()
        Probes = _Command.Parent.Parent.Probes
        Probes.Visible = True
        IsInProbeDialogOpenOperation = True
    End Sub

    Public Sub CloseProbeDialog()
        If Not IsInProbeDialogOpenOperation Then Return
        Probes.Visible = False
        IsInProbeDialogOpenOperation = False
    End Sub

End Class
