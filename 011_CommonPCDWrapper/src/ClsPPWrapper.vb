''' <summary>
''' One open part program for the list of part programs (ClsPPsWrapper), with its commands wrapped
''' when they are asked for.
''' </summary>
Public Class ClsPPWrapper

    Public Sub New(_PP As PCDLRN.PartProgram, _WParent As ClsPPsWrapper)
        PP = _PP
        WParent = _WParent
    End Sub

    ''' <summary>
    ''' With _IsCreateWrappedCommands the commands are read and wrapped here, and
    ''' _DoWorkEventArgs.Result tells whether that worked (ENUM_MESSPROGRAMME_EINLESEN).
    ''' </summary>
    Public Sub New(_IsCreateWrappedCommands As Boolean, _PP As PCDLRN.PartProgram,
                   _AsyncWorker As System.ComponentModel.BackgroundWorker, ByRef _DoWorkEventArgs As System.ComponentModel.DoWorkEventArgs)
        PP = _PP
        If _IsCreateWrappedCommands Then
            WrappedCommands = New ClsCommandsWrapper(_PP, _AsyncWorker, _DoWorkEventArgs)
        End If
    End Sub

    Public Sub New(_PP As PCDLRN.PartProgram)
        PP = _PP
    End Sub

    Public Property PP As PCDLRN.PartProgram
    Public Property WParent As ClsPPsWrapper
    Public Property WrappedCommands As ClsCommandsWrapper

    Public ReadOnly Property FullName As String
        Get
            Return PP.FullName
        End Get
    End Property

    ''' <summary>
    ''' Closes the probe dialog wherever a load-probe command of this part program opened it.
    ''' </summary>
    Public Sub CloseProbeDialog()
        If WrappedCommands Is Nothing Then Return
        For Each _Cmd In WrappedCommands.Where(Function(x) x.IsLoadProbe)
            _Cmd.WLoadProbe.CloseProbeDialog()
        Next
    End Sub

End Class
