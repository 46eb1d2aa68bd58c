''' <summary>
''' Names one command of a part program by its unique ID, the pair Hi and Lo that PC-DMIS keeps
''' while commands are added, moved or read by other objects, and finds it again in its command
''' list. ID and Type are those of the command when the uid is made; WrappedCmd is the wrapper
''' built on it. Errors go to the caller's Catch.
''' </summary>
Public Class ClsUID

    Public Sub New(_Command As PCDLRN.Command, _Commands As PCDLRN.Commands)
        Commands = _Commands
        _Command.GetUniqueID(_Hi, _Lo)
        ID = _Command.ID
        Type = _Command.Type
    End Sub

    ''' <summary>
    ''' The command list is the command's own.
    ''' </summary>
    Public Sub New(_Command As PCDLRN.Command)
        Me.New(_Command, _Command.Parent)
    End Sub

    Public ReadOnly Property Commands As PCDLRN.Commands
    Public ReadOnly Property Hi As Integer
    Public ReadOnly Property Lo As Integer
    Public Property ID As String
    Public ReadOnly Property Type As PCDLRN.OBTYPE
    Public Property WrappedCmd As ClsCommandWrapper

    ''' <summary>
    ''' The group that CreateAndWriteGroupToPCD wrote last.
    ''' </summary>
    Public Property Group As ClsGroup

    ''' <summary>
    ''' A new command object on the command; Nothing when the command is gone.
    ''' </summary>
    Public Function FindCommandFromUid() As PCDLRN.Command
        Return Commands.FindByUniqueID(Hi, Lo)
    End Function

    ''' <summary>
    ''' Finds the command and sets the insertion point behind it, so what is added next follows it.
    ''' </summary>
    Public Function FindCommandAndPositionCursorBehindIt() As PCDLRN.Command
        Dim _Command As PCDLRN.Command = FindCommandFromUid()
        If _Command IsNot Nothing Then Commands.InsertionPointAfter(_Command)
        Return _Command
    End Function

    ''' <summary>
    ''' Writes a group behind _Command: the group command with the name as its ID and the end of the
    ''' group right after it. The insertion point is left inside the group, behind its start, and
    ''' the start is returned, so what is written next goes into the group until
    ''' Group.CloseGroupAndPositionCursonBehindEndGroupCommand.
    ''' </summary>
    Public Function CreateAndWriteGroupToPCD(_Command As PCDLRN.Command, _Name As String) As PCDLRN.Command
        Commands.InsertionPointAfter(_Command)
        Dim _Start As PCDLRN.Command = Commands.Add(PCDLRN.OBTYPE.POLEADG, True)
        _Start.ID = _Name
        Dim _End As PCDLRN.Command = Commands.Add(PCDLRN.OBTYPE.POLEADGEND, True)
        Group = New ClsGroup(New ClsUID(_Start, Commands), New ClsUID(_End, Commands))
        Commands.InsertionPointAfter(_Start)
        Return _Start
    End Function

    Public Overrides Function ToString() As String
        If String.IsNullOrEmpty(ID) Then Return Type.ToString
        Return $"{ID} ({Type})"
    End Function

    ''' <summary>
    ''' A group written into the part program: its start and its end.
    ''' </summary>
    Public Class ClsGroup
        Public Sub New(_Start As ClsUID, _End As ClsUID)
            Start = _Start
            [End] = _End
        End Sub

        Public ReadOnly Property Start As ClsUID
        Public ReadOnly Property [End] As ClsUID

        ''' <summary>
        ''' Leaves the group: the insertion point goes behind its end, which is returned.
        ''' </summary>
        Public Function CloseGroupAndPositionCursonBehindEndGroupCommand() As PCDLRN.Command
            Return [End].FindCommandAndPositionCursorBehindIt()
        End Function
    End Class

End Class
