Namespace SOLLETIX
    ''' <summary>
    ''' Ein Punkt im Raum (X, Y, Z). Being in the namespace of the callers, it wins over the imported
    ''' System.Windows.Point.
    ''' </summary>
    Public Class Point
        Private Const Toleranz As Double = 0.000001

        Public Property X As Double
        Public Property Y As Double
        Public Property Z As Double

        Public Sub New()
        End Sub

        Public Sub New(x As Double, y As Double, z As Double)
            Me.X = x
            Me.Y = y
            Me.Z = z
        End Sub

        ''' <summary>
        ''' Takes X, Y and Z of the PC-DMIS point data.
        ''' </summary>
        Public Sub New(PointData As PCDLRN.PointData)
            Me.New(PointData.X, PointData.Y, PointData.Z)
        End Sub

        ''' <summary>
        ''' Abstand vom Nullpunkt; for a difference P1 - P2 the distance of the two points.
        ''' </summary>
        Public ReadOnly Property Lenght As Double
            Get
                Return System.Math.Sqrt(X * X + Y * Y + Z * Z)
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return String.Format("X {0} Y {1} Z {2}", X, Y, Z)
        End Function

        Public Shared Operator -(P1 As Point, P2 As Point) As Point
            Return New Point(P1.X - P2.X, P1.Y - P2.Y, P1.Z - P2.Z)
        End Operator

        Public Shared Operator +(P As Point, V As Vektor3) As Point
            Return New Point(P.X + V.I, P.Y + V.J, P.Z + V.K)
        End Operator

        Public Function ToPCDPointData() As PCDLRN.PointData
            Return New PCDLRN.PointDataClass With {.X = X, .Y = Y, .Z = Z}
        End Function

        Public Function ToGeometRiPoint3d() As GeometRi.Point3d
            Return New GeometRi.Point3d(X, Y, Z)
        End Function

        ''' <summary>
        ''' Der Ortsvektor des Punktes.
        ''' </summary>
        Public Function ToVector() As Vektor3
            Return New Vektor3(X, Y, Z)
        End Function

        Public Function ToNormalizedVector() As Vektor3
            Return ToVector.Normalize
        End Function

        ''' <summary>
        ''' True when the point is within Toleranz of the line's start point or, on a bounded line,
        ''' of its end point.
        ''' </summary>
        Public Function IsPointStartOrEndPointOnBoundedLine(Line As Line, Toleranz As Double) As Boolean
            If (Me - Line.Point).Lenght <= Toleranz Then Return True
            Return Line.EndPoint IsNot Nothing AndAlso (Me - Line.EndPoint).Lenght <= Toleranz
        End Function

        ''' <summary>
        ''' True when the point lies on the line between its start and end point (on an unbounded
        ''' line: anywhere from the start point on along Vector).
        ''' </summary>
        Public Function IsPointLaysOnBoundedLine(Line As Line) As Boolean
            Dim t As Double = Structures.Vektor3.ScalarProdukt((Me - Line.Point).ToVector, Line.Vector)
            If (Me - (Line.Point + Line.Vector * t)).Lenght > Toleranz Then Return False
            Return t >= -Toleranz AndAlso (Double.IsNaN(Line.Length) OrElse t <= Line.Length + Toleranz)
        End Function
    End Class
End Namespace
