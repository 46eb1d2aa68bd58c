''' <summary>
''' The connected PC-DMIS application and the number of objects it held locked when last looked
''' at, so the connection knows when released objects are to be collected.
''' </summary>
Public Class ClsPCDApplicationWrapper

    Public Sub New(_Application As PCDLRN.Application)
        Application = _Application
        wLockObjectCount = _Application.LockObjectCount
    End Sub

    Public ReadOnly Property Application As PCDLRN.Application
    Public Property wLockObjectCount As Integer

End Class
