' Stand-in for PCDLRN's FeatCmd object of PC-DMIS's automation library (the feature part of a
' command): only the members the callers use. PC-DMIS fills them; here FeatCmd holds the values it
' is given: the properties, one point, one vector and the list of input features. Members that
' PC-DMIS computes from hits and measurements throw NotImplementedException.

''' <summary>
''' A feature command. The stand-in keeps one point and one vector: PutPoint and PutVector set
''' them, GetData and GetVector give them back whatever data set or system is asked for.
''' </summary>
Public Class FeatCmd
    Private ReadOnly _Point As New PointDataClass
    Private ReadOnly _Vector As New PointDataClass
    Private ReadOnly _Inputs As New List(Of String)

    Public Overridable Property Parent As Command
    Public Overridable Property Thickness As Double
    Public Overridable Property ID As String

    Public Overridable Function GetData(PointData As PointData, DataType As FDATA_TYPES, TheoMeas As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, AlignID As String, Workplane As ENUM_PLANE_TYPE) As Boolean
        ' Any DataType other than FDATA_VECTOR reads the stored point.
        Dim source As PointData = If(DataType = FDATA_TYPES.FDATA_VECTOR, _Vector, _Point)
        PointData.X = source.X
        PointData.Y = source.Y
        PointData.Z = source.Z
        Return True
    End Function

    ''' <summary>
    ''' The TheoMeas argument is ignored here and in PutPoint and PutVector, so a write of measured
    ''' data replaces the nominal data too. PC-DMIS keeps a feature's theoretical and measured
    ''' values apart.
    ''' </summary>
    Public Function PutData(Data As PointData, DataType As FDATA_TYPES, TheoMeas As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, AlignID As String, Workplane As ENUM_PLANE_TYPE) As Boolean
        Dim target As PointData = If(DataType = FDATA_TYPES.FDATA_VECTOR, _Vector, _Point)
        target.X = Data.X : target.Y = Data.Y : target.Z = Data.Z
        Return True
    End Function

    Public Overridable Function GetVector(VectorType As FVECTOR_TYPES, TheoMeas As FDATA_DATASET, ByRef I As Double, ByRef J As Double, ByRef K As Double) As Boolean
        I = _Vector.I : J = _Vector.J : K = _Vector.K
        Return True
    End Function

    Public Function GetPoint(PointType As FPOINT_TYPES, TheoMeas As FDATA_DATASET, ByRef X As Double, ByRef Y As Double, ByRef Z As Double) As Boolean
        X = _Point.X : Y = _Point.Y : Z = _Point.Z
        Return True
    End Function

    Public Overridable Function PutPoint(PointType As FPOINT_TYPES, TheoMeas As FDATA_DATASET, X As Double, Y As Double, Z As Double) As Boolean
        _Point.X = X : _Point.Y = Y : _Point.Z = Z
        Return True
    End Function

    Public Overridable Function PutVector(VectorType As FVECTOR_TYPES, TheoMeas As FDATA_DATASET, I As Double, J As Double, K As Double) As Boolean
        _Vector.I = I : _Vector.J = J : _Vector.K = K
        Return True
    End Function

    ''' <summary>
    ''' Input features are counted from 1; a place with none gives an empty string.
    ''' </summary>
    Public Function GetInputID(index As Integer) As String
        Return If(index >= 1 AndAlso index <= _Inputs.Count, _Inputs(index - 1), String.Empty)
    End Function

    Public Function AddInputFeat(ID As String) As Boolean
        _Inputs.Add(ID)
        Return True
    End Function

    Public Function SetInputFeat(ID As String, index As Integer) As Boolean
        If index < 1 OrElse index > _Inputs.Count Then Return False
        _Inputs(index - 1) = ID
        Return True
    End Function

    Public Function RemoveInputFeat(index As Integer) As Boolean
        If index < 1 OrElse index > _Inputs.Count Then Return False
        _Inputs.RemoveAt(index - 1)
        Return True
    End Function

    Public Property NumHits As Integer
    Public Property PermHits As Double
    Public Property Indent As Double
    Public Property Indent2 As Double
    Public Property Indent3 As Double
    Public Property Spacer As Double
    Public Property AutoMove As Boolean
    Public Property AutoMoveDistance As Double
    Public Property AutoMoveDistance2 As Double
    Public Property Inner As Boolean
    Public Property UsePin As Boolean
    Public Property AutoReadPos As Boolean
    Public Property FindHole As Boolean
    Public Property StartAngle As Double
    Public Property EndAngle As Double
    Public Property StartAngle2 As Double
    Public Property EndAngle2 As Double
    Public Property InitHits As Double
    Public Property Depth As Double
    Public Property TheoDiam As Double
    Public Property TheoLength As Double
    Public Property MeasDiam As Double
    Public Property MeasLength As Double
    Public Property MeasPinDiam As Double
    Public Property TheoPinDiam As Double
    Public Property MeasAngle As Double
    Public Property TheoAngle As Double
    Public Property MeasSmallLength As Double
    Public Property TheoSmallLength As Double
    Public Property NumRows As Integer
    Public Property NumHitsPerRow As Integer
    Public Property EdgeMeasureOrder As EDGE_MEASURE_TYPES
    Public Property EdgeThickness As Double
    Public Property TheoMajorAxis As Double
    Public Property TheoMinorAxis As Double
    Public Property MeasMajorAxis As Double
    Public Property MeasMinorAxis As Double
    Public Property HighPointSearchMode As HIGH_POINT_SEARCH_MODES
    Public Property Increment As Double
    Public Property Tolerance As Double
    Public Property BoxWidth As Double
    Public Property BoxLength As Double
    Public Property CircularRadiusOut As Double
    Public Property CircularRadiusIn As Double
    Public Property CornerRadius As Double
    Public Property TheoHeight As Double
    Public Property MeasHeight As Double
    Public Property Deviation As Double
    Public Property MeasureSlotWidth As Boolean
    Public Property AlignWorkPlane As ENUM_ALIGN_WORKPLANE
    Public Property GenericType As ENUM_GENERIC_TYPES
    Public Property GenericDisplayMode As ENUM_GENERIC_DISPLAY
    Public Property GenericAlignMode As ENUM_GENERIC_ALIGN
    Public Property FilterType As ENUM_FILTER_TYPES
    Public Property Polar As Boolean
    Public Property Bound As Boolean
    Public Property DisplayConeAngle As Boolean
    Public Property Line3D As Boolean
    Public Property DCCMeasureInMasterMode As Boolean
    Public Property DCCFindNomsMode As Boolean
    Public Property InteriorHit As Boolean
    Public Property AutoPH9 As Boolean
    Public Property AutoClearPlane As Boolean
    Public Property AutoCircularMove As Boolean
    Public Property ReferenceType As ENUM_FEATREF_TYPES
    Public Property ReferenceID As String
    Public Property BestFitMathType As ENUM_BEST_FIT_MATH_TYPES
    Public Property UseTheoValuesForBestfit As Boolean
    Public Property VisionMag As Double
    Public Property VisionTargetColor As Integer
    Public Property ManualPrePosition As Boolean
    Public Property VisionTargetType As ENUM_VISION_TARGET_TYPE
    Public Property Targets As Targets
    Public Property HasUserDefinedHits As Boolean
    Public Property OperatorNormType As Integer

