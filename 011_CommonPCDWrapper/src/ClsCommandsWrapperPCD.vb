''' <summary>
''' The part program's own command list, which every wrapped command of ClsCommandsWrapper shares.
''' </summary>
Public Class ClsCommandsWrapperPCD

    Public Sub New(_Commands As PCDLRN.Commands)
        Commands = _Commands
    End Sub

    Public ReadOnly Property Commands As PCDLRN.Commands

End Class
