' Stand-in for PC-DMIS's own command list and commands behind PCDLRN's Commands and Command: a
' plain implementation that keeps a part program's commands in order, with an insertion point.
' A Command object is a cursor: Next and Prev move the same object to the neighbouring command,
' FindByUniqueID, Item and the other look-ups give a new cursor. A command holds its type, its ID,
' its unique ID and, where it has them, its feature and alignment parts; the commands are of no
' other kind, and members that only PC-DMIS can answer throw NotImplementedException.
Imports System.Threading

''' <summary>
''' One command of the list: what its cursors read and write.
''' </summary>
Friend Class CommandEntry
    Public Lo As Integer
    Public Type As OBTYPE
    Public ID As String = String.Empty
    Public FeatureCommand As FeatCmd
    Public AlignmentCommand As AlignCmnd
End Class

''' <summary>
''' An alignment part that holds its CAD-to-part matrix.
''' </summary>
Public Class AlignCmndClass
    Implements AlignCmnd
    Public Property CadToPartMatrix As DmisMatrix Implements AlignCmnd.CadToPartMatrix
End Class

Public Class CommandsClass
    Implements Commands

    Private Shared _Lists As Integer
    ''' <summary>
    ''' The first part of every unique ID in this list; the second part counts the commands added.
    ''' </summary>
    Friend ReadOnly Hi As Integer = Interlocked.Increment(_Lists)
    Private _LastLo As Integer
    Friend ReadOnly Entries As New List(Of CommandEntry)
    ''' <summary>
    ''' The command the insertion point stands behind; Nothing: before the first command.
    ''' </summary>
    Private _Behind As CommandEntry

    Public Sub New(Parent As PartProgram)
        Me.Parent = Parent
    End Sub

    Public ReadOnly Property Parent As PartProgram Implements ICommands.Parent

    Public ReadOnly Property Count As Integer Implements ICommands.Count
        Get
            Return Entries.Count
        End Get
    End Property

    Private Function Cursor(Entry As CommandEntry) As Command
        Return If(Entry Is Nothing, Nothing, New CommandClass(Me, Entry))
    End Function

    ''' <summary>
    ''' The command the insertion point stands behind.
    ''' </summary>
    Public ReadOnly Property CurrentCommand As Command Implements ICommands.CurrentCommand
        Get
            Return Cursor(_Behind)
        End Get
    End Property

    ''' <summary>
    ''' The last command with an alignment part up to the insertion point.
    ''' </summary>
    Public ReadOnly Property CurrentAlignment As Command Implements ICommands.CurrentAlignment
        Get
            Return Cursor(Entries.Take(Entries.IndexOf(_Behind) + 1).LastOrDefault(Function(e) e.AlignmentCommand IsNot Nothing))
        End Get
    End Property

    Public ReadOnly Property LastCommand As Command Implements ICommands.LastCommand
        Get
            Return Cursor(Entries.LastOrDefault)
        End Get
    End Property

    Public Function Item(NameOrNum As Object) As Command Implements ICommands.Item
        If TypeOf NameOrNum Is String Then
            Return Entries.Select(Function(e) Cursor(e)).FirstOrDefault(Function(c) c.ID = CStr(NameOrNum))
        End If
        Dim i As Integer = CInt(NameOrNum)
        Return If(i >= 1 AndAlso i <= Entries.Count, Cursor(Entries(i - 1)), Nothing)
    End Function

    ''' <summary>
    ''' Finds the command of any object that gives its unique ID (a cursor or a wrapper of one).
    ''' </summary>
    Private Function EntryOf(Cmd As Command) As CommandEntry
        Dim h, l As Integer
        Cmd.GetUniqueID(h, l)
        Return If(h = Hi, Entries.FirstOrDefault(Function(e) e.Lo = l), Nothing)
    End Function

    ''' <summary>
    ''' The place counted from 1; 0 when the command is not in this list.
    ''' </summary>
    Public Function IndexOf(Cmd As Command) As Integer Implements ICommands.IndexOf
        Return Entries.IndexOf(EntryOf(Cmd)) + 1
    End Function

    Public Function InsertionPointAfter(Cmd As Command) As Boolean Implements ICommands.InsertionPointAfter
        Dim entry = EntryOf(Cmd)
        If entry Is Nothing Then Return False
        _Behind = entry
        Return True
    End Function

    Public Function FindByUniqueID(UniqueID1 As Integer, UniqueID2 As Integer) As Command Implements ICommands.FindByUniqueID
        Return If(UniqueID1 = Hi, Cursor(Entries.FirstOrDefault(Function(e) e.Lo = UniqueID2)), Nothing)
    End Function

    ''' <summary>
    ''' A vector point gets a feature part.
    ''' </summary>
    Public Function Add(Type As OBTYPE, AutoPosition As Boolean) As Command Implements ICommands.Add
        _LastLo += 1
        Dim entry As New CommandEntry With {.Lo = _LastLo, .Type = Type}
        ' Only AUTO_VECTOR_POINT gets a feature part here. In PC-DMIS, other feature types added
        ' this way are features too, but in this stub IsFeature is False for them and ID falls
        ' back to the entry's own ID.
        If Type = OBTYPE.AUTO_VECTOR_POINT Then entry.FeatureCommand = New FeatCmd With {.Parent = Cursor(entry)}
        Entries.Insert(Entries.IndexOf(_Behind) + 1, entry)
        If AutoPosition Then _Behind = entry
        Return Cursor(entry)
    End Function

    ''' <summary>
    ''' An insertion point behind the removed command moves to the command before it.
    ''' </summary>
    Friend Sub Remove(Entry As CommandEntry)
        Dim i = Entries.IndexOf(Entry)
        If i < 0 Then Return
        If _Behind Is Entry Then _Behind = If(i > 0, Entries(i - 1), Nothing)
        Entries.RemoveAt(i)
    End Sub