#Region "Computed by PC-DMIS from hits and measurements: not in the stand-in"
    Public Function GenerateHits() As Boolean
        Throw New NotImplementedException
    End Function

    Public Function CalculateNominals() As Boolean
        Throw New NotImplementedException
    End Function

    Public Function CountHits() As Boolean
        Throw New NotImplementedException
    End Function

    Public Function GetHit(index As Integer, DataType As FHITDATA_TYPES, MeasOrTheo As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, Alignment As String, Workplane As ENUM_PLANE_TYPE) As PointData
        Throw New NotImplementedException
    End Function

    Public Function GetSampleHit(index As Integer, DataType As FHITDATA_TYPES, MeasOrTheo As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, Alignment As String, Workplane As ENUM_PLANE_TYPE) As PointData
        Throw New NotImplementedException
    End Function

    Public Function SetHit(index As Integer, DataType As FHITDATA_TYPES, MeasOrTheo As FDATA_DATASET, X As Double, Y As Double, Z As Double) As Boolean
        Throw New NotImplementedException
    End Function

    Public Function SetHit2(index As Integer, DataType As FHITDATA_TYPES, MeasOrTheo As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, Alignment As String, Workplane As ENUM_PLANE_TYPE, X As Double, Y As Double, Z As Double) As Boolean
        Throw New NotImplementedException
    End Function

    Public Function GetHitTValue(index As Integer, ByRef T As Double) As Boolean
        Throw New NotImplementedException
    End Function

    Public Function GetPoints(DataType As FHITDATA_TYPES, MeasOrTheo As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, Alignment As String, Workplane As ENUM_PLANE_TYPE) As Object
        Throw New NotImplementedException
    End Function

    Public Function GetCircMoveItem(CircMove_Index As Integer, Move_index As Integer, CoordSystem As FDATA_COORDSYS, Alignment As String, Workplane As ENUM_PLANE_TYPE) As PointData
        Throw New NotImplementedException
    End Function

    Public Function GetSurfaceVectors(TheoMeas As FDATA_DATASET, ByRef I1 As Double, ByRef J1 As Double, ByRef K1 As Double, ByRef I2 As Double, ByRef J2 As Double, ByRef K2 As Double) As Boolean
        Throw New NotImplementedException
    End Function

    Public Function PutSurfaceVectors(TheoMeas As FDATA_DATASET, I1 As Double, J1 As Double, K1 As Double, I2 As Double, J2 As Double, K2 As Double) As Boolean
        Throw New NotImplementedException
    End Function

    Public Function GetInputOffset(index As Integer) As Double
        Throw New NotImplementedException
    End Function

    Public Function SetInputOffset(index As Integer, Offset As Double) As Boolean
        Throw New NotImplementedException
    End Function

    Public Function AddInputFeatures(IDs As Object) As Integer
        Throw New NotImplementedException
    End Function

    Public Function Evaluate(MeasNominal As EVALUATION_TYPES) As Boolean
        Throw New NotImplementedException
    End Function

    Public Function GetFormError() As Double
        Throw New NotImplementedException
    End Function

    Public Function GetDigitalThreadIDForFeatureByCharacteristic(CharacteristicID As DigitalThreadID) As DigitalThreadID
        Throw New NotImplementedException
    End Function

    Public Function SetDigitalThreadIDForFeatureByCharacteristic(FeatureID As DigitalThreadID, CharacteristicID As DigitalThreadID) As Boolean
        Throw New NotImplementedException
    End Function

    Public Function GetDigitalThreadIDsForFeature() As DigitalThreadIDPairArray
        Throw New NotImplementedException
    End Function
#End Region
End Class
