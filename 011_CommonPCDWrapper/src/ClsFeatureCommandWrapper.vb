' Wraps one PCDLRN feature command, found through a ClsUID, and exposes its data in two ways: as
' PCDLRN calls passed straight through, and as values cached when the wrapper is built. The
' constructor picks at most one helper object by command type (ClsMeasuredFeature, ClsESFFeature
' or ClsConstructedFeature) and then runs InitProperties. InitProperties fills TheoCenter,
' TheoVector and the auto-move fields, either from the ESF helper or from the command itself.
' ComputePrehitMove and ComputeRetractMove read only those cached fields, so they give meaningful
' points only after InitProperties has succeeded. Most other members look up Command again through
' uid on every access and forward to its FeatureCommand. FindFeatureLocationEndDimensionCommand
' walks forward through the program from this feature.
Imports Common.Math.SOLLETIX
Imports Common.CommonEnumerations
Imports Common.BasisKlassen
Imports PCDLRN
Imports PCDLRN.FCMDTYPES

''' <summary>
''' Inherits FeatCmd but declares its members with Overloads, which hides the base members of the
''' same signature. Calls made through a ClsFeatureCommandWrapper reference reach these versions,
''' while calls through a FeatCmd-typed reference reach the base members.
''' </summary>
Public Class ClsFeatureCommandWrapper
    Inherits FeatCmd
    Private Const ConstClassName = "ClsFeatureCommandWrapper"
    ''' <summary>
    ''' Leaves uid unset, so uid must be assigned before Command or any forwarding member is used.
    ''' InitProperties is not run here either, so TheoCenter, TheoVector and the auto-move fields
    ''' keep their defaults until it is called.
    ''' </summary>
    Sub New()

    End Sub

    Public Sub New(ByRef _uid As ClsUID)
        Const _ConstFunctionName As String = "Sub New()"
        Dim _sFunctionInfoString = $"{ConstClassName} - {_ConstFunctionName}"

        Try
            ' uid is assigned first because Command, used in the Select below, looks the command
            ' up through it.
            uid = _uid

            ' Command type 202 gets a measured-feature helper. 597 marks a generic feature, and
            ' also a generic line when its feature type is 4. 32000 is checked for ESF. Any other
            ' type gets a constructed-feature helper only when IsConstructedFeature is true.
            Select Case Command.Type
                Case CType(202, OBTYPE)
                    MeasuredFeature = New ClsMeasuredFeature(_uid)

                Case CType(597, OBTYPE)
                    IsGenericFeature = True
                    If Command.Feature = CType(4, ENUM_FEATURE_TYPES) Then
                        IsGenericLine = True
                    End If

                Case CType(32000, OBTYPE)
                    ' Reads the toolkit data stored under "VWMP" on the command. Only a value
                    ' starting with "VW" marks the feature as ESF; a 32000 command without that
                    ' prefix goes through InitProperties' non-ESF branch.
                    Dim _vwmp = CStr(CType(Me.uid.FindCommandFromUid(), ICommand).GetToolkitData("VWMP"))
                    If _vwmp.StartsWith("VW") Then
                        IsESF = True
                        ESFFeature = New ClsESFFeature(_uid)
                    End If

                Case Else
                    If Command.IsConstructedFeature Then
                        wConstructedFeature = New ClsConstructedFeature(_uid)
                    End If
            End Select

            ' Runs last so that IsESF and ESFFeature are already set when InitProperties decides
            ' which source to read.
            InitProperties()

        Catch ex As Exception
            ' Errors in this block are shown in a message box rather than thrown, so the caller
            ' still gets a wrapper that may be only partly set up, for example with no helper
            ' object and default cached values.
            System.Windows.MessageBox.Show(ex.Message, _sFunctionInfoString, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Every Command access goes through this key, so assigning a different ClsUID points all
    ''' forwarding members at another command at once.
    ''' </summary>
    Public Property uid As ClsUID

    ''' <summary>
    ''' Looks the command up again through uid on every read instead of caching it, so each
    ''' forwarding member does its own lookup. ID, FeatureComment and
    ''' FindFeatureLocationEndDimensionCommand check the result for Nothing; the other forwarding
    ''' members do not, and member access on a Nothing command throws.
    ''' </summary>
    Public ReadOnly Property Command As PCDLRN.Command
        Get
            Return uid.FindCommandFromUid()
        End Get
    End Property

    ''' <summary>
    ''' Assigned only by the constructor for command type 202; otherwise it stays Nothing.
    ''' </summary>
    Public Property MeasuredFeature As ClsMeasuredFeature

    ''' <summary>
    ''' Assigned together with IsESF = True. InitProperties takes its auto-move values and nominals
    ''' from here whenever IsESF is True.
    ''' </summary>
    Public Property ESFFeature As ClsESFFeature

    ''' <summary>
    ''' Assigned only when the constructor's Case Else finds IsConstructedFeature true.
    ''' </summary>
    Public Property wConstructedFeature As ClsConstructedFeature

    ''' <summary>
    ''' Both flags are set only by the constructor for command type 597. IsGenericLine also needs
    ''' feature type 4, so whenever it is True, IsGenericFeature is True as well.
    ''' </summary>
    Public Property IsGenericLine As Boolean
    Public Property IsGenericFeature As Boolean
    ''' <summary>
    ''' Cached nominal centre filled by InitProperties. The move computations use it as the base
    ''' point, so it goes stale if the command's nominals change later.
    ''' </summary>
    Public Property TheoCenter As Common.Math.SOLLETIX.Point
    ''' <summary>
    ''' Recomputed on every read through GetData with data type 0, dataset 3 and coordinate system
    ''' 13. GetData replaces the fresh ClsPCDPointDataWrapper passed in with a wrapper around a
    ''' newly filled PCDLRN PointData, which ToPoint then converts.
    ''' </summary>
    Public ReadOnly Property MeasCenter As Common.Math.SOLLETIX.Point
        Get
            Dim _PointData = New ClsPCDPointDataWrapper()
            GetData(_PointData, CType(0, FDATA_TYPES), CType(3, FDATA_DATASET), CType(13, FDATA_COORDSYS), "", CType(0, ENUM_PLANE_TYPE))
            Return _PointData.ToPoint()
        End Get
    End Property

    ''' <summary>
    ''' Same request as MeasCenter except for data type 1. It returns a Point, whereas the cached
    ''' TheoVector is a Vektor3.
    ''' </summary>
    Public ReadOnly Property MeasVector As Common.Math.SOLLETIX.Point
        Get
            Dim _PointData = New ClsPCDPointDataWrapper()
            GetData(_PointData, CType(1, FDATA_TYPES), CType(3, FDATA_DATASET), CType(13, FDATA_COORDSYS), "", CType(0, ENUM_PLANE_TYPE))
            Return _PointData.ToPoint()
        End Get
    End Property

    ''' <summary>
    ''' Cached direction from InitProperties. The move computations scale it by a distance, so the
    ''' offset from TheoCenter equals that distance only when the vector has unit length.
    ''' </summary>
    Public Property TheoVector As Vektor3
    ''' <summary>
    ''' Set only by the constructor for a 32000 command whose toolkit data starts with "VW"; it
    ''' selects the ESF branch in InitProperties.
    ''' </summary>
    Public Property IsESF As Boolean

#Region "Shortcuts als Method und Property"

    ''' <summary>
    ''' Reads and writes text field 189, index 1, of the command. Without a command the getter
    ''' returns String.Empty and the setter does nothing, so a value written then is lost without
    ''' notice.
    ''' </summary>
    Public Property FeatureComment As String
        Get
            If Command IsNot Nothing Then
                Return Command.GetText(CType(189, ENUM_FIELD_TYPES), 1)
            Else
                Return String.Empty
            End If
        End Get
        Set(value As String)
            If Command IsNot Nothing Then Command.PutText(value, CType(189, ENUM_FIELD_TYPES), 1)

        End Set
    End Property

#End Region

#Region "AutoMove"

    ''' <summary>
    ''' AutoMoveType is a plain cached value, and so are AutoMoveDistance, AutoMoveDistance2 and
    ''' AutoMove further down. InitProperties fills them, and assigning them writes nothing back to
    ''' the command.
    ''' </summary>
    Public Property AutoMoveType As Common.CommonEnumerations.ENUM_AUTOMOVE
    ''' <summary>
    ''' Nothing in this class assigns RetractMove or PrehitMove. ComputeRetractMove and
    ''' ComputePrehitMove return their points instead of storing them here.
    ''' </summary>
    Public Property RetractMove As Common.Math.SOLLETIX.Point
    Public Property PrehitMove As Common.Math.SOLLETIX.Point

    ''' <summary>
    ''' Set by InitProperties' non-ESF branch: True when both distances are equal, or when
    ''' AutoMoveDistance2 could not be read and was copied from AutoMoveDistance. The ESF branch
    ''' leaves it at its previous value.
    ''' </summary>
    Public Property IsMoveBeforeEqualMoveAfter As Boolean

    ''' <summary>
    ''' True after InitProperties' non-ESF branch, unless the type is TwoPoint with different before
    ''' and after distances. The ESF branch leaves it unchanged.
    ''' </summary>
    Public Property IsAutoMovesCanBeWrittenToFeature As Boolean

#End Region

    ''' <summary>
    ''' Returns the hiding ID property, so a command that cannot be found prints as an empty string.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Me.ID
    End Function

    ''' <summary>
    ''' Steps forward from this feature, for at most five commands, to the first dimension of type
    ''' 1000. It then follows runs of consecutive dimensions whose first Feat1 equals this feature's
    ''' ID. Example: F, D1000(F), D, X, D(F), D, Y, Z records X after the first run and Y after the
    ''' second, stops at Z and returns Y. With no type-1000 dimension within five steps, the feature
    ''' command itself is returned. Nothing is returned only when Command cannot be found.
    ''' </summary>
    Public Function FindFeatureLocationEndDimensionCommand() As PCDLRN.Command
        Dim _result As PCDLRN.Command = Nothing
        If Command Is Nothing Then Return Nothing
        ' Only _Command is stepped. Command is looked up again through uid each time it is read
        ' below, so returning Command gives the feature rather than the current stepped position.
        Dim _Command As PCDLRN.Command = Command
        Dim _Cmd As ClsCommandWrapper
        For i = 1 To 5

            ' After each step the command is wrapped again, so IsDimension and Type describe the
            ' new position.
            CType(_Command, ICommand).Next()
            _Cmd = New ClsCommandWrapper(_Command)

            If _Cmd.IsDimension Then

                ' Dimensions of other types are passed over, and each of them still counts toward
                ' the five-step limit.
                If _Cmd.Type = CType(1000, OBTYPE) Then
                Else
                    Continue For
                End If

                'Backup, wir wollen normal das ende
                'aber wenn wir kein weiteres END finden 
                'hauen wir uns das zuletzt gefundene end rein
                Dim _CmdBackUp As ClsCommandWrapper = Nothing

                ' Each pass checks the first dimension of a run, skips the rest of that run,
                ' records the command that follows it, and steps once more. The loop repeats only
                ' while that next command is again a dimension.
                While _Cmd.IsDimension
                    If _Cmd.IsDimension OrElse _Cmd.Type <> CType(1000, OBTYPE) Then
                        ' Only the first command of each run is compared with this feature's ID;
                        ' dimensions later in the same run are skipped without a check.
                        Dim _DimWrapper As New ClsDimensionCommandWrapper(_Command, Nothing)

                        ' A run whose Feat1 is another feature's ID ends the search, and the
                        ' command recorded after the previous run is returned. If this happens on
                        ' the very first run, nothing has been recorded yet and the feature command
                        ' itself is returned.
                        If String.Equals(_DimWrapper.Feat1, ID) Then
                        Else
                            If _CmdBackUp Is Nothing Then Return Command
                            Return _CmdBackUp
                        End If

                        'Wir sind noch in der Featurelocation dimension
                        While _Cmd.IsDimension
                            ' Skips the remaining dimensions of the current run, so _Command ends
                            ' on the first non-dimension command after it.
                            CType(_Command, ICommand).Next()
                            _Cmd = New ClsCommandWrapper(_Command)
                        End While

                        ' Records the first non-dimension command after the run. It becomes the
                        ' result unless a later run also belongs to this feature.
                        _CmdBackUp = New ClsCommandWrapper(_Command)
                        CType(_Command, ICommand).Next()
                        _Cmd = New ClsCommandWrapper(_Command)
                    End If
                End While
                ' _CmdBackUp cannot be Nothing here: the loop was entered on a dimension, and each
                ' pass either returns or assigns it.
                _Result = _CmdBackUp.Command
                Exit For
            End If

        Next
        'Wenn nicht gefunden dann nehmen wir die Aktuelle Position
        If _Result Is Nothing Then _Result = Command

        Return _Result

    End Function

    ''' <summary>
    ''' Ermittelt die Daten des Merkmals und füllt die Umgebungsvariablen
    ''' </summary>
    Public Function InitProperties() As Boolean
        ' Stays False unless the end of the outer Try is reached, so callers can detect a failed
        ' read even though the error itself is only shown in a message box.
        InitProperties = False

        Dim _sFunctionInfoString = $"{ConstClassName} - {NameOf(InitProperties)}"

        Try
            ' The ESF branch sets AutoMoveDistance2 to NaN, so ComputeRetractMove uses
            ' AutoMoveDistance for the retract distance. AutoMove and the two auto-move flags are
            ' not touched in this branch.
            If IsESF Then
                Me.AutoMoveType = ESFFeature.AutoMoveType
                Me.AutoMoveDistance = ESFFeature.AutoMoveDistance
                Me.AutoMoveDistance2 = Double.NaN
                TheoCenter = ESFFeature.TheoCenter
                TheoVector = ESFFeature.TheoVector
            Else
                ' New objects are created before the reads, so a failed GetPoint or GetVector
                ' leaves freshly constructed values rather than the previous nominals. These reads
                ' use dataset 2, while MeasCenter and MeasVector ask for dataset 3.
                TheoCenter = New Common.Math.SOLLETIX.Point
                TheoVector = New Vektor3
                GetPoint(CType(0, FPOINT_TYPES), CType(2, FDATA_DATASET), TheoCenter.X, TheoCenter.Y, TheoCenter.Z)
                GetVector(CType(1, FVECTOR_TYPES), CType(2, FDATA_DATASET), TheoVector.I, TheoVector.J, TheoVector.K)

                ' The auto-move values are read from the command's FeatureCommand directly,
                ' because this class's AutoMove and AutoMoveDistance properties are local fields,
                ' not forwarders.
                Dim _FeatureCommand As PCDLRN.FeatCmd = Command.FeatureCommand
                Me.AutoMove = _FeatureCommand.AutoMove
                ' The toggle value is one higher than the matching ENUM_AUTOMOVE value: toggle 1
                ' becomes 0 and toggle 2 becomes 1.
                Me.AutoMoveType = Command.GetToggleValue(CType(45, ENUM_FIELD_TYPES), 1) - 1 'Damit wir die Enumerationen von AutoMoveType verwenden können

                Me.AutoMoveDistance = _FeatureCommand.AutoMoveDistance

                ' Starts as writable and is cleared below only for a TwoPoint move whose before
                ' and after distances differ.
                Me.IsAutoMovesCanBeWrittenToFeature = True
                Try
                    ' If this read throws, the inner Catch treats both distances as equal. Such an
                    ' exception never reaches the outer Catch, so InitProperties still returns
                    ' True.
                    Me.AutoMoveDistance2 = _FeatureCommand.AutoMoveDistance2
                    Me.IsMoveBeforeEqualMoveAfter = (Me.AutoMoveDistance = Me.AutoMoveDistance2)

                    ' Example: TwoPoint with AutoMoveDistance 5 and AutoMoveDistance2 3 makes both
                    ' IsMoveBeforeEqualMoveAfter and IsAutoMovesCanBeWrittenToFeature False. With
                    ' both distances at 5, both flags stay True.
                    If Me.AutoMoveType = ENUM_AUTOMOVE.TwoPoint AndAlso Not Me.IsMoveBeforeEqualMoveAfter Then
                        Me.IsAutoMovesCanBeWrittenToFeature = False
                    End If
                Catch ex As Exception
                    'Unter der 23-235 Version wurde Move Before und Move After zusammen gekoppelt. Das heißt wenn Move After gesetzt war, waren automatisch Move before und after gesetzt.
                    'mit der 23-300 wurde die Kopplung aufgehoben und die Funktion AutoMoveDistance2 eingeführt
                    'Damit hier aber die Funktionsaufrufe funktionieren muss hier der gleiche Wert wie in AutoMoveDistance geschrieben werden
                    Me.AutoMoveDistance2 = Me.AutoMoveDistance
                    Me.IsMoveBeforeEqualMoveAfter = True
                End Try

            End If
            InitProperties = True
        Catch ex As Exception
            ' The error is shown and the function returns False. Values assigned before the
            ' failure stay in place, so the cached fields can be a mix of old and new data.
            System.Windows.MessageBox.Show(ex.Message, _sFunctionInfoString, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation)
        End Try

    End Function

    ''' <summary>
    ''' Berechnet die Bewegungsposition bei PrehitMethode.AutoMove oder PrehitMethode.AutoRetract
    ''' Vor dem Aufruf müssen die Umgebungsvariablen TheoCenter und TheoVector gefüllt werden (siehe InitProperties)
    ''' </summary>
    Public Function ComputePrehitMove(_Prehit As Double, _TDiam As Double) As Common.Math.SOLLETIX.Point

        Const _ConstFunctionName As String = NameOf(ComputePrehitMove)
        Dim _sFunctionInfoString = $"{ConstClassName} - {_ConstFunctionName}"

        ' Presets the result to TheoCenter, so if the calculation throws the caller still gets the
        ' nominal centre rather than Nothing.
        ComputePrehitMove = Me.TheoCenter

        Try ''Prehit's are without probe, so subtract half probediameter
            ' Default distance is the prehit plus half of _TDiam, for example 2 + 4 / 2 = 4. This
            ' value is kept for every move type other than TwoPoint and OnePoint.
            Dim _dPrehit = _Prehit + _TDiam / 2

            Select Case Me.AutoMoveType
                ' For these two types the half-diameter term is dropped and the larger of _Prehit
                ' and AutoMoveDistance is used: prehit 2 with AutoMoveDistance 5 gives 5, and
                ' prehit 6 gives 6.
                Case ENUM_AUTOMOVE.TwoPoint, ENUM_AUTOMOVE.OnePoint
                    'If the move is using prehit and prehit is less than automove then use automove as prehit distance
                    If _Prehit >= Me.AutoMoveDistance Then
                        _dPrehit = _Prehit
                    Else
                        _dPrehit = Me.AutoMoveDistance
                    End If

                Case Else
            End Select

            ' Moves from TheoCenter along TheoVector by the chosen distance. For example, centre
            ' (0,0,10), vector (0,0,1) and distance 5 give (0,0,15).
            Return Me.TheoCenter + Me.TheoVector * _dPrehit

        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, _sFunctionInfoString, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation)
        End Try

    End Function

    Public Function ComputeRetractMove(_Retract As Double, _TDiam As Double) As Common.Math.SOLLETIX.Point
        ' Unlike ComputePrehitMove, this returns Nothing when the calculation throws.
        ComputeRetractMove = Nothing
        Const _ConstFunctionName As String = NameOf(ComputeRetractMove)
        Dim _sFunctionInfoString = $"{ConstClassName} - {_ConstFunctionName}"

        Try  ''Retracts are without probe, so substract half probediamenter
            ' Default distance is the retract plus half of _TDiam. It is kept for every move type
            ' other than TwoPoint and OnePointWithRetractOnly.
            Dim _dRetract As Double = _Retract + _TDiam / 2

            Select Case Me.AutoMoveType
                Case ENUM_AUTOMOVE.TwoPoint, ENUM_AUTOMOVE.OnePointWithRetractOnly
                    'If the move is using retract and retract is less than automove then use automove as retract distance
                    If Double.IsNaN(Me.AutoMoveDistance2) = False Then
                        If _Retract >= Me.AutoMoveDistance2 Then
                            _dRetract = _Retract
                        Else
                            _dRetract = Me.AutoMoveDistance2
                        End If
                    Else
                        'Fallback for the case when Macro1 (earlier version of the DLL) doesnt set AutoMoveDistance2
                        If _Retract >= Me.AutoMoveDistance Then
                            _dRetract = _Retract
                        Else
                            _dRetract = Me.AutoMoveDistance
                        End If
                    End If

                Case Else
            End Select

            ' Same formula as the prehit move, so both points lie on the line through TheoCenter
            ' along TheoVector and differ only in distance.
            Return Me.TheoCenter + Me.TheoVector * _dRetract

        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, _sFunctionInfoString, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation)
        End Try

    End Function