End Class

Public Class CommandClass
    Implements Command

    Private ReadOnly _List As CommandsClass
    Private _At As CommandEntry

    Friend Sub New(List As CommandsClass, At As CommandEntry)
        _List = List
        _At = At
    End Sub

    Public ReadOnly Property Parent As Commands Implements ICommand.Parent
        Get
            Return _List
        End Get
    End Property

    Public ReadOnly Property Application As Application Implements ICommand.Application
        Get
            Return _List.Parent.Parent
        End Get
    End Property

    Public ReadOnly Property Type As OBTYPE Implements ICommand.Type
        Get
            Return _At.Type
        End Get
    End Property

    ''' <summary>
    ''' A feature's ID is its feature part's ID.
    ''' </summary>
    Public Property ID As String Implements ICommand.ID
        Get
            Return If(_At.FeatureCommand IsNot Nothing, _At.FeatureCommand.ID, _At.ID)
        End Get
        Set(value As String)
            If _At.FeatureCommand IsNot Nothing Then _At.FeatureCommand.ID = value Else _At.ID = value
        End Set
    End Property

    Public Property FeatureCommand As FeatCmd Implements ICommand.FeatureCommand
        Get
            Return _At.FeatureCommand
        End Get
        Set(value As FeatCmd)
            ' PC-DMIS's Command offers FeatureCommand read-only, but this stub class also lets a
            ' feature part be attached. The setter first points the part's Parent at a fresh
            ' cursor on this command, as Add does for vector points.
            value.Parent = New CommandClass(_List, _At)
            _At.FeatureCommand = value
        End Set
    End Property

    Public Property AlignmentCommand As AlignCmnd Implements ICommand.AlignmentCommand
        Get
            Return _At.AlignmentCommand
        End Get
        Set(value As AlignCmnd)
            _At.AlignmentCommand = value
        End Set
    End Property

    Public ReadOnly Property IsFeature As Boolean Implements ICommand.IsFeature
        Get
            Return _At.FeatureCommand IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property IsAlignment As Boolean Implements ICommand.IsAlignment
        Get
            Return _At.AlignmentCommand IsNot Nothing
        End Get
    End Property

    Public Sub GetUniqueID(ByRef HiPart As Integer, ByRef LoPart As Integer) Implements ICommand.GetUniqueID
        HiPart = _List.Hi
        LoPart = _At.Lo
    End Sub

    ''' <summary>
    ''' Moves this cursor to the next command; False, and no move, at the last one.
    ''' </summary>
    Public Function [Next]() As Boolean Implements ICommand.Next
        Dim i = _List.Entries.IndexOf(_At)
        If i < 0 OrElse i + 1 >= _List.Entries.Count Then Return False
        _At = _List.Entries(i + 1)
        Return True
    End Function

    Public Function Prev() As Boolean Implements ICommand.Prev
        Dim i = _List.Entries.IndexOf(_At)
        If i < 1 Then Return False
        _At = _List.Entries(i - 1)
        Return True
    End Function

    Public Function GetNext() As Command Implements ICommand.GetNext
        Dim c As New CommandClass(_List, _At)
        Return If(c.Next(), c, Nothing)
    End Function

    Public Function GetPrev() As Command Implements ICommand.GetPrev
        Dim c As New CommandClass(_List, _At)
        Return If(c.Prev(), c, Nothing)
    End Function

    Public Sub Remove() Implements ICommand.Remove
        _List.Remove(_At)
    End Sub

