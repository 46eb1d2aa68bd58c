Namespace SOLLETIX
    ''' <summary>
    ''' Eine Gerade durch Point in Richtung Vector (Einheitsvektor). Length NaN means unbounded;
    ''' otherwise the line ends at EndPoint, Length along Vector.
    ''' </summary>
    Public Class Line
        Public Property Point As Point
        Public Property Vector As Vektor3
        Public Property Length As Double = Double.NaN

        Public Sub New()
        End Sub

        Public Sub New(P As Point, V As Vektor3)
            Point = P
            Vector = CType(V.Clone, Vektor3).Normalize
        End Sub

        ''' <summary>
        ''' Nothing on an unbounded line.
        ''' </summary>
        Public ReadOnly Property EndPoint As Point
            Get
                If Double.IsNaN(Length) Then Return Nothing
                Return Point + Vector * Length
            End Get
        End Property

        ''' <summary>
        ''' The line's shadow on the plane; a bounded line stays bounded by its projected end point.
        ''' </summary>
        Public Function ProjectToPlane(PL As Plane) As Line
            Dim V As Vektor3 = Vector - PL.Vector * Structures.Vektor3.ScalarProdukt(Vector, PL.Vector)
            Dim result As New Line(Point3.ProjectPointToPlane(Point, PL), V)
            If Not Double.IsNaN(Length) Then
                result.Length = (Point3.ProjectPointToPlane(EndPoint, PL) - result.Point).Lenght
            End If
            Return result
        End Function

        Public Function ToGeometRiLine3d() As GeometRi.Line3d
            Return New GeometRi.Line3d(Point.ToGeometRiPoint3d, Vector.ToGeometRiVector3d)
        End Function
    End Class

    ''' <summary>
    ''' Eine Ebene durch Point mit dem Normalenvektor Vector (Einheitsvektor).
    ''' </summary>
    Public Class Plane
        Public ReadOnly Property Point As Point
        Public ReadOnly Property Vector As Vektor3

        Public Sub New(x As Double, y As Double, z As Double, i As Double, j As Double, k As Double)
            Me.New(New Point(x, y, z), New Vektor3(i, j, k))
        End Sub

        Public Sub New(P As Point, V As Vektor3)
            Point = P
            Vector = CType(V.Clone, Vektor3).Normalize
        End Sub
    End Class
End Namespace