#Region "Wrappermethoden"

    ''' <summary>
    ''' Apart from GetData and PutData, each method in this region looks up Command through uid and
    ''' calls the FeatureCommand method of the same name with its arguments unchanged. None of them
    ''' checks for a Nothing command.
    ''' </summary>
    Public Function GenerateHits() As Boolean
        Return Me.Command.FeatureCommand.GenerateHits()
    End Function

    ''' <summary>
    ''' A ClsPCDPointDataWrapper argument is not filled in place. A new PCDLRN PointData is created
    ''' and filled, and the caller's variable is replaced through ByRef with a new wrapper around
    ''' it. On that path the result is True whenever nothing throws, whatever the inner GetData
    ''' returns. Any other PointData gets the inner result directly.
    ''' </summary>
    Public Function GetData(ByRef PointData As PointData, DataType As FDATA_TYPES, TheoMeas As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, AlignID As String, Workplane As ENUM_PLANE_TYPE) As Boolean
        Dim _returnValue = False
        Try
            If TypeOf PointData Is ClsPCDPointDataWrapper Then
                ' CreateObject builds the PointData through its COM ProgID, so the PCDLRN COM
                ' classes must be registered where this runs.
                Dim _data As PointData = CreateObject("PCDLRN.PointData")
                Me.Command.FeatureCommand.GetData(_data, DataType, TheoMeas, CoordSystem, AlignID, Workplane)
                PointData = New ClsPCDPointDataWrapper(_data)
                _returnValue = True
            Else
                _returnValue = Me.Command.FeatureCommand.GetData(PointData, DataType, TheoMeas, CoordSystem, AlignID, Workplane)
            End If
        Catch ex As Exception
            ' Exceptions are shown rather than thrown, and the method then returns False.
            Const _ConstFunctionName As String = NameOf(GetData)
            Dim _sFunctionInfoString = $"{ConstClassName} - {_ConstFunctionName}"
            System.Windows.MessageBox.Show(ex.Message, _sFunctionInfoString, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation)
        End Try
        Return _returnValue
    End Function

    Public Function PutData(ByRef Data As PointData, DataType As FDATA_TYPES, TheoMeas As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, AlignID As String, Workplane As ENUM_PLANE_TYPE) As Boolean
        ' A ClsPCDPointDataWrapper is unwrapped to its inner PointData before the call, so PCDLRN
        ' never receives the wrapper itself. Any other object is passed on as given.
        Dim _ClsPointdata As ClsPCDPointDataWrapper = TryCast(Data, ClsPCDPointDataWrapper)
        If _ClsPointdata IsNot Nothing Then
            Return Me.Command.FeatureCommand.PutData(_ClsPointdata.PointData, DataType, TheoMeas, CoordSystem, AlignID, Workplane)
        Else
            Return Me.Command.FeatureCommand.PutData(Data, DataType, TheoMeas, CoordSystem, AlignID, Workplane)
        End If

    End Function

    Public Function SetInputFeat(ID As String, index As Integer) As Boolean
        Return Me.Command.FeatureCommand.SetInputFeat(ID, index)
    End Function

    Public Function RemoveInputFeat(index As Integer) As Boolean
        Return Me.Command.FeatureCommand.RemoveInputFeat(index)
    End Function

    Public Function AddInputFeat(ID As String) As Boolean
        Return Me.Command.FeatureCommand.AddInputFeat(ID)
    End Function

    Public Function GetInputID(index As Integer) As String
        Return Me.Command.FeatureCommand.GetInputID(index)
    End Function

    Public Function GetHit(index As Integer, DataType As FHITDATA_TYPES, MeasOrTheo As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, Alignment As String, Workplane As ENUM_PLANE_TYPE) As PointData
        Return Me.Command.FeatureCommand.GetHit(index, DataType, MeasOrTheo, CoordSystem, Alignment, Workplane)
    End Function

    Public Function GetVector(VectorType As FVECTOR_TYPES, TheoMeas As FDATA_DATASET, ByRef I As Double, ByRef J As Double, ByRef K As Double) As Boolean
        Return Me.Command.FeatureCommand.GetVector(VectorType, TheoMeas, I, J, K)
    End Function

    Public Function GetPoint(PointType As FPOINT_TYPES, TheoMeas As FDATA_DATASET, ByRef X As Double, ByRef Y As Double, ByRef Z As Double) As Boolean
        Return Me.Command.FeatureCommand.GetPoint(PointType, TheoMeas, X, Y, Z)
    End Function

    ''' <summary>
    ''' Writing the nominal vector here, or the point through PutPoint, does not update TheoVector
    ''' or TheoCenter. InitProperties has to run again before ComputePrehitMove or
    ''' ComputeRetractMove reflects the change.
    ''' </summary>
    Public Function PutVector(VectorType As FVECTOR_TYPES, TheoMeas As FDATA_DATASET, I As Double, J As Double, K As Double) As Boolean
        Return Me.Command.FeatureCommand.PutVector(VectorType, TheoMeas, I, J, K)
    End Function

    Public Function PutPoint(PointType As FPOINT_TYPES, TheoMeas As FDATA_DATASET, X As Double, Y As Double, Z As Double) As Boolean
        Return Me.Command.FeatureCommand.PutPoint(PointType, TheoMeas, X, Y, Z)
    End Function

    Public Function GetSurfaceVectors(TheoMeas As FDATA_DATASET, ByRef I1 As Double, ByRef J1 As Double, ByRef K1 As Double, ByRef I2 As Double, ByRef J2 As Double, ByRef K2 As Double) As Boolean
        Return Me.Command.FeatureCommand.GetSurfaceVectors(TheoMeas, I1, J1, K1, I2, J2, K2)
    End Function

    Public Function PutSurfaceVectors(TheoMeas As FDATA_DATASET, I1 As Double, J1 As Double, K1 As Double, I2 As Double, J2 As Double, K2 As Double) As Boolean
        Return Me.Command.FeatureCommand.PutSurfaceVectors(TheoMeas, I1, J1, K1, I2, J2, K2)
    End Function

    Public Function GetInputOffset(index As Integer) As Double
        Return Me.Command.FeatureCommand.GetInputOffset(index)
    End Function

    Public Function SetInputOffset(index As Integer, Offset As Double) As Boolean
        Return Me.Command.FeatureCommand.SetInputOffset(index, Offset)
    End Function

    ''' <summary>
    ''' Recalculates the nominals in the command only; the cached TheoCenter and TheoVector keep
    ''' their values until InitProperties runs again.
    ''' </summary>
    Public Function CalculateNominals() As Boolean
        Return Me.Command.FeatureCommand.CalculateNominals()
    End Function

    Public Function CountHits() As Boolean
        Return Me.Command.FeatureCommand.CountHits()
    End Function

    Public Function SetHit(index As Integer, DataType As FHITDATA_TYPES, MeasOrTheo As FDATA_DATASET, X As Double, Y As Double, Z As Double) As Boolean
        Return Me.Command.FeatureCommand.SetHit(index, DataType, MeasOrTheo, X, Y, Z)
    End Function

    Public Function SetHit2(index As Integer, DataType As FHITDATA_TYPES, MeasOrTheo As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, Alignment As String, Workplane As ENUM_PLANE_TYPE, X As Double, Y As Double, Z As Double) As Boolean
        Return Me.Command.FeatureCommand.SetHit2(index, DataType, MeasOrTheo, CoordSystem, Alignment, Workplane, X, Y, Z)
    End Function

    Public Function Evaluate(MeasNominal As EVALUATION_TYPES) As Boolean
        Return Me.Command.FeatureCommand.Evaluate(MeasNominal)
    End Function

    Public Function GetHitTValue(index As Integer, ByRef T As Double) As Boolean
        Return Me.Command.FeatureCommand.GetHitTValue(index, T)
    End Function

    Public Function GetSampleHit(index As Integer, DataType As FHITDATA_TYPES, MeasOrTheo As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, Alignment As String, Workplane As ENUM_PLANE_TYPE) As PointData
        Return Me.Command.FeatureCommand.GetSampleHit(index, DataType, MeasOrTheo, CoordSystem, Alignment, Workplane)
    End Function

    Public Function GetCircMoveItem(CircMove_Index As Integer, Move_index As Integer, CoordSystem As FDATA_COORDSYS, Alignment As String, Workplane As ENUM_PLANE_TYPE) As PointData
        Return Me.Command.FeatureCommand.GetCircMoveItem(CircMove_Index, Move_index, CoordSystem, Alignment, Workplane)
    End Function

    Public Function GetFormError() As Double
        Return Me.Command.FeatureCommand.GetFormError()
    End Function

    Public Function GetPoints(DataType As FHITDATA_TYPES, MeasOrTheo As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, Alignment As String, Workplane As ENUM_PLANE_TYPE) As Object
        Return Me.Command.FeatureCommand.GetPoints(DataType, MeasOrTheo, CoordSystem, Alignment, Workplane)
    End Function

    Public Function AddInputFeatures(IDs As Object) As Integer
        Return Me.Command.FeatureCommand.AddInputFeatures(IDs)
    End Function

    Public Function GetDigitalThreadIDForFeatureByCharacteristic(CharacteristicID As DigitalThreadID) As DigitalThreadID
        Return Me.Command.FeatureCommand.GetDigitalThreadIDForFeatureByCharacteristic(CharacteristicID)
    End Function

    Public Function SetDigitalThreadIDForFeatureByCharacteristic(FeatureID As DigitalThreadID, CharacteristicID As DigitalThreadID) As Boolean
        Return Me.Command.FeatureCommand.SetDigitalThreadIDForFeatureByCharacteristic(FeatureID, CharacteristicID)
    End Function

    Public Function GetDigitalThreadIDsForFeature() As DigitalThreadIDPairArray
        Return Me.Command.FeatureCommand.GetDigitalThreadIDsForFeature()
    End Function

