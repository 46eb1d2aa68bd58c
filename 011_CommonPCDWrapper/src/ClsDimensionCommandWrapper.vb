''' <summary>
''' A dimension command as read at one moment: the feature it is taken on.
''' </summary>
Public Class ClsDimensionCommandWrapper

    ''' <summary>
    ''' Feat1 is read here, since the caller's command object may move on afterwards.
    ''' </summary>
    Public Sub New(_Command As PCDLRN.Command, _Commands As PCDLRN.Commands)
        Feat1 = _Command.DimensionCommand.Feat1
    End Sub

    ''' <summary>
    ''' The ID of the first feature the dimension is taken on.
    ''' </summary>
    Public ReadOnly Property Feat1 As String

End Class
