' Wraps a PCDLRN Command and implements the same Command interface, so the wrapper can stand in
' wherever a raw command is expected. During construction, InitWrappedCommand reads the command's
' category and arm flags once into private fields, and derives two extra flags: a comment whose
' text starts with FIDES, and a command of type 32000 whose VWMP toolkit data starts with VW.
' After that, the category getters answer from this snapshot, while most other members forward
' straight to the live command returned by Cmd. ID and Type come from the Uid passed to the base
' class, and that Uid also drives ToString, Equals and GetHashCode. Helper methods read probe
' settings through SolveExpression, build a theoretical surface vector, and switch the part
' program's current arm before edits.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Threading
Imports System.Windows
Imports Common.Localization
Imports Common.Math.SOLLETIX
Imports PCDLRN

Public Class ClsCommandWrapper
    Inherits ClsCommandWrapperBase
    Implements Command, INotifyPropertyChanged

    ''' <summary>
    ''' Caption prefix for every warning message box raised in this class, so a dialog shows which
    ''' class and member failed.
    ''' </summary>
    Private Const ConstClassName As String = NameOf(ClsCommandWrapper)

    ''' <summary>
    ''' Another wrapper assigned from outside through BelongingGroup. Nothing in this class reads or
    ''' sets it.
    ''' </summary>
    Private _BelongingGroup As ClsCommandWrapper

    ''' <summary>
    ''' Snapshot of Cmd.IsFeature taken in InitWrappedCommand. GetTheoSurfaceVector uses it to
    ''' choose the feature branch.
    ''' </summary>
    Private _IsFeature As Boolean
    ''' <summary>
    ''' Derived flag that is not part of PCDLRN. It is set only when the type is 32000 and the VWMP
    ''' toolkit text starts with "VW". It gives the toolkit-vector branch of GetTheoSurfaceVector
    ''' priority over the feature branch.
    ''' </summary>
    Private _IsESF As Boolean
    ''' <summary>
    ''' Derived flag that is not part of PCDLRN. It is set only for comment commands whose comment
    ''' text starts with "FIDES".
    ''' </summary>
    Private _IsFidesComment As Boolean

    ''' <summary>
    ''' Cached copies of the command's Is... and arm flags. They are filled once in
    ''' InitWrappedCommand, and the matching getters return them without asking the command again. A
    ''' flag that changes on the command later is therefore not seen here. If initialisation stops
    ''' on an exception, every flag after the failing read stays False.
    ''' </summary>
    Private _IsAlignment As Boolean
    Private _IsBasicScan As Boolean
    Private _IsBlade As Boolean
    Private _IsDimension As Boolean
    Private _IsFlowControl As Boolean
    Private _IsModal As Boolean
    Private _IsMove As Boolean
    Private _IsCalibration As Boolean
    Private _IsAttach As Boolean
    Private _IsExternalCommand As Boolean
    Private _IsOptionProbe As Boolean
    Private _IsLeapfrog As Boolean
    Private _IsOptMotion As Boolean
    Private _IsArrayIndex As Boolean
    Private _IsFileIOCommand As Boolean
    Private _IsTempComp As Boolean
    Private _IsDisplayMetaFile As Boolean
    Private _IsComment As Boolean
    Private _IsStatistic As Boolean
    Private _IsTraceField As Boolean
    Private _IsActiveTip As Boolean
    Private _IsLoadProbe As Boolean
    Private _IsDimFormat As Boolean
    Private _IsDimInfo As Boolean
    Private _IsLoadMachine As Boolean
    Private _IsScan As Boolean
    Private _IsHit As Boolean
    Private _IsMeasuredFeature As Boolean
    Private _IsConstructedFeature As Boolean
    Private _IsDCCFeature As Boolean
    Private _SlaveArm As Boolean
    Private _MasterArm As Boolean
    Private _BothArms As Boolean
    Private _IsToolkitCommand As Boolean
    Private _IsFCFCommand As Boolean
    Private _IsToleranceCommand As Boolean

    ''' <summary>
    ''' Declared for INotifyPropertyChanged. It is raised only through OnPropertyChanged.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Builds an empty wrapper by passing Nothing to the base. No command flags are initialised, so
    ''' every cached flag stays False.
    ''' </summary>
    Public Sub New()
        MyBase.New(Nothing)
    End Sub

    ''' <summary>
    ''' Builds a wrapper from a command and its owning Commands collection. Cmd here is the
    ''' property, which reads the command the base constructor stored.
    ''' </summary>
    Public Sub New(ByVal _cmd As Command, _cmds As Commands)
        MyBase.New(_cmd, _cmds)

        Try
            ' A missing command is allowed: the wrapper is kept with all flags False instead of
            ' failing.
            If Cmd Is Nothing Then Return
            Call InitWrappedCommand(Cmd)

        Catch ex As Exception
            ' Any failure is shown as a warning and not rethrown, so the object still exists with
            ' whatever flags were read before the error.
            MessageBox.Show(ex.Message, String.Format("{0} - {1}", ConstClassName, "Sub New(1)"), MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a wrapper from a command and an optional Uid. Inside this constructor, the name Cmd
    ''' is the parameter, not the property.
    ''' </summary>
    Public Sub New(ByVal Cmd As Command, Optional _Uid As ClsUID = Nothing)
        MyBase.New(Cmd, _Uid)

        Try
            If Cmd Is Nothing Then Return

            ' Links the Uid back to this wrapper before the flags are read, so the Uid points at
            ' the wrapper even if flag initialisation fails later.
            If Not _Uid Is Nothing Then
                _Uid.WrappedCmd = Me
            End If

            Call InitWrappedCommand(Cmd)

        Catch ex As Exception
            ' The message box names this constructor, which keeps its failures apart from those of
            ' the Commands-based constructor.
            MessageBox.Show(ex.Message, String.Format("{0} - {1}", ConstClassName, "Sub New(2)"), MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Erstellung via ClsCommands/Add
    ''' </summary>
    Public Sub New(ByVal _cmd As Command, ByVal _cmds As Commands, ByVal _I As Integer, ByVal _Uid As ClsUID)
        MyBase.New(_cmd, _cmds, _I, _Uid)
        Me.I = _I

        Call InitWrappedCommand(_cmd)
    End Sub

    ''' <summary>
    ''' Copies the command's category flags into fields and derives IsFidesComment and IsESF. It
    ''' returns True only if every step completed. The constructors ignore this result.
    ''' </summary>
    Private Function InitWrappedCommand(Cmd As Command) As Boolean
        ' Stays False unless the end of the try block is reached, so any exception makes the
        ' method return False.
        Dim isInit As Boolean = False

        Try

            _IsActiveTip = Cmd.IsActiveTip
            _IsAlignment = Cmd.IsAlignment
            _IsArrayIndex = Cmd.IsArrayIndex
            _IsAttach = Cmd.IsAttach
            _IsBasicScan = Cmd.IsBasicScan
            ' IsBlade is read in its own try block, so a failure there leaves _IsBlade False and
            ' lets the remaining flags load. Any other property that throws aborts the whole
            ' sequence.
            Try
                _IsBlade = Cmd.IsBlade
            Catch ex As Exception
            End Try
            _IsCalibration = Cmd.IsCalibration
            _IsComment = Cmd.IsComment
            _IsConstructedFeature = Cmd.IsConstructedFeature
            _IsDCCFeature = Cmd.IsDCCFeature
            _IsDimension = Cmd.IsDimension
            _IsDimFormat = Cmd.IsDimFormat
            _IsDimInfo = Cmd.IsDimInfo
            _IsDisplayMetaFile = Cmd.IsDisplayMetaFile
            _IsExternalCommand = Cmd.IsExternalCommand
            _IsFCFCommand = Cmd.IsFCFCommand
            _IsFeature = Cmd.IsFeature
            _IsFileIOCommand = Cmd.IsFileIOCommand
            _IsFlowControl = Cmd.IsFlowControl
            _IsHit = Cmd.IsHit
            _IsLeapfrog = Cmd.IsLeapfrog
            _IsLoadMachine = Cmd.IsLoadMachine
            _IsLoadProbe = Cmd.IsLoadProbe
            _IsMeasuredFeature = Cmd.IsMeasuredFeature
            _IsModal = Cmd.IsModal
            _IsMove = Cmd.IsMove
            _IsOptionProbe = Cmd.IsOptionProbe
            _IsOptMotion = Cmd.IsOptMotion
            _IsScan = Cmd.IsScan
            _IsStatistic = Cmd.IsStatistic
            _IsTempComp = Cmd.IsTempComp
            ' IsToleranceCommand is guarded the same way as IsBlade. If it fails, the field stays
            ' False and the tool-kit and arm flags are still read.
            Try
                _IsToleranceCommand = Cmd.IsToleranceCommand
            Catch ex As Exception

            End Try

            _IsToolkitCommand = Cmd.IsToolkitCommand
            _IsTraceField = Cmd.IsTraceField
            _MasterArm = Cmd.MasterArm
            _SlaveArm = Cmd.SlaveArm
            _BothArms = Cmd.BothArms

            ' This check must run after _IsComment has been assigned, because the IsComment
            ' property returns the cached field rather than asking the command. Example: a comment
            ' whose text is "FIDES check 1" sets the flag, while one whose text is "Check FIDES"
            ' does not.
            If IsComment Then
                If Cmd.CommentCommand.Comment.StartsWith("FIDES") Then
                    _IsFidesComment = True
                End If
            End If

            ' Type comes from Uid.Type, not from the command, so this check needs the Uid that the
            ' base constructor stored.
            If Type = CType(32000, OBTYPE) Then
                ' CStr turns a missing (Nothing) toolkit value into an empty string, so a command
                ' without VWMP data simply leaves _IsESF False.
                If CStr(Cmd.GetToolkitData("VWMP")).StartsWith("VW") Then
                    _IsESF = True
                End If
            End If

            isInit = True

        Catch ex As Exception
            ' The caption is built with NameOf, so it stays correct if the method is renamed.
            MessageBox.Show(ex.Message, $"{ConstClassName} - {NameOf(InitWrappedCommand)}", MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try

        Return isInit
    End Function


    ''' <summary>
    ''' Returns the command stored by the base class. Nearly every forwarding member below goes
    ''' through this property, so those members need a wrapped command.
    ''' </summary>
    Public ReadOnly Property Cmd As Command
        Get
            Return Me.Command
        End Get
    End Property

    ''' <summary>
    ''' Plain storage with no validation and no change notification.
    ''' </summary>
    Public Property BelongingGroup As ClsCommandWrapper
        Get
            Return _BelongingGroup
        End Get
        Set(value As ClsCommandWrapper)
            _BelongingGroup = value
        End Set
    End Property

#Region "PCDLRN.ICommand/Command"
    ''' <summary>
    ''' Reading returns the ID cached in the Uid, not the command's live ID. Writing updates the Uid
    ''' first and then the command, so both hold the same value afterwards.
    ''' </summary>
    Public Property ID As String Implements Command.ID
        Get
            Return Uid.ID
        End Get
        Set(value As String)
            Uid.ID = value
            Me.Command.ID = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike ID, this goes straight to the command in both directions and does not touch the Uid.
    ''' </summary>
    Public Property _ID As String Implements Command._ID
        Get
            Return Me.Cmd._ID
        End Get
        Set(value As String)
            Me.Cmd._ID = value
        End Set
    End Property

    ''' <summary>
    ''' Position of the command within its parent collection, found with Parent.IndexOf.
    ''' </summary>
    Public ReadOnly Property IndexInPP As Integer
        Get
            Try
                If Cmd Is Nothing Then
                    ' Integer.MaxValue is returned both when no command is wrapped and when the
                    ' lookup throws. When sorting by this value, such wrappers come after any real
                    ' index.
                    Return Integer.MaxValue
                Else
                    Return Cmd.Parent.IndexOf(Cmd)
                End If

            Catch ex As Exception
            End Try

            Return Integer.MaxValue
        End Get
    End Property

    ''' <summary>
    ''' Returns the snapshot taken at construction, not the current state of the command.
    ''' </summary>
    Public ReadOnly Property IsFeature As Boolean Implements Command.IsFeature
        Get
            Return _IsFeature
        End Get
    End Property

    ''' <summary>
    ''' Feature, DIM, GP
    ''' </summary>
    Public ReadOnly Property IsCommandHasID As Boolean
        Get
            ' True when the Uid's ID is neither Nothing nor empty. Example: an ID of "PNT1" gives
            ' True, and "" gives False.
            If Not String.IsNullOrEmpty(ID) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Read-only view of the derived flag set in InitWrappedCommand.
    ''' </summary>
    Public ReadOnly Property IsESF As Boolean
        Get
            Return _IsESF
        End Get
    End Property

    ''' <summary>
    ''' Read-only view of the derived flag set in InitWrappedCommand.
    ''' </summary>
    Public ReadOnly Property IsFidesComment As Boolean
        Get
            Return _IsFidesComment
        End Get
    End Property

    Public ReadOnly Property Count As Integer Implements Command.Count
        Get
            ' Forwards directly to the command, so the result is the live count.
            Return Me.Cmd.Count
        End Get
    End Property

    Public ReadOnly Property Type As OBTYPE Implements Command.Type
        Get
            ' Converts the Uid's stored type to OBTYPE. The command itself is not asked.
            Return CType(Uid.Type, OBTYPE)
        End Get
    End Property

    ''' <summary>
    ''' Feature, DIM, GP
    ''' </summary>
    Public ReadOnly Property IsPresentInCollectionView As Boolean
        Get
            ' Uses the same test as IsCommandHasID: it is True exactly when ID is not empty.
            If Not String.IsNullOrEmpty(ID) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public Property TheoSurfaceVector As Vektor3
        Get
            ' Recomputed on every read from toolkit data or feature data. The result can be
            ' Nothing.
            Return GetTheoSurfaceVector()
        End Get
        Set(value As Vektor3)
            Throw New NotImplementedException()
        End Set
    End Property

    ''' <summary>
    ''' Returns the value of the expression GetSetting("Retract") as a double.
    ''' </summary>
    Public Function GetCurrentRetract() As Double
        ' NaN marks failure. A caller must test it with Double.IsNaN, because NaN never equals
        ' NaN.
        Dim retVal As Double = Double.NaN

        Dim conMeth As String = $"{ConstClassName} - {NameOf(GetCurrentRetract)}"
        Try
            ' The expression is solved against this command. On failure a warning is shown and NaN
            ' is returned.
            retVal = Me.Cmd.SolveExpression("GetSetting(""Retract"")").DoubleValue
        Catch ex As Exception
            MessageBox.Show(ex.Message, conMeth, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Returns the value of GetSetting("Prehit") as a double. It handles failures the same way
    ''' GetCurrentRetract does, returning NaN.
    ''' </summary>
    Public Function GetCurrentPrehit() As Double
        Dim retVal As Double = Double.NaN

        Dim conMeth As String = $"{ConstClassName} - {NameOf(GetCurrentPrehit)}"
        Try
            retVal = Me.Cmd.SolveExpression("GetSetting(""Prehit"")").DoubleValue
        Catch ex As Exception
            MessageBox.Show(ex.Message, conMeth, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Returns half of the value read from PROBEDATA("TDIAM"). Example: a value of 4.0 gives 2.0.
    ''' </summary>
    Public Function GetCurrentTheoProbeRad() As Double
        Dim retVal As Double = 0

        Dim conMeth As String = $"{ConstClassName} - {NameOf(GetCurrentTheoProbeRad)}"
        Try
            Dim varX As Variable = Me.Cmd.SolveExpression("PROBEDATA(""TDIAM"")")
            Dim vx = New ClsVariableWrapper(varX)
            retVal = varX.DoubleValue / 2

            ' A zero result is turned into an exception so that the warning dialog appears. The
            ' method still returns 0, which is also what it returns on any other failure.
            If retVal = 0 Then Throw New Exception("GetCurrentTheoProbeRad = 0")

        Catch ex As Exception
            MessageBox.Show(ex.Message, conMeth, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Reads PROBEDATA("ID") and returns it as a string through ClsVariableWrapper.
    ''' </summary>
    Public Function GetCurrentTipId() As String
        ' An empty string is returned when solving or converting fails, after the warning has been
        ' shown.
        Dim retVal As String = String.Empty

        Dim conMeth As String = $"{ConstClassName} - {NameOf(GetCurrentTipId)}"
        Try
            Dim varX As Variable = Me.Cmd.SolveExpression("PROBEDATA(""ID"")")
            Dim idName = New ClsVariableWrapper(varX)
            retVal = idName.StringValue

        Catch ex As Exception
            MessageBox.Show(ex.Message, conMeth, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Solves GETCOMMAND(60,"UP",1) against this command and wraps any command it returns.
    ''' </summary>
    Public Function GetCurrentTipCommand() As ClsCommandWrapper
        Dim retVal As ClsCommandWrapper = Nothing

        Dim conMeth As String = $"{ConstClassName} - {NameOf(GetCurrentTipCommand)}"
        Try
            Dim varX As Variable = Me.Cmd.SolveExpression("GETCOMMAND(60,""UP"",1)")
            Dim wrVar = New ClsVariableWrapper(varX)
            If Not wrVar.CommandValue Is Nothing Then
                ' The new wrapper is built without a Uid and without a Commands collection.
                retVal = New ClsCommandWrapper(wrVar.CommandValue)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, conMeth, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Builds the theoretical surface vector. ESF commands take priority and use their TheoVector
    ''' toolkit entries. Other features use the feature data. Any other command returns Nothing.
    ''' </summary>
    Public Function GetTheoSurfaceVector() As Vektor3
        Dim retVal As Vektor3 = Nothing

        Try
            If Me.IsESF Then

                ' The three components are stored as toolkit strings. CDbl parses them with the
                ' current culture, and any text that cannot be parsed falls through to the silent
                ' catch.
                Dim theoX As String = CStr(Cmd.GetToolkitData("TheoVector.X"))
                Dim theoY As String = CStr(Cmd.GetToolkitData("TheoVector.Y"))
                Dim theoZ As String = CStr(Cmd.GetToolkitData("TheoVector.Z"))
                retVal = New Vektor3(CDbl(theoX), CDbl(theoY), CDbl(theoZ))

            ElseIf Me.IsFeature Then

                ' A PointData object is created through COM to receive the vector.
                Dim feaPointerVector As PointData = TryCast(CreateObject("PCDLRN.PointData"), PointData)
                ' The data is requested relative to the part program's current alignment, so the
                ' same feature can give different I, J, K values under different alignments.
                Me.Cmd.FeatureCommand.GetData(feaPointerVector, CType(1, FDATA_TYPES), CType(2, FDATA_DATASET), CType(13, FDATA_COORDSYS), Me.Cmd.Parent.CurrentAlignment.ID, CType(0, ENUM_PLANE_TYPE))
                ' Only the I, J and K components of the returned data are used.
                retVal = New Vektor3(feaPointerVector.I, feaPointerVector.J, feaPointerVector.K)

            End If

        Catch ex As Exception
        End Try

        ' Errors are caught without a message here, so Nothing means either that the command has
        ' no vector or that reading it failed.
        Return retVal
    End Function

    ''' <summary>
    ''' Feature, DIM, GP (UID), COMMENT
    ''' </summary>
    Public Overrides Function ToString() As String

        ' Precedence: the Uid's own text first, then the ID, and finally the name of the command
        ' type.
        If Uid IsNot Nothing Then
            Return Uid.ToString
        ElseIf Not String.IsNullOrEmpty(ID) Then
            ' Formatting with the current culture copies the ID string unchanged.
            Return String.Format(CultureInfo.CurrentCulture, "{0}", ID)
        Else
            Return Type.ToString
        End If

    End Function

    ''' <summary>
    ''' Sets the part program's current arm to the arm this command belongs to, using the cached arm
    ''' flags. It returns True when the switch succeeds or no switch is needed, and False only when
    ''' an exception occurred.
    ''' </summary>
    Public Function ToggleArmEnvironmentToGrantReadWriteAccess(_PP As PartProgram) As Boolean
        Dim retVal As Boolean = False
        Try
            ' Master is checked first, then slave, then both. Example: for a slave-arm command
            ' while CurrentArm is 1, the first test fails because MasterArm is False, and the
            ' second sets CurrentArm to 2 and writes a trace line.
            If Me.MasterArm AndAlso _PP.CurrentArm <> 1 Then
                Trace.WriteLine($"Switch arm environment _PP.CurrentArm from {_PP.CurrentArm} to 1 (MasterArm) for feature {ID}")
                _PP.CurrentArm = 1
            ElseIf Me.SlaveArm AndAlso _PP.CurrentArm <> 2 Then
                Trace.WriteLine($"Switch arm environment _PP.CurrentArm from {_PP.CurrentArm} to 2 (SlaveArm) for feature {ID}")
                _PP.CurrentArm = 2
            ElseIf Me.BothArms AndAlso _PP.CurrentArm <> 1 Then
                If Debugger.IsAttached Then Debugger.Break()
                Trace.WriteLine($"Switch arm environment _PP.CurrentArm from {_PP.CurrentArm} to 1 (MasterArm) for feature {ID}")
                _PP.CurrentArm = 1
            End If

            ' This is reached also when no branch switched the arm, for example a master command
            ' while CurrentArm is already 1.
            retVal = True
        Catch ex As Exception

        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Two wrappers are equal when both halves of their Uid match. The wrapped command objects
    ''' themselves are not compared.
    ''' </summary>
    Public Overrides Function Equals(obj As Object) As Boolean
        Dim retVal As Boolean = False

        ' Nothing and objects that are not ClsCommandWrapper give False. Both wrappers need a Uid
        ' for the comparison to run.
        If TypeOf obj Is ClsCommandWrapper Then
            Dim toc As ClsCommandWrapper = DirectCast(obj, ClsCommandWrapper)

            retVal = (Me.Uid.Lo = toc.Uid.Lo AndAlso Me.Uid.Hi = toc.Uid.Hi)
        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Combines the Uid halves that Equals compares, so equal wrappers always produce the same
    ''' hash.
    ''' </summary>
    Public Overrides Function GetHashCode() As Integer
        Dim hash As Long = 179
        ' The arithmetic runs in Long, so multiplying by 27 cannot overflow. Mod keeps the value
        ' within Integer range before CInt. Example with part hashes 5 and 7: 179*27+5 = 4838,
        ' then 4838*27+7 = 130633.
        hash = (hash * 27 + Uid.Lo.GetHashCode()) Mod Integer.MaxValue
        hash = (hash * 27 + Uid.Hi.GetHashCode()) Mod Integer.MaxValue
        Return CInt(hash)
    End Function

#Region "Command"
    ''' <summary>
    ''' The members in this region forward to the wrapped command. Unless a member tests Cmd first,
    ''' it needs a wrapped command.
    ''' </summary>
    Public Function [Next]() As Boolean Implements Command.Next
        Return Me.Cmd.Next()
    End Function

    Public Function Prev() As Boolean Implements Command.Prev
        Return Me.Cmd.Prev()
    End Function

    Public Sub Remove() Implements Command.Remove
        ' Does nothing when no command is wrapped, instead of failing.
        If Not Me.Cmd Is Nothing Then Me.Cmd.Remove()
    End Sub

    Public Function Dialog() As Boolean Implements Command.Dialog
        Return Me.Cmd.Dialog()
    End Function

    Public Function Item(Num As Integer) As Command Implements Command.Item
        Return Me.Cmd.Item(Num)
    End Function

    Public Function Dialog2(ByRef DialogObject As PCDLRN.DmisDialog) As Boolean Implements Command.Dialog2
        Return Me.Cmd.Dialog2(DialogObject)
    End Function

    Public Function SetExpression(Expression As String, FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean Implements Command.SetExpression
        ' Uses the base Command member directly, which is the same object that Cmd returns.
        Return Me.Command.SetExpression(Expression, FieldType, TypeIndex)
    End Function

    Public Function GetExpression(FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer) As String Implements Command.GetExpression
        Return Me.Cmd.GetExpression(FieldType, TypeIndex)
    End Function

    Public Sub RemoveExpression(FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer) Implements Command.RemoveExpression
        Me.Cmd.RemoveExpression(FieldType, TypeIndex)
    End Sub

    Public Function EXECUTE() As Boolean Implements Command.EXECUTE
        Return Me.Cmd.EXECUTE()
    End Function

    Public Sub Mark() Implements Command.Mark
        Me.Cmd.Mark()
    End Sub

    Public Function GetText(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As String Implements Command.GetText
        Return Me.Command.GetText(DataType, TypeIndex)
    End Function

    Public Function PutText(NewVal As String, DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean Implements Command.PutText
        Return Me.Command.PutText(NewVal, DataType, TypeIndex)
    End Function

    Public Sub ReDraw() Implements Command.ReDraw
        Me.Cmd.ReDraw()
    End Sub

    Public Sub GetUniqueID(ByRef HiPart As Integer, ByRef LoPart As Integer) Implements Command.GetUniqueID
        ' With no wrapped command there is no Uid to report, so this throws instead of leaving
        ' HiPart and LoPart unchanged.
        If Not Me.Cmd Is Nothing Then
            Me.Cmd.GetUniqueID(HiPart, LoPart)
        Else
            Throw New Exception($"Cmd IsNot Nothing in {ConstClassName} - {NameOf(GetUniqueID)}()")
        End If
    End Sub

    Public Function IsExpressionValid(Expression As String) As Boolean Implements Command.IsExpressionValid
        Return Me.Cmd.IsExpressionValid(Expression)
    End Function

    Public Function SolveExpression(Expression As String) As Variable Implements Command.SolveExpression
        Return Me.Command.SolveExpression(Expression)
    End Function

    Public Function GetToggleString(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As String Implements Command.GetToggleString
        Return Me.Cmd.GetToggleString(DataType, TypeIndex)
    End Function

    Public Function SetSlaveArm() As Boolean Implements Command.SetSlaveArm
        Return Me.Cmd.SetSlaveArm()
    End Function

    Public Function SetMasterArm() As Boolean Implements Command.SetMasterArm
        Return Me.Cmd.SetMasterArm()
    End Function

    Public Function SetBothArms() As Boolean Implements Command.SetBothArms
        Return Me.Cmd.SetBothArms()
    End Function

    Public Function SetToggleString(ToggleIndex As Integer, DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean Implements Command.SetToggleString
        Return Me.Cmd.SetToggleString(ToggleIndex, DataType, TypeIndex)
    End Function

    Public Function OptimizedSolveExpression(Expression As String) As Variable Implements Command.OptimizedSolveExpression
        Return Me.Cmd.OptimizedSolveExpression(Expression)
    End Function

    Public Function OptimizedSetExpression(Expression As String, FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean Implements Command.OptimizedSetExpression
        Return Me.Cmd.OptimizedSetExpression(Expression, FieldType, TypeIndex)
    End Function

    Public Sub CadPointerAdd(sNewValue As String) Implements Command.CadPointerAdd
        Me.Cmd.CadPointerAdd(sNewValue)
    End Sub

    Public Function CadPointerRemove(index As Integer) As String Implements Command.CadPointerRemove
        Return Me.Cmd.CadPointerRemove(index)
    End Function

    Public Sub UpdateDimensionNominals(UpdateObjectText As Boolean) Implements Command.UpdateDimensionNominals
        Me.Cmd.UpdateDimensionNominals(UpdateObjectText)
    End Sub

    ''' <summary>
    ''' Forwards when a command is wrapped. Otherwise it throws NotImplementedException.
    ''' </summary>
    Public Function GetToolkitData(sToolkitKey As String) As Object Implements Command.GetToolkitData
        If Not Me.Cmd Is Nothing Then
            Return Me.Cmd.GetToolkitData(sToolkitKey)
        Else
            Throw New NotImplementedException
        End If
    End Function

    Public Function PutToolkitData(Value As Object, sToolkitKey As String) As Boolean Implements Command.PutToolkitData
        Dim retVal As Boolean = False

        Try
            ' A Nothing value is rejected with False before the command is called.
            If Value Is Nothing Then Return False
            retVal = Me.Cmd.PutToolkitData(Value, sToolkitKey)

        Catch ex As Exception
            ' The caption includes the ID, so a failure can be traced to the command that caused
            ' it.
            MessageBox.Show(ex.Message, $"{ConstClassName} - {NameOf(PutToolkitData)}  ({ID})", MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try

        Return retVal
    End Function

    Public Function ToggleCommandType(MinorWordOrToggleIndex As Object) As Command Implements Command.ToggleCommandType
        Return Me.Cmd.ToggleCommandType(MinorWordOrToggleIndex)
    End Function

    Public Function RemoveBundleInstance(StationIndex As Integer) As Boolean Implements Command.RemoveBundleInstance
        Return Me.Cmd.RemoveBundleInstance(StationIndex)
    End Function

    Public Function GetBundleInstance(StationIndex As Integer) As Command Implements Command.GetBundleInstance
        Return Me.Cmd.GetBundleInstance(StationIndex)
    End Function

    Public Function AddBundleInstance(StationIndex As Integer) As Boolean Implements Command.AddBundleInstance
        Return Me.Cmd.AddBundleInstance(StationIndex)
    End Function

    Public Function CreateBundleFeatures() As Boolean Implements Command.CreateBundleFeatures
        Return Me.Cmd.CreateBundleFeatures()
    End Function

    Public Function IsBundledCommand() As Boolean Implements Command.IsBundledCommand
        Return Me.Cmd.IsBundledCommand()
    End Function

    ''' <summary>
    ''' Returns the command's Compute result. If the call throws, it shows a warning and returns
    ''' False.
    ''' </summary>
    Public Function Compute() As Boolean Implements Command.Compute
        Dim retVal As Boolean = False

        Try
            retVal = Me.Cmd.Compute()

        Catch ex As Exception
            MessageBox.Show(ex.Message, String.Format(CultureInfo.CurrentUICulture, "{0} - {1}", ConstClassName, NameOf(Compute)), MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try

        Return retVal
    End Function

    Public Function SetExpressionEx(Expression As String, FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean Implements Command.SetExpressionEx
        Return Me.Cmd.SetExpressionEx(Expression, FieldType, TypeIndex, Content)
    End Function

    Public Function GetExpressionEx(FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As String Implements Command.GetExpressionEx
        Return Me.Cmd.GetExpressionEx(FieldType, TypeIndex, Content)
    End Function

    Public Sub RemoveExpressionEx(FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) Implements Command.RemoveExpressionEx
        Me.Cmd.RemoveExpressionEx(FieldType, TypeIndex, Content)
    End Sub

    Public Function GetTextEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As String Implements Command.GetTextEx
        Return Me.Command.GetTextEx(DataType, TypeIndex, Content)
    End Function

    Public Function PutTextEx(NewVal As String, DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean Implements Command.PutTextEx
        Return Me.Command.PutTextEx(NewVal, DataType, TypeIndex, Content)
    End Function

    Public Function GetToggleStringEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As String Implements Command.GetToggleStringEx
        Return Me.Cmd.GetToggleStringEx(DataType, TypeIndex, Content)
    End Function

    Public Function SetToggleStringEx(ToggleIndex As Integer, DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean Implements Command.SetToggleStringEx
        Return Me.Cmd.SetToggleStringEx(ToggleIndex, DataType, TypeIndex, Content)
    End Function

    Public Function OptimizedSetExpressionEx(Expression As String, FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean Implements Command.OptimizedSetExpressionEx
        Return Me.Cmd.OptimizedSetExpressionEx(Expression, FieldType, TypeIndex, Content)
    End Function

#End Region

#Region "Digital Thread"

    ''' <summary>
    ''' The digital-thread members forward unchanged to the wrapped command.
    ''' </summary>
    Public Function GetDigitalThreadIDForCharacteristic() As PCDLRN.DigitalThreadID Implements Command.GetDigitalThreadIDForCharacteristic
        Return Cmd.GetDigitalThreadIDForCharacteristic()
    End Function

    Public Function SetDigitalThreadIDForCharacteristic(CharacteristicID As PCDLRN.DigitalThreadID) As Boolean Implements Command.SetDigitalThreadIDForCharacteristic
        Return Cmd.SetDigitalThreadIDForCharacteristic(CharacteristicID)
    End Function

    Public Function GetDigitalThreadIDForFeatureByCharacteristic(CharacteristicID As PCDLRN.DigitalThreadID) As PCDLRN.DigitalThreadID Implements Command.GetDigitalThreadIDForFeatureByCharacteristic
        Return Cmd.GetDigitalThreadIDForFeatureByCharacteristic(CharacteristicID)
    End Function

    Public Function SetDigitalThreadIDForFeatureByCharacteristic(FeatureID As PCDLRN.DigitalThreadID, CharacteristicID As PCDLRN.DigitalThreadID) As Boolean Implements Command.SetDigitalThreadIDForFeatureByCharacteristic
        Return Cmd.SetDigitalThreadIDForFeatureByCharacteristic(FeatureID, CharacteristicID)
    End Function

    Public Function GetDigitalThreadIDForCharacteristicFeatureSegment(FeatureIndex As Integer, SegmentIndex As Integer) As PCDLRN.DigitalThreadID Implements Command.GetDigitalThreadIDForCharacteristicFeatureSegment
        Return Cmd.GetDigitalThreadIDForCharacteristicFeatureSegment(FeatureIndex, SegmentIndex)
    End Function

    Public Function SetDigitalThreadIDForCharacteristicFeatureSegment(FeatureIndex As Integer, SegmentIndex As Integer, CharacteristicID As PCDLRN.DigitalThreadID) As Boolean Implements Command.SetDigitalThreadIDForCharacteristicFeatureSegment
        Return Cmd.SetDigitalThreadIDForCharacteristicFeatureSegment(FeatureIndex, SegmentIndex, CharacteristicID)
    End Function

    Public Function GetDigitalThreadIDForMultiSegmentCharacteristic() As PCDLRN.DigitalThreadIDArray Implements Command.GetDigitalThreadIDForMultiSegmentCharacteristic
        Return Cmd.GetDigitalThreadIDForMultiSegmentCharacteristic()
    End Function

    Public Function GetDigitalThreadIDsForFeature() As PCDLRN.DigitalThreadIDPairArray Implements Command.GetDigitalThreadIDsForFeature
        Return Cmd.GetDigitalThreadIDsForFeature()
    End Function

#End Region

#Region "Properties"
    ''' <summary>
    ''' The properties below forward live to the command, except the Is... and arm flags, which
    ''' return the values cached at construction.
    ''' </summary>
    Public ReadOnly Property Application As PCDLRN.Application Implements Command.Application
        Get
            Return Me.Cmd.Application
        End Get
    End Property

    Public ReadOnly Property Parent As Commands Implements Command.Parent
        Get
            Return Me.Cmd.Parent
        End Get
    End Property

    Public ReadOnly Property AlignmentCommand As AlignCmnd Implements Command.AlignmentCommand
        Get
            Return Me.Cmd.AlignmentCommand
        End Get
    End Property

    Public ReadOnly Property DimensionCommand As DimensionCmd Implements Command.DimensionCommand
        Get
            Return Me.Cmd.DimensionCommand
        End Get
    End Property

    Public ReadOnly Property ModalCommand As ModalCmd Implements Command.ModalCommand
        Get
            Return Me.Cmd.ModalCommand
        End Get
    End Property

    Public ReadOnly Property MoveCommand As MoveCmd Implements Command.MoveCommand
        Get
            Return Me.Cmd.MoveCommand
        End Get
    End Property

    Public ReadOnly Property FlowControlCommand As FlowControlCmd Implements Command.FlowControlCommand
        Get
            Return Me.Cmd.FlowControlCommand
        End Get
    End Property

    Public ReadOnly Property Feature As ENUM_FEATURE_TYPES Implements Command.Feature
        Get
            Return Me.Cmd.Feature
        End Get
    End Property

    Public ReadOnly Property FeatureCommand As FeatCmd Implements Command.FeatureCommand
        Get
            Return Me.Cmd.FeatureCommand
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when reading BladeScanCommand throws on the wrapped command.
    ''' </summary>
    Public ReadOnly Property BladeScanCommand As BladeScanCommand Implements Command.BladeScanCommand
        Get
            Try
                Return Me.Cmd.BladeScanCommand
            Catch ex As Exception
            End Try

            Return Nothing
        End Get
    End Property

    Public ReadOnly Property BasicScanCommand As PCDLRN.IBasicScan Implements PCDLRN.Command.BasicScanCommand
        Get
            ' Forwards directly, without the exception guard that BladeScanCommand has.
            Return Me.Cmd.BasicScanCommand
        End Get
    End Property

    Public ReadOnly Property IsAlignment As Boolean Implements Command.IsAlignment
        Get
            ' Returns the value cached at construction.
            Return _IsAlignment
        End Get
    End Property

    Public ReadOnly Property IsBasicScan As Boolean Implements Command.IsBasicScan
        Get
            Return _IsBasicScan
        End Get
    End Property

    Public ReadOnly Property IsBlade As Boolean Implements Command.IsBlade
        Get
            Return _IsBlade
        End Get
    End Property

    Public ReadOnly Property IsDimension As Boolean Implements Command.IsDimension
        Get

            Return _IsDimension
        End Get
    End Property

    Public ReadOnly Property IsFlowControl As Boolean Implements Command.IsFlowControl
        Get
            Return _IsFlowControl
        End Get
    End Property

    Public ReadOnly Property IsModal As Boolean Implements Command.IsModal
        Get
            Return _IsModal
        End Get
    End Property

    Public ReadOnly Property IsMove As Boolean Implements Command.IsMove
        Get
            Return _IsMove
        End Get
    End Property

    ''' <summary>
    ''' Marked is live: reading and writing go straight to the command.
    ''' </summary>
    Public Property Marked As Boolean Implements Command.Marked
        Get
            Return Me.Cmd.Marked
        End Get
        Set(value As Boolean)
            Me.Cmd.Marked = value
        End Set
    End Property

    Public ReadOnly Property CalibrationCommand As Calibration Implements Command.CalibrationCommand
        Get
            Return Me.Cmd.CalibrationCommand
        End Get
    End Property

    Public ReadOnly Property IsCalibration As Boolean Implements Command.IsCalibration
        Get
            Return _IsCalibration
        End Get
    End Property

    Public ReadOnly Property AttachCommand As Attach Implements Command.AttachCommand
        Get
            Return Me.Cmd.AttachCommand
        End Get
    End Property

    Public ReadOnly Property IsAttach As Boolean Implements Command.IsAttach
        Get
            Return _IsAttach
        End Get
    End Property

    Public ReadOnly Property ExternalCommand As ExternalCommand Implements Command.ExternalCommand
        Get
            Return Me.Cmd.ExternalCommand
        End Get
    End Property

    Public ReadOnly Property IsExternalCommand As Boolean Implements Command.IsExternalCommand
        Get
            Return _IsExternalCommand
        End Get
    End Property

    Public ReadOnly Property OptionProbeCommand As OPTIONPROBE Implements Command.OptionProbeCommand
        Get
            Return Me.Cmd.OptionProbeCommand
        End Get
    End Property

    Public ReadOnly Property IsOptionProbe As Boolean Implements Command.IsOptionProbe
        Get
            Return _IsOptionProbe
        End Get
    End Property

    Public ReadOnly Property LeapfrogCommand As LEAPFROG Implements Command.LeapfrogCommand
        Get
            Return Me.Cmd.LeapfrogCommand
        End Get
    End Property

    Public ReadOnly Property IsLeapfrog As Boolean Implements Command.IsLeapfrog
        Get
            Return _IsLeapfrog
        End Get
    End Property

    Public ReadOnly Property OptMotionCommand As OptMotion Implements Command.OptMotionCommand
        Get
            Return Me.Cmd.OptMotionCommand
        End Get
    End Property

    Public ReadOnly Property IsOptMotion As Boolean Implements Command.IsOptMotion
        Get
            Return _IsOptMotion
        End Get
    End Property

    Public ReadOnly Property ArrayIndexCommand As ArrayIndex Implements Command.ArrayIndexCommand
        Get
            Return Me.Cmd.ArrayIndexCommand
        End Get
    End Property

    Public ReadOnly Property IsArrayIndex As Boolean Implements Command.IsArrayIndex
        Get
            Return _IsArrayIndex
        End Get
    End Property

    Public ReadOnly Property FileIOCommand As PCDLRN.FileIO Implements Command.FileIOCommand
        Get
            Return Me.Cmd.FileIOCommand
        End Get
    End Property

    Public ReadOnly Property IsFileIOCommand As Boolean Implements Command.IsFileIOCommand
        Get
            Return _IsFileIOCommand
        End Get
    End Property

    Public ReadOnly Property TempCompCommand As TempComp Implements Command.TempCompCommand
        Get
            Return Me.Cmd.TempCompCommand
        End Get
    End Property

    Public ReadOnly Property IsTempComp As Boolean Implements Command.IsTempComp
        Get
            Return _IsTempComp
        End Get
    End Property

    Public ReadOnly Property DisplayMetaFileCommand As DispMetaFile Implements Command.DisplayMetaFileCommand
        Get
            Return Me.Cmd.DisplayMetaFileCommand
        End Get
    End Property

    Public ReadOnly Property IsDisplayMetaFile As Boolean Implements Command.IsDisplayMetaFile
        Get
            Return _IsDisplayMetaFile
        End Get
    End Property

    Public ReadOnly Property CommentCommand As Comment Implements Command.CommentCommand
        Get
            Return Me.Cmd.CommentCommand
        End Get
    End Property

    Public ReadOnly Property IsComment As Boolean Implements Command.IsComment
        Get
            Return _IsComment
        End Get
    End Property

    Public ReadOnly Property StatisticCommand As STATISTICS Implements Command.StatisticCommand
        Get
            Return Me.Cmd.StatisticCommand
        End Get
    End Property

    Public ReadOnly Property IsStatistic As Boolean Implements Command.IsStatistic
        Get
            Return _IsStatistic
        End Get
    End Property

    Public ReadOnly Property TraceFieldCommand As TRACEFIELD Implements Command.TraceFieldCommand
        Get
            Return Me.Cmd.TraceFieldCommand
        End Get
    End Property

    Public ReadOnly Property IsTraceField As Boolean Implements Command.IsTraceField
        Get
            Return _IsTraceField
        End Get
    End Property

    Public ReadOnly Property ActiveTipCommand As ActiveTip Implements Command.ActiveTipCommand
        Get
            Return Me.Cmd.ActiveTipCommand
        End Get
    End Property

    Public ReadOnly Property IsActiveTip As Boolean Implements Command.IsActiveTip
        Get
            Return _IsActiveTip
        End Get
    End Property

    Public ReadOnly Property LoadProbeCommand As LoadProbe Implements Command.LoadProbeCommand
        Get
            Return Me.Cmd.LoadProbeCommand
        End Get
    End Property

    Public ReadOnly Property IsLoadProbe As Boolean Implements Command.IsLoadProbe
        Get
            Return _IsLoadProbe
        End Get
    End Property

    Public ReadOnly Property DimFormatCommand As DimFormat Implements Command.DimFormatCommand
        Get
            Return Me.Cmd.DimFormatCommand
        End Get
    End Property

    Public ReadOnly Property IsDimFormat As Boolean Implements Command.IsDimFormat
        Get
            Return _IsDimFormat
        End Get
    End Property

    Public ReadOnly Property DimInfoCommand As DimInfo Implements Command.DimInfoCommand
        Get
            Return Me.Cmd.DimInfoCommand
        End Get
    End Property

    Public ReadOnly Property IsDimInfo As Boolean Implements Command.IsDimInfo
        Get
            Return _IsDimInfo
        End Get
    End Property

    Public ReadOnly Property LoadMachineCommand As LoadMachine Implements Command.LoadMachineCommand
        Get
            Return Me.Cmd.LoadMachineCommand
        End Get
    End Property

    Public ReadOnly Property IsLoadMachine As Boolean Implements Command.IsLoadMachine
        Get
            Return _IsLoadMachine
        End Get
    End Property

    Public ReadOnly Property ScanCommand As PCDLRN.IBasicScan Implements PCDLRN.Command.ScanCommand
        Get
            Return Me.Cmd.ScanCommand
        End Get
    End Property

    Public ReadOnly Property IsScan As Boolean Implements Command.IsScan
        Get
            Return _IsScan
        End Get
    End Property

    Public ReadOnly Property IsHit As Boolean Implements Command.IsHit
        Get
            Return _IsHit
        End Get
    End Property

    Public ReadOnly Property IsMeasuredFeature As Boolean Implements Command.IsMeasuredFeature
        Get
            Return _IsMeasuredFeature
        End Get
    End Property

    ''' <summary>
    ''' Unlike the other category flags, this reads the command live, so _IsConstructedFeature is
    ''' filled but never returned.
    ''' </summary>
    Public ReadOnly Property IsConstructedFeature As Boolean Implements PCDLRN.Command.IsConstructedFeature
        Get
            Return Me.Cmd.IsConstructedFeature
        End Get
    End Property

    Public ReadOnly Property IsDCCFeature As Boolean Implements Command.IsDCCFeature
        Get
            Return _IsDCCFeature
        End Get
    End Property

    ''' <summary>
    ''' Returns the cached value. ToggleArmEnvironmentToGrantReadWriteAccess relies on this together
    ''' with MasterArm and BothArms.
    ''' </summary>
    Public ReadOnly Property SlaveArm As Boolean Implements Command.SlaveArm
        Get
            Return _SlaveArm
        End Get
    End Property

    Public Property ShowIDOnCad As Boolean Implements Command.ShowIDOnCad
        Get
            Return Me.Cmd.ShowIDOnCad
        End Get
        Set(value As Boolean)
            Me.Cmd.ShowIDOnCad = value
        End Set
    End Property

    Public Property CopyMeasToNom As Boolean Implements Command.CopyMeasToNom
        Get
            Return Me.Cmd.CopyMeasToNom
        End Get
        Set(value As Boolean)
            Me.Cmd.CopyMeasToNom = value
        End Set
    End Property

    Public ReadOnly Property TypeDescription As String Implements Command.TypeDescription
        Get
            Return Me.Cmd.TypeDescription
        End Get
    End Property

    Public ReadOnly Property DataTypes As DataTypes Implements Command.DataTypes
        Get
            Return Me.Cmd.DataTypes
        End Get
    End Property

    Public ReadOnly Property MasterArm As Boolean Implements Command.MasterArm
        Get
            Return _MasterArm
        End Get
    End Property

    Public ReadOnly Property BothArms As Boolean Implements Command.BothArms
        Get
            Return _BothArms
        End Get
    End Property

    Public Property RecalculateINOUT As Boolean Implements Command.RecalculateINOUT
        Get
            Return Me.Cmd.RecalculateINOUT
        End Get
        Set(value As Boolean)
            Me.Cmd.RecalculateINOUT = value
        End Set
    End Property

    Public Property HasBreakpoint As Boolean Implements Command.HasBreakpoint
        Get
            Return Me.Cmd.HasBreakpoint
        End Get
        Set(value As Boolean)
            Me.Cmd.HasBreakpoint = value
        End Set
    End Property

    Public Property IPuid As String Implements Command.IPuid
        Get
            Return Me.Cmd.IPuid
        End Get
        Set(value As String)
            Me.Cmd.IPuid = value
        End Set
    End Property

    Public Property CadPointerCount As Integer Implements Command.CadPointerCount
        Get
            Return Me.Cmd.CadPointerCount
        End Get
        Set(value As Integer)
            Me.Cmd.CadPointerCount = value
        End Set
    End Property

    Public Property ItemIndex As Integer Implements Command.ItemIndex
        Get
            Return Me.Cmd.ItemIndex
        End Get
        Set(value As Integer)
            Me.Cmd.ItemIndex = value
        End Set
    End Property

    Public ReadOnly Property Skipped As Boolean Implements Command.Skipped
        Get
            Return Me.Cmd.Skipped
        End Get
    End Property

    Public Property TracksErrors As Boolean Implements Command.TracksErrors
        Get
            Return Me.Cmd.TracksErrors
        End Get
        Set(value As Boolean)
            Me.Cmd.TracksErrors = value
        End Set
    End Property

    Public ReadOnly Property MissedHit As Boolean Implements Command.MissedHit
        Get
            Return Me.Cmd.MissedHit
        End Get
    End Property

    Public ReadOnly Property UnexpectedHit As Boolean Implements Command.UnexpectedHit
        Get
            Return Me.Cmd.UnexpectedHit
        End Get
    End Property

    Public Property ExpectsMiss As Boolean Implements Command.ExpectsMiss
        Get
            Return Me.Cmd.ExpectsMiss
        End Get
        Set(value As Boolean)
            Me.Cmd.ExpectsMiss = value
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 when reading SlotType throws on the wrapped command.
    ''' </summary>
    Public ReadOnly Property SlotType As Integer Implements Command.SlotType
        Get
            Try
                Return Me.Cmd.SlotType
            Catch ex As Exception
            End Try

            Return 0
        End Get
    End Property

    Public ReadOnly Property DimensionEndCommand As DimensionCmd Implements Command.DimensionEndCommand
        Get
            Return Me.Cmd.DimensionEndCommand
        End Get
    End Property

    Public Property UserDefinedUniqueID As Integer Implements Command.UserDefinedUniqueID
        Get
            Return Me.Cmd.UserDefinedUniqueID
        End Get
        Set(value As Integer)
            Me.Cmd.UserDefinedUniqueID = value
        End Set
    End Property

    Public ReadOnly Property IsToolkitCommand As Boolean Implements Command.IsToolkitCommand
        Get
            Return _IsToolkitCommand
        End Get
    End Property

    Public ReadOnly Property ToolkitInternalCommands As ToolkitInternalCommands Implements Command.ToolkitInternalCommands
        Get
            Return Me.Cmd.ToolkitInternalCommands
        End Get
    End Property

    Public ReadOnly Property DisplayID As String Implements Command.DisplayID
        Get
            Return Me.Cmd.DisplayID
        End Get
    End Property

    Public ReadOnly Property Strategies As Strategies Implements Command.Strategies
        Get
            Return Me.Cmd.Strategies
        End Get
    End Property

    Public ReadOnly Property IsFCFCommand As Boolean Implements Command.IsFCFCommand
        Get
            Return _IsFCFCommand
        End Get
    End Property

    Public ReadOnly Property FCFCommand As FCFCommand Implements Command.FCFCommand
        Get
            Return Me.Cmd.FCFCommand
        End Get
    End Property

    Public ReadOnly Property IsToleranceCommand As Boolean Implements Command.IsToleranceCommand
        Get
            Return _IsToleranceCommand
        End Get
    End Property

    Public ReadOnly Property ToleranceCommand As ToleranceCommand Implements Command.ToleranceCommand
        Get
            Return Me.Cmd.ToleranceCommand
        End Get
    End Property

    Public ReadOnly Property ToolkitParentCommand As Command Implements Command.ToolkitParentCommand
        Get
            Return Me.Cmd.ToolkitParentCommand
        End Get
    End Property

    Public ReadOnly Property CommandGUIDString As String Implements Command.CommandGUIDString
        Get
            Return Me.Cmd.CommandGUIDString
        End Get
    End Property

    ''' <summary>
    ''' Indexed pass-through. Index checking is left to the command.
    ''' </summary>
    Public Property CadPointer(index As Integer) As String Implements Command.CadPointer
        Get
            Return Me.Cmd.CadPointer(index)
        End Get
        Set(value As String)
            Me.Cmd.CadPointer(index) = value
        End Set
    End Property

    ''' <summary>
    ''' The parameterised read-only properties from here on forward their arguments unchanged to the
    ''' command.
    ''' </summary>
    Public ReadOnly Property GetFieldValue(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Object Implements Command.GetFieldValue
        Get
            Return Me.Cmd.GetFieldValue(DataType, TypeIndex)
        End Get
    End Property

    Public ReadOnly Property HasField(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Boolean Implements Command.HasField
        Get
            Return Me.Cmd.HasField(DataType, TypeIndex)
        End Get
    End Property

    Public ReadOnly Property GetToggleValue(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Integer Implements Command.GetToggleValue
        Get
            Return Me.Cmd.GetToggleValue(DataType, TypeIndex)
        End Get
    End Property

    Public ReadOnly Property GetDataTypeCount(DataType As ENUM_FIELD_TYPES) As Integer Implements Command.GetDataTypeCount
        Get
            Return Me.Cmd.GetDataTypeCount(DataType)
        End Get
    End Property

    Public ReadOnly Property GetDataTypeCountUniqueIndex(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Integer Implements Command.GetDataTypeCountUniqueIndex
        Get
            Return Me.Cmd.GetDataTypeCountUniqueIndex(DataType, TypeIndex)
        End Get
    End Property

    Public ReadOnly Property GetFieldValueEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Object Implements Command.GetFieldValueEx
        Get
            Return Me.Cmd.GetFieldValueEx(DataType, TypeIndex, Content)
        End Get
    End Property

    Public ReadOnly Property HasFieldEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Boolean Implements Command.HasFieldEx
        Get
            Return Me.Cmd.HasFieldEx(DataType, TypeIndex, Content)
        End Get
    End Property

    Public ReadOnly Property GetToggleValueEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Integer Implements Command.GetToggleValueEx
        Get
            Return Me.Cmd.GetToggleValueEx(DataType, TypeIndex, Content)
        End Get
    End Property

    Public ReadOnly Property GetDataTypeCountUniqueIndexEx(DataType As ENUM_FIELD_TYPES, TypeIndex As Integer, Content As String) As Integer Implements Command.GetDataTypeCountUniqueIndexEx
        Get
            Return Me.Cmd.GetDataTypeCountUniqueIndexEx(DataType, TypeIndex, Content)
        End Get
    End Property

    Public ReadOnly Property GetDataTypeCountEx(DataType As ENUM_FIELD_TYPES, Content As String) As Integer Implements Command.GetDataTypeCountEx
        Get
            Return Me.Cmd.GetDataTypeCountEx(DataType, Content)
        End Get
    End Property

    ''' <summary>
    ''' Returns the raw neighbouring command, not a wrapper.
    ''' </summary>
    Public Function GetNext() As Command Implements Command.GetNext
        Return Me.Cmd.GetNext()
    End Function

    Public Function GetPrev() As Command Implements Command.GetPrev
        Return Me.Cmd.GetPrev()
    End Function

    ''' <summary>
    ''' Raises PropertyChanged with this wrapper as sender. It is Overridable, so derived classes
    ''' can extend it.
    ''' </summary>
    Protected Overridable Sub OnPropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

#End Region
#End Region

End Class
