''' <summary>
''' The result of a PC-DMIS expression (SolveExpression), read as text or as a command.
''' </summary>
Public Class ClsVariableWrapper

    Private ReadOnly Variable As PCDLRN.Variable

    Public Sub New(_Variable As PCDLRN.Variable)
        Variable = _Variable
    End Sub

    Public ReadOnly Property StringValue As String
        Get
            Return Variable.StringValue
        End Get
    End Property

    Public ReadOnly Property CommandValue As PCDLRN.Command
        Get
            Return Variable.CommandValue
        End Get
    End Property

End Class