#Region "Kinds and parts the stand-in's commands do not have"
    Private ReadOnly Property IsOtherKind As Boolean Implements ICommand.IsBasicScan, ICommand.IsBlade, ICommand.IsDimension,
        ICommand.IsFlowControl, ICommand.IsModal, ICommand.IsMove, ICommand.IsCalibration, ICommand.IsAttach, ICommand.IsExternalCommand,
        ICommand.IsOptionProbe, ICommand.IsLeapfrog, ICommand.IsOptMotion, ICommand.IsArrayIndex, ICommand.IsFileIOCommand,
        ICommand.IsTempComp, ICommand.IsDisplayMetaFile, ICommand.IsComment, ICommand.IsStatistic, ICommand.IsTraceField,
        ICommand.IsActiveTip, ICommand.IsLoadProbe, ICommand.IsDimFormat, ICommand.IsDimInfo, ICommand.IsLoadMachine, ICommand.IsScan,
        ICommand.IsHit, ICommand.IsMeasuredFeature, ICommand.IsConstructedFeature, ICommand.IsDCCFeature, ICommand.IsToolkitCommand,
        ICommand.IsFCFCommand, ICommand.IsToleranceCommand, ICommand.MasterArm, ICommand.SlaveArm, ICommand.BothArms,
        ICommand.Skipped, ICommand.MissedHit, ICommand.UnexpectedHit
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Feature has no setter and no initializer, so it stays at the enum's default value even on a
    ''' command whose IsFeature is True. PC-DMIS reports the feature's type there.
    ''' </summary>
    Public ReadOnly Property Feature As ENUM_FEATURE_TYPES Implements ICommand.Feature
    Public ReadOnly Property DimensionCommand As DimensionCmd Implements ICommand.DimensionCommand, ICommand.DimensionEndCommand
    Public ReadOnly Property ModalCommand As ModalCmd Implements ICommand.ModalCommand
    Public ReadOnly Property MoveCommand As MoveCmd Implements ICommand.MoveCommand
    Public ReadOnly Property FlowControlCommand As FlowControlCmd Implements ICommand.FlowControlCommand
    Public ReadOnly Property BladeScanCommand As BladeScanCommand Implements ICommand.BladeScanCommand
    Public ReadOnly Property BasicScanCommand As IBasicScan Implements ICommand.BasicScanCommand, ICommand.ScanCommand
    Public ReadOnly Property CalibrationCommand As Calibration Implements ICommand.CalibrationCommand
    Public ReadOnly Property AttachCommand As Attach Implements ICommand.AttachCommand
    Public ReadOnly Property ExternalCommand As ExternalCommand Implements ICommand.ExternalCommand
    Public ReadOnly Property OptionProbeCommand As OPTIONPROBE Implements ICommand.OptionProbeCommand
    Public ReadOnly Property LeapfrogCommand As LEAPFROG Implements ICommand.LeapfrogCommand
    Public ReadOnly Property OptMotionCommand As OptMotion Implements ICommand.OptMotionCommand
    Public ReadOnly Property ArrayIndexCommand As ArrayIndex Implements ICommand.ArrayIndexCommand
    Public ReadOnly Property FileIOCommand As FileIO Implements ICommand.FileIOCommand
    Public ReadOnly Property TempCompCommand As TempComp Implements ICommand.TempCompCommand
    Public ReadOnly Property DisplayMetaFileCommand As DispMetaFile Implements ICommand.DisplayMetaFileCommand
    Public ReadOnly Property CommentCommand As Comment Implements ICommand.CommentCommand
    Public ReadOnly Property StatisticCommand As STATISTICS Implements ICommand.StatisticCommand
    Public ReadOnly Property TraceFieldCommand As TRACEFIELD Implements ICommand.TraceFieldCommand
    Public ReadOnly Property ActiveTipCommand As ActiveTip Implements ICommand.ActiveTipCommand
    Public ReadOnly Property LoadProbeCommand As LoadProbe Implements ICommand.LoadProbeCommand
    Public ReadOnly Property DimFormatCommand As DimFormat Implements ICommand.DimFormatCommand
    Public ReadOnly Property DimInfoCommand As DimInfo Implements ICommand.DimInfoCommand
    Public ReadOnly Property LoadMachineCommand As LoadMachine Implements ICommand.LoadMachineCommand
    Public ReadOnly Property DataTypes As DataTypes Implements ICommand.DataTypes
    Public ReadOnly Property ToolkitInternalCommands As ToolkitInternalCommands Implements ICommand.ToolkitInternalCommands
    Public ReadOnly Property Strategies As Strategies Implements ICommand.Strategies
    Public ReadOnly Property FCFCommand As FCFCommand Implements ICommand.FCFCommand
    Public ReadOnly Property ToleranceCommand As ToleranceCommand Implements ICommand.ToleranceCommand
    Public ReadOnly Property ToolkitParentCommand As Command Implements ICommand.ToolkitParentCommand
