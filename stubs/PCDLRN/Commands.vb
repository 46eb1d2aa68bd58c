' Stand-in for PCDLRN's command objects of PC-DMIS's automation library: ICommand/Command (one
' command of a part program), ICommands/Commands (its command list) and AlignCmnd. ICommand holds
' the members that Common.PCDWrapper's ClsCommandWrapper implements, ICommands the members the
' callers use. CommandsClass and CommandClass (CommandsClass.vb) are the plain implementation.

Public Interface ICommand
    Property ID As String
    Property _ID As String
    ReadOnly Property IsFeature As Boolean
    ReadOnly Property Count As Integer
    ReadOnly Property Type As OBTYPE
    Function [Next]() As Boolean
    Function Prev() As Boolean
    Sub Remove()
    Function Dialog() As Boolean
    Function Item(Num As Integer) As Command
    Function Dialog2(ByRef DialogObject As DmisDialog) As Boolean
    Function SetExpression(Expression As String, FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean
    Function GetExpression(FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer) As String
    Sub RemoveExpression(FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer)
    Function EXECUTE() As Boolean
    Sub Mark()
    Function GetText(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As String
    Function PutText(NewVal As String, DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean
    Sub ReDraw()
    Sub GetUniqueID(ByRef HiPart As Integer, ByRef LoPart As Integer)
    Function IsExpressionValid(Expression As String) As Boolean
    Function SolveExpression(Expression As String) As Variable
    Function GetToggleString(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As String
    Function SetSlaveArm() As Boolean
    Function SetMasterArm() As Boolean
    Function SetBothArms() As Boolean
    Function SetToggleString(ToggleIndex As Integer, DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean
    Function OptimizedSolveExpression(Expression As String) As Variable
    Function OptimizedSetExpression(Expression As String, FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean
    Sub CadPointerAdd(sNewValue As String)
    Function CadPointerRemove(index As Integer) As String
    Sub UpdateDimensionNominals(UpdateObjectText As Boolean)
    Function GetToolkitData(sToolkitKey As String) As Object
    Function PutToolkitData(Value As Object, sToolkitKey As String) As Boolean
    Function ToggleCommandType(MinorWordOrToggleIndex As Object) As Command
    Function RemoveBundleInstance(StationIndex As Integer) As Boolean
    Function GetBundleInstance(StationIndex As Integer) As Command
    Function AddBundleInstance(StationIndex As Integer) As Boolean
    Function CreateBundleFeatures() As Boolean
    Function IsBundledCommand() As Boolean
    Function Compute() As Boolean
    Function SetExpressionEx(Expression As String, FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean
    Function GetExpressionEx(FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As String
    Sub RemoveExpressionEx(FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String)
    Function GetTextEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As String
    Function PutTextEx(NewVal As String, DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean
    Function GetToggleStringEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As String
    Function SetToggleStringEx(ToggleIndex As Integer, DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean
    Function OptimizedSetExpressionEx(Expression As String, FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean
    Function GetDigitalThreadIDForCharacteristic() As DigitalThreadID
    Function SetDigitalThreadIDForCharacteristic(CharacteristicID As DigitalThreadID) As Boolean
    Function GetDigitalThreadIDForFeatureByCharacteristic(CharacteristicID As DigitalThreadID) As DigitalThreadID
    Function SetDigitalThreadIDForFeatureByCharacteristic(FeatureID As DigitalThreadID, CharacteristicID As DigitalThreadID) As Boolean
    Function GetDigitalThreadIDForCharacteristicFeatureSegment(FeatureIndex As Integer, SegmentIndex As Integer) As DigitalThreadID
    Function SetDigitalThreadIDForCharacteristicFeatureSegment(FeatureIndex As Integer, SegmentIndex As Integer, CharacteristicID As DigitalThreadID) As Boolean
    Function GetDigitalThreadIDForMultiSegmentCharacteristic() As DigitalThreadIDArray
    Function GetDigitalThreadIDsForFeature() As DigitalThreadIDPairArray
    ReadOnly Property Application As Application
    ReadOnly Property Parent As Commands
    ReadOnly Property AlignmentCommand As AlignCmnd
    ReadOnly Property DimensionCommand As DimensionCmd
    ReadOnly Property ModalCommand As ModalCmd
    ReadOnly Property MoveCommand As MoveCmd
    ReadOnly Property FlowControlCommand As FlowControlCmd
    ReadOnly Property Feature As ENUM_FEATURE_TYPES
    ReadOnly Property FeatureCommand As FeatCmd
    ReadOnly Property BladeScanCommand As BladeScanCommand
    ReadOnly Property BasicScanCommand As IBasicScan
    ReadOnly Property IsAlignment As Boolean
    ReadOnly Property IsBasicScan As Boolean
    ReadOnly Property IsBlade As Boolean
    ReadOnly Property IsDimension As Boolean
    ReadOnly Property IsFlowControl As Boolean
    ReadOnly Property IsModal As Boolean
    ReadOnly Property IsMove As Boolean
    Property Marked As Boolean
    ReadOnly Property CalibrationCommand As Calibration
    ReadOnly Property IsCalibration As Boolean
    ReadOnly Property AttachCommand As Attach
    ReadOnly Property IsAttach As Boolean
    ReadOnly Property ExternalCommand As ExternalCommand
    ReadOnly Property IsExternalCommand As Boolean
    ReadOnly Property OptionProbeCommand As OPTIONPROBE
    ReadOnly Property IsOptionProbe As Boolean
    ReadOnly Property LeapfrogCommand As LEAPFROG
    ReadOnly Property IsLeapfrog As Boolean
    ReadOnly Property OptMotionCommand As OptMotion
    ReadOnly Property IsOptMotion As Boolean
    ReadOnly Property ArrayIndexCommand As ArrayIndex
    ReadOnly Property IsArrayIndex As Boolean
    ReadOnly Property FileIOCommand As FileIO
    ReadOnly Property IsFileIOCommand As Boolean
    ReadOnly Property TempCompCommand As TempComp
    ReadOnly Property IsTempComp As Boolean
    ReadOnly Property DisplayMetaFileCommand As DispMetaFile
    ReadOnly Property IsDisplayMetaFile As Boolean
    ReadOnly Property CommentCommand As Comment
    ReadOnly Property IsComment As Boolean
    ReadOnly Property StatisticCommand As STATISTICS
    ReadOnly Property IsStatistic As Boolean
    ReadOnly Property TraceFieldCommand As TRACEFIELD
    ReadOnly Property IsTraceField As Boolean
    ReadOnly Property ActiveTipCommand As ActiveTip
    ReadOnly Property IsActiveTip As Boolean
    ReadOnly Property LoadProbeCommand As LoadProbe
    ReadOnly Property IsLoadProbe As Boolean
    ReadOnly Property DimFormatCommand As DimFormat
    ReadOnly Property IsDimFormat As Boolean
    ReadOnly Property DimInfoCommand As DimInfo
    ReadOnly Property IsDimInfo As Boolean
    ReadOnly Property LoadMachineCommand As LoadMachine
    ReadOnly Property IsLoadMachine As Boolean
    ReadOnly Property ScanCommand As IBasicScan
    ReadOnly Property IsScan As Boolean
    ReadOnly Property IsHit As Boolean
    ReadOnly Property IsMeasuredFeature As Boolean
    ReadOnly Property IsConstructedFeature As Boolean
    ReadOnly Property IsDCCFeature As Boolean
    ReadOnly Property SlaveArm As Boolean
    Property ShowIDOnCad As Boolean
    Property CopyMeasToNom As Boolean
    ReadOnly Property TypeDescription As String
    ReadOnly Property DataTypes As DataTypes
    ReadOnly Property MasterArm As Boolean
    ReadOnly Property BothArms As Boolean
    Property RecalculateINOUT As Boolean
    Property HasBreakpoint As Boolean
    Property IPuid As String
    Property CadPointerCount As Integer
    Property ItemIndex As Integer
    ReadOnly Property Skipped As Boolean
    Property TracksErrors As Boolean
    ReadOnly Property MissedHit As Boolean
    ReadOnly Property UnexpectedHit As Boolean
    Property ExpectsMiss As Boolean
    ReadOnly Property SlotType As Integer
    ReadOnly Property DimensionEndCommand As DimensionCmd
    Property UserDefinedUniqueID As Integer
    ReadOnly Property IsToolkitCommand As Boolean
    ReadOnly Property ToolkitInternalCommands As ToolkitInternalCommands
    ReadOnly Property DisplayID As String
    ReadOnly Property Strategies As Strategies
    ReadOnly Property IsFCFCommand As Boolean
    ReadOnly Property FCFCommand As FCFCommand
    ReadOnly Property IsToleranceCommand As Boolean
    ReadOnly Property ToleranceCommand As ToleranceCommand
    ReadOnly Property ToolkitParentCommand As Command
    ReadOnly Property CommandGUIDString As String
    Property CadPointer(index As Integer) As String
    ReadOnly Property GetFieldValue(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Object
    ReadOnly Property HasField(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean
    ReadOnly Property GetToggleValue(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Integer
    ReadOnly Property GetDataTypeCount(DataType As ENUM_FIELD_TYPES) As Integer
    ReadOnly Property GetDataTypeCountUniqueIndex(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Integer
    ReadOnly Property GetFieldValueEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Object
    ReadOnly Property HasFieldEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean
    ReadOnly Property GetToggleValueEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Integer
    ReadOnly Property GetDataTypeCountUniqueIndexEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Integer
    ReadOnly Property GetDataTypeCountEx(DataType As ENUM_FIELD_TYPES, Content As String) As Integer
    Function GetNext() As Command
    Function GetPrev() As Command
End Interface

''' <summary>
''' Here Command and ICommand are plain .NET interfaces. In the PC-DMIS interop library they carry
''' COM import and GUID attributes, so a command object that PC-DMIS hands out over COM does not
''' cast to this type.
''' </summary>
Public Interface Command
    Inherits ICommand
End Interface

Public Interface ICommands
    ReadOnly Property Parent As PartProgram
    ReadOnly Property Count As Integer
    ReadOnly Property CurrentCommand As Command
    ReadOnly Property CurrentAlignment As Command
    ReadOnly Property LastCommand As Command
    ''' <summary>
    ''' The command at a place counted from 1, or the first with that ID; Nothing when there is none.
    ''' </summary>
    Function Item(NameOrNum As Object) As Command
    Function IndexOf(Cmd As Command) As Integer
    Function InsertionPointAfter(Cmd As Command) As Boolean
    Function FindByUniqueID(UniqueID1 As Integer, UniqueID2 As Integer) As Command
    ''' <summary>
    ''' Adds a command of the given type at the insertion point; AutoPosition moves the insertion
    ''' point behind it.
    ''' </summary>
    Function Add(Type As OBTYPE, AutoPosition As Boolean) As Command
End Interface

Public Interface Commands
    Inherits ICommands
End Interface

Public Interface AlignCmnd
    ReadOnly Property CadToPartMatrix As DmisMatrix
End Interface