#End Region

#Region "Properties die direkt zum Command gehen"


    ''' <summary>
    ''' The getter returns String.Empty when no command is found. The setter writes text field 3,
    ''' index 1, and does nothing without a command. ToString and
    ''' FindFeatureLocationEndDimensionCommand both rely on this value.
    ''' </summary>
    Public Overloads Property ID As String
        Get
            If Command IsNot Nothing Then Return Command.ID
            Return String.Empty
        End Get
        Set(value As String)
            If Command IsNot Nothing Then
                Command.PutText(value, CType(3, ENUM_FIELD_TYPES), 1)
            End If
        End Set
    End Property

    ''' <summary>
    ''' From here on, most properties forward each get and set to FeatureCommand. Each access does a
    ''' fresh uid lookup with no Nothing check, so reading several properties repeats the lookup
    ''' once per property.
    ''' </summary>
    Public Overloads Property NumHits As Integer
        Get
            Return Me.Command.FeatureCommand.NumHits
        End Get
        Set(value As Integer)
            Me.Command.FeatureCommand.NumHits = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the looked-up command itself, not anything taken from the base class.
    ''' </summary>
    Public Overloads ReadOnly Property Parent As PCDLRN.Command
        Get
            Return Command
        End Get
    End Property

    Public Overloads Property PermHits As Double
        Get
            Return Me.Command.FeatureCommand.PermHits
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.PermHits = value
        End Set
    End Property

    Public Overloads Property Indent As Double
        Get
            Return Me.Command.FeatureCommand.Indent
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.Indent = value
        End Set
    End Property

    Public Overloads Property Thickness As Double
        Get
            Return Me.Command.FeatureCommand.Thickness
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.Thickness = value
        End Set
    End Property
    Public Overloads Property Spacer As Double
        Get
            Return Me.Command.FeatureCommand.Spacer
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.Spacer = value
        End Set
    End Property

    ''' <summary>
    ''' Local value, not forwarded. InitProperties fills it from the command or from ESFFeature, and
    ''' the move computations compare prehit and retract distances against it.
    ''' </summary>
    Public Overloads Property AutoMoveDistance As Double

    ''' <summary>
    ''' Starts as NaN, which ComputeRetractMove treats as not set and replaces with
    ''' AutoMoveDistance.
    ''' </summary>
    Public Overloads Property AutoMoveDistance2 As Double = Double.NaN
    'Weiter Merkmalsdaten

    Public Overloads Property Inner As Boolean
        Get
            Return Me.Command.FeatureCommand.Inner
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.Inner = value
        End Set
    End Property

    Public Overloads Property UsePin As Boolean
        Get
            Return Me.Command.FeatureCommand.UsePin
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.UsePin = value
        End Set
    End Property

    Public Overloads Property AutoReadPos As Boolean
        Get
            Return Me.Command.FeatureCommand.AutoReadPos
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.AutoReadPos = value
        End Set
    End Property

    ''' <summary>
    ''' Local value filled from FeatureCommand.AutoMove only in InitProperties' non-ESF branch;
    ''' assigning it does not change the command.
    ''' </summary>
    Public Overloads Property AutoMove As Boolean = False

    Public Overloads Property FindHole As Boolean
        Get
            Return Me.Command.FeatureCommand.FindHole
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.FindHole = value
        End Set
    End Property

    Public Overloads Property StartAngle As Double
        Get
            Return Me.Command.FeatureCommand.StartAngle
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.StartAngle = value
        End Set
    End Property

    Public Overloads Property EndAngle As Double
        Get
            Return Me.Command.FeatureCommand.EndAngle
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.EndAngle = value
        End Set
    End Property

    Public Overloads Property StartAngle2 As Double
        Get
            Return Me.Command.FeatureCommand.StartAngle2
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.StartAngle2 = value
        End Set
    End Property


    Public Overloads Property EndAngle2 As Double
        Get
            Return Me.Command.FeatureCommand.EndAngle2
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.EndAngle2 = value
        End Set
    End Property

    Public Overloads Property InitHits As Double
        Get
            Return Me.Command.FeatureCommand.InitHits
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.InitHits = value
        End Set
    End Property

    Public Overloads Property Depth As Double

        Get
            Return Me.Command.FeatureCommand.Depth
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.Depth = value
        End Set
    End Property

    Public Overloads Property TheoDiam As Double
        Get
            Return Me.Command.FeatureCommand.TheoDiam
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.TheoDiam = value
        End Set
    End Property

    Public Overloads Property TheoLength As Double
        Get
            Return Me.Command.FeatureCommand.TheoLength
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.TheoLength = value
        End Set
    End Property

    Public Overloads Property MeasDiam As Double
        Get
            Return Me.Command.FeatureCommand.MeasDiam
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.MeasDiam = value
        End Set
    End Property

    Public Overloads Property MeasLength As Double
        Get
            Return Me.Command.FeatureCommand.MeasLength
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.MeasLength = value
        End Set
    End Property

    ''' <summary>
    ''' MeasPinDiam, MeasSmallLength, MeasMajorAxis, MeasMinorAxis and MeasHeight are read-only
    ''' here, while MeasDiam, MeasLength and MeasAngle can also be written.
    ''' </summary>
    Public Overloads ReadOnly Property MeasPinDiam As Double
        Get
            Return Me.Command.FeatureCommand.MeasPinDiam
        End Get
    End Property

    Public Overloads Property TheoPinDiam As Double
        Get
            Return Me.Command.FeatureCommand.TheoPinDiam
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.TheoPinDiam = value
        End Set
    End Property

    ''' <summary>
    ''' Finds the command through FindCommandAndPositionCursorBehindIt rather than Command. It reads
    ''' text fields 524, 525 and 526 at index 1 and stores the first value only when all three are
    ''' equal; otherwise RMeasFeature keeps its previous value. ErrMsg is never assigned, so
    ''' String.Empty is returned, and errors are not caught here.
    ''' </summary>
    Public Function ReadRmeasFeature() As String
        Dim ErrMsg As String = String.Empty

        Dim _Command As PCDLRN.Command
        Dim _Key0 As String
        Dim _Key1 As String
        Dim _Key2 As String

        _Command = Me.uid.FindCommandAndPositionCursorBehindIt()
        _Key0 = _Command.GetText(CType(524, ENUM_FIELD_TYPES), 1)
        _Key1 = _Command.GetText(CType(525, ENUM_FIELD_TYPES), 1)
        _Key2 = _Command.GetText(CType(526, ENUM_FIELD_TYPES), 1)

        ' Example: "A", "A", "A" sets RMeasFeature to "A", while "A", "A", "B" leaves it
        ' unchanged.
        If String.Equals(_Key0, _Key1) AndAlso String.Equals(_Key0, _Key2) Then
            _RMeasFeature = _Key0
        End If

        Return ErrMsg
    End Function

    ''' <summary>
    ''' Changed only by ReadRmeasFeature and the RMeasFeature setter; it is not read from the
    ''' command when accessed.
    ''' </summary>
    Private _RMeasFeature As String

    Public Overloads Property RMeasFeature As String
        Get
            Return _RMeasFeature
        End Get
        Set(value As String)
            _RMeasFeature = value
        End Set
    End Property

    Public Overloads Property Indent2 As Double
        Get
            Return Me.Command.FeatureCommand.Indent2
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.Indent2 = value
        End Set
    End Property

    Public Overloads Property MeasAngle As Double
        Get
            Return Me.Command.FeatureCommand.MeasAngle
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.MeasAngle = value
        End Set
    End Property

    Public Overloads Property TheoAngle As Double
        Get
            Return Me.Command.FeatureCommand.TheoAngle
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.TheoAngle = value
        End Set
    End Property


    Public Overloads ReadOnly Property MeasSmallLength As Double
        Get
            Return Me.Command.FeatureCommand.MeasSmallLength
        End Get
    End Property

    Public Overloads Property TheoSmallLength As Double
        Get
            Return Me.Command.FeatureCommand.TheoSmallLength
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.TheoSmallLength = value
        End Set
    End Property

    ''' <summary>
    ''' NumRows and NumHitsPerRow are forwarded independently; this class does not keep them
    ''' consistent with NumHits.
    ''' </summary>
    Public Overloads Property NumRows As Integer
        Get
            Return Me.Command.FeatureCommand.NumRows
        End Get
        Set(value As Integer)
            Me.Command.FeatureCommand.NumRows = value
        End Set
    End Property

    Public Overloads Property NumHitsPerRow As Integer
        Get
            Return Me.Command.FeatureCommand.NumHitsPerRow
        End Get
        Set(value As Integer)
            Me.Command.FeatureCommand.NumHitsPerRow = value
        End Set
    End Property

    Public Overloads Property EdgeMeasureOrder As EDGE_MEASURE_TYPES
        Get
            Return Me.Command.FeatureCommand.EdgeMeasureOrder
        End Get
        Set(value As EDGE_MEASURE_TYPES)
            Me.Command.FeatureCommand.EdgeMeasureOrder = value
        End Set
    End Property

    Public Overloads Property EdgeThickness As Double
        Get
            Return Me.Command.FeatureCommand.EdgeThickness
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.EdgeThickness = value
        End Set
    End Property

    Public Overloads Property Indent3 As Double
        Get
            Return Me.Command.FeatureCommand.Indent3
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.Indent3 = value
        End Set
    End Property

    Public Overloads Property TheoMajorAxis As Double
        Get
            Return Me.Command.FeatureCommand.TheoMajorAxis
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.TheoMajorAxis = value
        End Set
    End Property

    Public Overloads Property TheoMinorAxis As Double
        Get
            Return Me.Command.FeatureCommand.TheoMinorAxis
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.TheoMinorAxis = value
        End Set
    End Property

    Public Overloads ReadOnly Property MeasMajorAxis As Double
        Get
            Return Me.Command.FeatureCommand.MeasMajorAxis
        End Get
    End Property

    Public Overloads ReadOnly Property MeasMinorAxis As Double
        Get
            Return Me.Command.FeatureCommand.MeasMinorAxis
        End Get
    End Property

    Public Overloads Property HighPointSearchMode As HIGH_POINT_SEARCH_MODES
        Get
            Return Me.Command.FeatureCommand.HighPointSearchMode
        End Get
        Set(value As HIGH_POINT_SEARCH_MODES)
            Me.Command.FeatureCommand.HighPointSearchMode = value
        End Set
    End Property

    Public Overloads Property Increment As Double
        Get
            Return Me.Command.FeatureCommand.Increment
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.Increment = value
        End Set
    End Property

    Public Overloads Property Tolerance As Double
        Get
            Return Me.Command.FeatureCommand.Tolerance
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.Tolerance = value
        End Set
    End Property

    Public Overloads Property BoxWidth As Double
        Get
            Return Me.Command.FeatureCommand.BoxWidth
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.BoxWidth = value
        End Set
    End Property

    Public Overloads Property BoxLength As Double
        Get
            Return Me.Command.FeatureCommand.BoxLength
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.BoxLength = value
        End Set
    End Property

    Public Overloads Property CircularRadiusOut As Double
        Get
            Return Me.Command.FeatureCommand.CircularRadiusOut
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.CircularRadiusOut = value
        End Set
    End Property

    Public Overloads Property CircularRadiusIn As Double
        Get
            Return Me.Command.FeatureCommand.CircularRadiusIn
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.CircularRadiusIn = value
        End Set
    End Property

    Public Overloads Property CornerRadius As Double
        Get
            Return Me.Command.FeatureCommand.CornerRadius
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.CornerRadius = value
        End Set
    End Property

    Public Overloads Property TheoHeight As Double
        Get
            Return Me.Command.FeatureCommand.TheoHeight
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.TheoHeight = value
        End Set
    End Property

    Public Overloads ReadOnly Property MeasHeight As Double
        Get
            Return Me.Command.FeatureCommand.MeasHeight
        End Get
    End Property

    Public Overloads Property Deviation As Double
        Get
            Return Me.Command.FeatureCommand.Deviation
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.Deviation = value
        End Set
    End Property

    Public Overloads Property MeasureSlotWidth As Boolean
        Get
            Return Me.Command.FeatureCommand.MeasureSlotWidth
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.MeasureSlotWidth = value
        End Set
    End Property

    Public Overloads Property AlignWorkPlane As ENUM_ALIGN_WORKPLANE
        Get
            Return Me.Command.FeatureCommand.AlignWorkPlane
        End Get
        Set(value As ENUM_ALIGN_WORKPLANE)
            Me.Command.FeatureCommand.AlignWorkPlane = value
        End Set
    End Property

    Public Overloads Property GenericType As ENUM_GENERIC_TYPES
        Get
            Return Me.Command.FeatureCommand.GenericType
        End Get
        Set(value As ENUM_GENERIC_TYPES)
            Me.Command.FeatureCommand.GenericType = value
        End Set
    End Property

    Public Overloads Property GenericDisplayMode As ENUM_GENERIC_DISPLAY
        Get
            Return Me.Command.FeatureCommand.GenericDisplayMode
        End Get
        Set(value As ENUM_GENERIC_DISPLAY)
            Me.Command.FeatureCommand.GenericDisplayMode = value
        End Set
    End Property

    Public Overloads Property GenericAlignMode As ENUM_GENERIC_ALIGN
        Get
            Return Me.Command.FeatureCommand.GenericAlignMode
        End Get
        Set(value As ENUM_GENERIC_ALIGN)
            Me.Command.FeatureCommand.GenericAlignMode = value
        End Set
    End Property

    Public Overloads Property FilterType As ENUM_FILTER_TYPES
        Get
            Return Me.Command.FeatureCommand.FilterType
        End Get
        Set(value As ENUM_FILTER_TYPES)
            Me.Command.FeatureCommand.FilterType = value
        End Set
    End Property

    Public Overloads Property Polar As Boolean
        Get
            Return Me.Command.FeatureCommand.Polar
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.Polar = value
        End Set
    End Property

    Public Overloads Property Bound As Boolean
        Get
            Return Me.Command.FeatureCommand.Bound
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.Bound = value
        End Set
    End Property

    Public Overloads Property DisplayConeAngle As Boolean
        Get
            Return Me.Command.FeatureCommand.DisplayConeAngle
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.DisplayConeAngle = value
        End Set
    End Property

    Public Overloads Property Line3D As Boolean
        Get
            Return Me.Command.FeatureCommand.Line3D
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.Line3D = value
        End Set
    End Property

    Public Overloads Property DCCMeasureInMasterMode As Boolean
        Get
            Return Me.Command.FeatureCommand.DCCMeasureInMasterMode
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.DCCMeasureInMasterMode = value
        End Set
    End Property

    Public Overloads Property DCCFindNomsMode As Boolean
        Get
            Return Me.Command.FeatureCommand.DCCFindNomsMode
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.DCCFindNomsMode = value
        End Set
    End Property

    Public Overloads Property InteriorHit As Boolean
        Get
            Return Me.Command.FeatureCommand.InteriorHit
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.InteriorHit = value
        End Set
    End Property

    Public Overloads Property AutoPH9 As Boolean
        Get
            Return Me.Command.FeatureCommand.AutoPH9
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.AutoPH9 = value
        End Set
    End Property

    Public Overloads Property AutoClearPlane As Boolean
        Get
            Return Me.Command.FeatureCommand.AutoClearPlane
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.AutoClearPlane = value
        End Set
    End Property

    Public Overloads Property AutoCircularMove As Boolean
        Get
            Return Me.Command.FeatureCommand.AutoCircularMove
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.AutoCircularMove = value
        End Set
    End Property

    Public Overloads Property ReferenceType As ENUM_FEATREF_TYPES
        Get
            Return Me.Command.FeatureCommand.ReferenceType
        End Get
        Set(value As ENUM_FEATREF_TYPES)
            Me.Command.FeatureCommand.ReferenceType = value
        End Set
    End Property

    Public Overloads Property ReferenceID As String
        Get
            Return Me.Command.FeatureCommand.ReferenceID
        End Get
        Set(value As String)
            Me.Command.FeatureCommand.ReferenceID = value
        End Set
    End Property

    Public Overloads Property BestFitMathType As ENUM_BEST_FIT_MATH_TYPES
        Get
            Return Me.Command.FeatureCommand.BestFitMathType
        End Get
        Set(value As ENUM_BEST_FIT_MATH_TYPES)
            Me.Command.FeatureCommand.BestFitMathType = value
        End Set
    End Property

    Public Overloads Property UseTheoValuesForBestfit As Boolean
        Get
            Return Me.Command.FeatureCommand.UseTheoValuesForBestfit
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.UseTheoValuesForBestfit = value
        End Set
    End Property

    Public Overloads Property VisionMag As Double
        Get
            Return Me.Command.FeatureCommand.VisionMag
        End Get
        Set(value As Double)
            Me.Command.FeatureCommand.VisionMag = value
        End Set
    End Property

    Public Overloads Property VisionTargetColor As Integer
        Get
            Return Me.Command.FeatureCommand.VisionTargetColor
        End Get
        Set(value As Integer)
            Me.Command.FeatureCommand.VisionTargetColor = value
        End Set
    End Property

    Public Overloads Property ManualPrePosition As Boolean
        Get
            Return Me.Command.FeatureCommand.ManualPrePosition
        End Get
        Set(value As Boolean)
            Me.Command.FeatureCommand.ManualPrePosition = value
        End Set
    End Property

    Public Overloads Property VisionTargetType As ENUM_VISION_TARGET_TYPE
        Get
            Return Me.Command.FeatureCommand.VisionTargetType
        End Get
        Set(value As ENUM_VISION_TARGET_TYPE)
            Me.Command.FeatureCommand.VisionTargetType = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the Targets object that FeatureCommand provides, without wrapping it.
    ''' </summary>
    Public Overloads ReadOnly Property Targets As Targets
        Get
            Return Me.Command.FeatureCommand.Targets
        End Get
    End Property

    Public Overloads ReadOnly Property HasUserDefinedHits As Boolean
        Get
            Return Me.Command.FeatureCommand.HasUserDefinedHits
        End Get
    End Property


    Public Overloads Property OperatorNormType As Integer
        Get
            Return Me.Command.FeatureCommand.OperatorNormType
        End Get
        Set(value As Integer)
            Me.Command.FeatureCommand.OperatorNormType = value
        End Set
    End Property

#End Region
End Class
