''' <summary>
''' Typed wrappers that ClsCommandWrapperBase makes for a command of their kind, to show in the
''' property grid. Each keeps the command's uid, through which the command is found.
''' </summary>
Public Class ClsDimensionCommandWrapperNew
    Public Sub New(_Uid As ClsUID)
        Uid = _Uid
    End Sub

    Public ReadOnly Property Uid As ClsUID
End Class

Public Class ClsAlignmentCommandsWrapper
    Public Sub New(_Uid As ClsUID)
        Uid = _Uid
    End Sub

    Public ReadOnly Property Uid As ClsUID
End Class

Public Class ClsFlowControlCommandWrapper
    Public Sub New(_Uid As ClsUID)
        Uid = _Uid
    End Sub

    Public ReadOnly Property Uid As ClsUID
End Class

Public Class ClsPCDStrategiesWrapper
    Public Sub New(_Uid As ClsUID)
        Uid = _Uid
    End Sub

    Public ReadOnly Property Uid As ClsUID
End Class

Public Class ClsPCDMoveWrapper
    Public Sub New(_Uid As ClsUID)
        Uid = _Uid
    End Sub

    Public ReadOnly Property Uid As ClsUID
End Class

Public Class ClsMeasuredFeature
    Public Sub New(_Uid As ClsUID)
        Uid = _Uid
    End Sub

    Public ReadOnly Property Uid As ClsUID
End Class

Public Class ClsActiveTipWrapper
    Public Sub New(_Uid As ClsUID, _ActiveTip As PCDLRN.ActiveTip)
        Uid = _Uid
        ActiveTip = _ActiveTip
    End Sub

    Public ReadOnly Property Uid As ClsUID
    Public ReadOnly Property ActiveTip As PCDLRN.ActiveTip
End Class