#End Region

#Region "Only PC-DMIS answers these: each member throws for all the members it implements"
    Private ReadOnly Property TypeDescription As String Implements ICommand.TypeDescription, ICommand.DisplayID, ICommand.CommandGUIDString
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Private ReadOnly Property Count As Integer Implements ICommand.Count, ICommand.SlotType
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Private Property Marked As Boolean Implements ICommand.Marked, ICommand.ShowIDOnCad, ICommand.CopyMeasToNom, ICommand.RecalculateINOUT,
        ICommand.HasBreakpoint, ICommand.TracksErrors, ICommand.ExpectsMiss
        Get
            Throw New NotImplementedException
        End Get
        Set(value As Boolean)
            Throw New NotImplementedException
        End Set
    End Property

    Private Property IPuid As String Implements ICommand._ID, ICommand.IPuid
        Get
            Throw New NotImplementedException
        End Get
        Set(value As String)
            Throw New NotImplementedException
        End Set
    End Property

    Private Property ItemIndex As Integer Implements ICommand.CadPointerCount, ICommand.ItemIndex, ICommand.UserDefinedUniqueID
        Get
            Throw New NotImplementedException
        End Get
        Set(value As Integer)
            Throw New NotImplementedException
        End Set
    End Property

    Private Property CadPointer(index As Integer) As String Implements ICommand.CadPointer
        Get
            Throw New NotImplementedException
        End Get
        Set(value As String)
            Throw New NotImplementedException
        End Set
    End Property

    Private ReadOnly Property GetFieldValue(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Object Implements ICommand.GetFieldValue
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Private ReadOnly Property HasField(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean Implements ICommand.HasField
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Private ReadOnly Property GetToggleValue(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Integer Implements ICommand.GetToggleValue, ICommand.GetDataTypeCountUniqueIndex
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Private ReadOnly Property GetDataTypeCount(DataType As ENUM_FIELD_TYPES) As Integer Implements ICommand.GetDataTypeCount
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Private ReadOnly Property GetFieldValueEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Object Implements ICommand.GetFieldValueEx
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Private ReadOnly Property HasFieldEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean Implements ICommand.HasFieldEx
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Private ReadOnly Property GetToggleValueEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Integer Implements ICommand.GetToggleValueEx, ICommand.GetDataTypeCountUniqueIndexEx
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Private ReadOnly Property GetDataTypeCountEx(DataType As ENUM_FIELD_TYPES, Content As String) As Integer Implements ICommand.GetDataTypeCountEx
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Private Function Dialog() As Boolean Implements ICommand.Dialog, ICommand.EXECUTE, ICommand.SetSlaveArm, ICommand.SetMasterArm,
        ICommand.SetBothArms, ICommand.CreateBundleFeatures, ICommand.IsBundledCommand, ICommand.Compute
        Throw New NotImplementedException
    End Function

    Private Function Dialog2(ByRef DialogObject As DmisDialog) As Boolean Implements ICommand.Dialog2
        Throw New NotImplementedException
    End Function

    Private Function PutText(NewVal As String, DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean Implements ICommand.PutText, ICommand.SetExpression, ICommand.OptimizedSetExpression
        Throw New NotImplementedException
    End Function

    Private Function GetText(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As String Implements ICommand.GetText, ICommand.GetExpression, ICommand.GetToggleString
        Throw New NotImplementedException
    End Function

    Private Sub RemoveExpression(FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer) Implements ICommand.RemoveExpression
        Throw New NotImplementedException
    End Sub

    Private Sub ReDraw() Implements ICommand.ReDraw, ICommand.Mark
        Throw New NotImplementedException
    End Sub

    Private Function IsExpressionValid(Expression As String) As Boolean Implements ICommand.IsExpressionValid
        Throw New NotImplementedException
    End Function

    Private Function SolveExpression(Expression As String) As Variable Implements ICommand.SolveExpression, ICommand.OptimizedSolveExpression
        Throw New NotImplementedException
    End Function

    Private Function SetToggleString(ToggleIndex As Integer, DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean Implements ICommand.SetToggleString
        Throw New NotImplementedException
    End Function

    Private Sub CadPointerAdd(sNewValue As String) Implements ICommand.CadPointerAdd
        Throw New NotImplementedException
    End Sub

    Private Function CadPointerRemove(index As Integer) As String Implements ICommand.CadPointerRemove
        Throw New NotImplementedException
    End Function

    Private Sub UpdateDimensionNominals(UpdateObjectText As Boolean) Implements ICommand.UpdateDimensionNominals
        Throw New NotImplementedException
    End Sub

    Private Function GetToolkitData(sToolkitKey As String) As Object Implements ICommand.GetToolkitData
        Throw New NotImplementedException
    End Function

    Private Function PutToolkitData(Value As Object, sToolkitKey As String) As Boolean Implements ICommand.PutToolkitData
        Throw New NotImplementedException
    End Function

    Private Function ToggleCommandType(MinorWordOrToggleIndex As Object) As Command Implements ICommand.ToggleCommandType
        Throw New NotImplementedException
    End Function

    Private Function AddBundleInstance(StationIndex As Integer) As Boolean Implements ICommand.AddBundleInstance, ICommand.RemoveBundleInstance
        Throw New NotImplementedException
    End Function

    Private Function Item(Num As Integer) As Command Implements ICommand.Item, ICommand.GetBundleInstance
        Throw New NotImplementedException
    End Function

    Private Function PutTextEx(NewVal As String, DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean Implements ICommand.PutTextEx, ICommand.SetExpressionEx, ICommand.OptimizedSetExpressionEx
        Throw New NotImplementedException
    End Function

    Private Function GetTextEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As String Implements ICommand.GetTextEx, ICommand.GetExpressionEx, ICommand.GetToggleStringEx
        Throw New NotImplementedException
    End Function

    Private Sub RemoveExpressionEx(FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) Implements ICommand.RemoveExpressionEx
        Throw New NotImplementedException
    End Sub

    Private Function SetToggleStringEx(ToggleIndex As Integer, DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean Implements ICommand.SetToggleStringEx
        Throw New NotImplementedException
    End Function

    Private Function GetDigitalThreadIDForCharacteristic() As DigitalThreadID Implements ICommand.GetDigitalThreadIDForCharacteristic
        Throw New NotImplementedException
    End Function

    Private Function SetDigitalThreadIDForCharacteristic(CharacteristicID As DigitalThreadID) As Boolean Implements ICommand.SetDigitalThreadIDForCharacteristic
        Throw New NotImplementedException
    End Function

    Private Function GetDigitalThreadIDForFeatureByCharacteristic(CharacteristicID As DigitalThreadID) As DigitalThreadID Implements ICommand.GetDigitalThreadIDForFeatureByCharacteristic
        Throw New NotImplementedException
    End Function

    Private Function SetDigitalThreadIDForFeatureByCharacteristic(FeatureID As DigitalThreadID, CharacteristicID As DigitalThreadID) As Boolean Implements ICommand.SetDigitalThreadIDForFeatureByCharacteristic
        Throw New NotImplementedException
    End Function

    Private Function GetDigitalThreadIDForCharacteristicFeatureSegment(FeatureIndex As Integer, SegmentIndex As Integer) As DigitalThreadID Implements ICommand.GetDigitalThreadIDForCharacteristicFeatureSegment
        Throw New NotImplementedException
    End Function

    Private Function SetDigitalThreadIDForCharacteristicFeatureSegment(FeatureIndex As Integer, SegmentIndex As Integer, CharacteristicID As DigitalThreadID) As Boolean Implements ICommand.SetDigitalThreadIDForCharacteristicFeatureSegment
        Throw New NotImplementedException
    End Function

    Private Function GetDigitalThreadIDForMultiSegmentCharacteristic() As DigitalThreadIDArray Implements ICommand.GetDigitalThreadIDForMultiSegmentCharacteristic
        Throw New NotImplementedException
    End Function

    Private Function GetDigitalThreadIDsForFeature() As DigitalThreadIDPairArray Implements ICommand.GetDigitalThreadIDsForFeature
        Throw New NotImplementedException
    End Function
#End Region
End Class
