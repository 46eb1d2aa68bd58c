' Stand-in for PCDLRN's command objects of PC-DMIS's automation library (Command, Commands,
' AlignCmnd, FeatCmd): only the members the callers use. PC-DMIS fills them; here FeatCmd holds
' the values it is given.

Public Interface Command
    ReadOnly Property Parent As Commands
    ReadOnly Property FeatureCommand As FeatCmd
    ReadOnly Property AlignmentCommand As AlignCmnd
    Function GetToggleValue(FieldType As ENUM_FIELD_TYPES, TypeIndex As Integer) As Integer
    Sub GetUniqueID(ByRef UniqueID1 As Integer, ByRef UniqueID2 As Integer)
End Interface

Public Interface Commands
    ReadOnly Property CurrentCommand As Command
    ReadOnly Property CurrentAlignment As Command
    Function InsertionPointAfter(Cmd As Command) As Boolean
    Function FindByUniqueID(UniqueID1 As Integer, UniqueID2 As Integer) As Command
    ''' <summary>
    ''' Adds a command of the given type at the insertion point; AutoPosition moves the insertion
    ''' point behind it.
    ''' </summary>
    Function Add(Type As OBTYPE, AutoPosition As Boolean) As Command
End Interface

Public Interface AlignCmnd
    ReadOnly Property CadToPartMatrix As DmisMatrix
End Interface

''' <summary>
''' A feature command. The stand-in keeps one point and one vector: PutPoint and PutVector set
''' them, GetData and GetVector give them back whatever data set or system is asked for.
''' </summary>
Public Class FeatCmd
    Private ReadOnly _Point As New PointDataClass
    Private ReadOnly _Vector As New PointDataClass

    Public Overridable Property Parent As Command
    Public Overridable Property Thickness As Double
    Public Overridable Property ID As String

    Public Overridable Function GetData(PointData As PointData, DataType As FDATA_TYPES, TheoMeas As FDATA_DATASET, CoordSystem As FDATA_COORDSYS, AlignID As String, Workplane As ENUM_PLANE_TYPE) As Boolean
        Dim source As PointData = If(DataType = FDATA_TYPES.FDATA_VECTOR, _Vector, _Point)
        PointData.X = source.X
        PointData.Y = source.Y
        PointData.Z = source.Z
        Return True
    End Function

    Public Overridable Function GetVector(VectorType As FVECTOR_TYPES, TheoMeas As FDATA_DATASET, ByRef I As Double, ByRef J As Double, ByRef K As Double) As Boolean
        I = _Vector.I : J = _Vector.J : K = _Vector.K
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
End Class
