' Stand-in for the GeometRi geometry package (points, vectors, lines, segments and circles in 3-D):
' only the members the callers use, doing the real geometry.

Public Class Point3d
    Public ReadOnly Property X As Double
    Public ReadOnly Property Y As Double
    Public ReadOnly Property Z As Double

    Public Sub New(x As Double, y As Double, z As Double)
        Me.X = x : Me.Y = y : Me.Z = z
    End Sub

    ''' <summary>
    ''' The radius vector from the origin to this point.
    ''' </summary>
    Public Function ToVector() As Vector3d
        Return New Vector3d(X, Y, Z)
    End Function
End Class

Public Class Vector3d
    Public ReadOnly Property X As Double
    Public ReadOnly Property Y As Double
    Public ReadOnly Property Z As Double

    Public Sub New(x As Double, y As Double, z As Double)
        Me.X = x : Me.Y = y : Me.Z = z
    End Sub

    Friend Function Dot(v As Vector3d) As Double
        Return X * v.X + Y * v.Y + Z * v.Z
    End Function

    ''' <summary>
    ''' The angle between the two vectors in degrees, 0 to 180.
    ''' </summary>
    Public Function AngleToDeg(v As Vector3d) As Double
        Dim cos As Double = Dot(v) / System.Math.Sqrt(Dot(Me) * v.Dot(v))
        Return System.Math.Acos(System.Math.Max(-1.0, System.Math.Min(1.0, cos))) * 180.0 / System.Math.PI
    End Function
End Class

Public Class Line3d
    Public ReadOnly Property Point As Point3d
    Public ReadOnly Property Direction As Vector3d

    Public Sub New(p As Point3d, v As Vector3d)
        Point = p
        Direction = v
    End Sub
End Class

Public Class Segment3d
    Public ReadOnly Property P1 As Point3d
    Public ReadOnly Property P2 As Point3d

    Public Sub New(p1 As Point3d, p2 As Point3d)
        Me.P1 = p1
        Me.P2 = p2
    End Sub
End Class

Public Class Circle3d
    Private Const Tolerance As Double = 0.000000001

    Public ReadOnly Property Center As Point3d
    Public ReadOnly Property R As Double
    Public ReadOnly Property Normal As Vector3d

    Public Sub New(Center As Point3d, R As Double, Normal As Vector3d)
        Me.Center = Center
        Me.R = R
        Me.Normal = Normal
    End Sub

    ''' <summary>
    ''' Nothing when the line misses the circle, a Point3d when it touches the circle or crosses its
    ''' plane on the circle, a Segment3d (the chord, P1 first along the line) when it cuts it in
    ''' the circle's plane.
    ''' </summary>
    Public Function IntersectionWith(l As Line3d) As Object
        Dim d As Vector3d = l.Direction
        Dim lenD As Double = System.Math.Sqrt(d.Dot(d))
        d = New Vector3d(d.X / lenD, d.Y / lenD, d.Z / lenD)
        Dim lenN As Double = System.Math.Sqrt(Normal.Dot(Normal))
        Dim n As New Vector3d(Normal.X / lenN, Normal.Y / lenN, Normal.Z / lenN)
        Dim w As New Vector3d(l.Point.X - Center.X, l.Point.Y - Center.Y, l.Point.Z - Center.Z)
        Dim dn As Double = d.Dot(n)

        If System.Math.Abs(dn) < Tolerance Then
            If System.Math.Abs(w.Dot(n)) > Tolerance Then Return Nothing
            ' In the circle's plane: |w + t d| = R.
            Dim b As Double = w.Dot(d)
            Dim disc As Double = b * b - (w.Dot(w) - R * R)
            If disc < -Tolerance Then Return Nothing
            If disc <= Tolerance Then Return PointAt(l.Point, d, -b)
            Dim s As Double = System.Math.Sqrt(disc)
            Return New Segment3d(PointAt(l.Point, d, -b - s), PointAt(l.Point, d, -b + s))
        End If

        Dim q As Point3d = PointAt(l.Point, d, -w.Dot(n) / dn)
        Dim dist As Double = System.Math.Sqrt((q.X - Center.X) ^ 2 + (q.Y - Center.Y) ^ 2 + (q.Z - Center.Z) ^ 2)
        If System.Math.Abs(dist - R) <= Tolerance Then Return q
        Return Nothing
    End Function

    Private Shared Function PointAt(p As Point3d, d As Vector3d, t As Double) As Point3d
        Return New Point3d(p.X + t * d.X, p.Y + t * d.Y, p.Z + t * d.Z)
    End Function
End Class
