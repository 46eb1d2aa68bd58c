' Stand-in for PCDLRN's DmisMatrix object of PC-DMIS's automation library: a plain 3-D rotation and
' translation. The axes are the directions of the new system's X, Y and Z, Origin its zero point,
' both given in the old system. Forward, a point p becomes (axes . (p - Origin)) and a vector v
' becomes (axes . v).
Imports System.Runtime.InteropServices

Public Interface DmisMatrix
    Property PrimaryAxis As PointData
    Property SecondaryAxis As PointData
    Property TertiaryAxis As PointData
    Property Origin As PointData
    Function Inverse() As DmisMatrix
    Function Multiply(Matrix As DmisMatrix) As DmisMatrix
    Function TransformDataForward(Data As PointData, Optional TransformType As ENUM_TRANSFORMATION_TYPES = ENUM_TRANSFORMATION_TYPES.TRANSFORM_XYZ, Optional Workplane As ENUM_PLANE_TYPE = ENUM_PLANE_TYPE.EPT_UNDEF) As Boolean
    Function TransformDataBack(Data As PointData, Optional TransformType As ENUM_TRANSFORMATION_TYPES = ENUM_TRANSFORMATION_TYPES.TRANSFORM_XYZ, Optional Workplane As ENUM_PLANE_TYPE = ENUM_PLANE_TYPE.EPT_UNDEF) As Boolean
End Interface

<ProgId("PCDLRN.DmisMatrix")>
Public Class DmisMatrixClass
    Implements DmisMatrix

    Public Property PrimaryAxis As PointData = New PointDataClass With {.X = 1} Implements DmisMatrix.PrimaryAxis
    Public Property SecondaryAxis As PointData = New PointDataClass With {.Y = 1} Implements DmisMatrix.SecondaryAxis
    Public Property TertiaryAxis As PointData = New PointDataClass With {.Z = 1} Implements DmisMatrix.TertiaryAxis
    Public Property Origin As PointData = New PointDataClass Implements DmisMatrix.Origin

    Private Function Rows() As PointData()
        Return {PrimaryAxis, SecondaryAxis, TertiaryAxis}
    End Function

    Private Shared Function Dot(a As PointData, x As Double, y As Double, z As Double) As Double
        Return a.X * x + a.Y * y + a.Z * z
    End Function

    Private Shared Function Data(x As Double, y As Double, z As Double) As PointData
        Return New PointDataClass With {.X = x, .Y = y, .Z = z}
    End Function

    ''' <summary>
    ''' The axes become the columns, and the new origin is the old origin's place seen from the new
    ''' system, turned back: -(axes . Origin).
    ''' </summary>
    Public Function Inverse() As DmisMatrix Implements DmisMatrix.Inverse
        Dim r = Rows()
        Dim o = Origin
        Return New DmisMatrixClass With {
            .PrimaryAxis = Data(r(0).X, r(1).X, r(2).X),
            .SecondaryAxis = Data(r(0).Y, r(1).Y, r(2).Y),
            .TertiaryAxis = Data(r(0).Z, r(1).Z, r(2).Z),
            .Origin = Data(-Dot(r(0), o.X, o.Y, o.Z), -Dot(r(1), o.X, o.Y, o.Z), -Dot(r(2), o.X, o.Y, o.Z))}
    End Function

    ''' <summary>
    ''' Me times Matrix: Matrix's transform first, then this one's.
    ''' </summary>
    Public Function Multiply(Matrix As DmisMatrix) As DmisMatrix Implements DmisMatrix.Multiply
        Dim a = Rows()
        Dim b = {Matrix.PrimaryAxis, Matrix.SecondaryAxis, Matrix.TertiaryAxis}
        Dim result As New DmisMatrixClass
        Dim c = result.Rows()
        For n = 0 To 2
            c(n).X = a(n).X * b(0).X + a(n).Y * b(1).X + a(n).Z * b(2).X
            c(n).Y = a(n).X * b(0).Y + a(n).Y * b(1).Y + a(n).Z * b(2).Y
            c(n).Z = a(n).X * b(0).Z + a(n).Y * b(1).Z + a(n).Z * b(2).Z
        Next
        ' Origin of the product: where both transforms send a point to zero.
        Dim p As PointData = Data(0, 0, 0)
        Inverse.TransformDataForward(p)
        Matrix.Inverse.TransformDataForward(p)
        result.Origin = p
        Return result
    End Function

    Public Function TransformDataForward(Data As PointData, Optional TransformType As ENUM_TRANSFORMATION_TYPES = ENUM_TRANSFORMATION_TYPES.TRANSFORM_XYZ, Optional Workplane As ENUM_PLANE_TYPE = ENUM_PLANE_TYPE.EPT_UNDEF) As Boolean Implements DmisMatrix.TransformDataForward
        Dim x = Data.X, y = Data.Y, z = Data.Z
        If TransformType = ENUM_TRANSFORMATION_TYPES.TRANSFORM_XYZ Then
            x -= Origin.X : y -= Origin.Y : z -= Origin.Z
        End If
        Dim r = Rows()
        Data.X = Dot(r(0), x, y, z)
        Data.Y = Dot(r(1), x, y, z)
        Data.Z = Dot(r(2), x, y, z)
        Return True
    End Function

    ''' <summary>
    ''' Undoes TransformDataForward.
    ''' </summary>
    Public Function TransformDataBack(Data As PointData, Optional TransformType As ENUM_TRANSFORMATION_TYPES = ENUM_TRANSFORMATION_TYPES.TRANSFORM_XYZ, Optional Workplane As ENUM_PLANE_TYPE = ENUM_PLANE_TYPE.EPT_UNDEF) As Boolean Implements DmisMatrix.TransformDataBack
        Return Inverse.TransformDataForward(Data, TransformType, Workplane)
    End Function
End Class
