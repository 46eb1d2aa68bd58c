Namespace SOLLETIX
    ''' <summary>
    ''' Schnitte und Projektionen von Punkten, Geraden und Ebenen.
    ''' </summary>
    Public NotInheritable Class Point3
        Private Const Toleranz As Double = 0.000001

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Der Lotfußpunkt von P auf der Ebene.
        ''' </summary>
        Public Shared Function ProjectPointToPlane(P As Point, PL As Plane) As Point
            Dim d As Double = Structures.Vektor3.ScalarProdukt((P - PL.Point).ToVector, PL.Vector)
            Return P + PL.Vector * -d
        End Function

        ''' <summary>
        ''' Where the two lines (taken unbounded) meet; Nothing when they are parallel or pass each
        ''' other further apart than 1e-6.
        ''' </summary>
        Public Shared Function IntersectLineLine_New(L1 As Line, L2 As Line) As Point
            Dim u As Vektor3 = L1.Vector, v As Vektor3 = L2.Vector
            Dim w As Vektor3 = (L1.Point - L2.Point).ToVector
            Dim b As Double = Structures.Vektor3.ScalarProdukt(u, v)
            Dim d As Double = Structures.Vektor3.ScalarProdukt(u, w)
            Dim e As Double = Structures.Vektor3.ScalarProdukt(v, w)
            Dim nenner As Double = u.Lenght ^ 2 * v.Lenght ^ 2 - b * b
            If System.Math.Abs(nenner) < 0.000000000001 Then Return Nothing
            Dim Q1 As Point = L1.Point + u * ((b * e - v.Lenght ^ 2 * d) / nenner)
            Dim Q2 As Point = L2.Point + v * ((u.Lenght ^ 2 * e - b * d) / nenner)
            If (Q1 - Q2).Lenght > Toleranz Then Return Nothing
            Return Q2
        End Function

        ''' <summary>
        ''' Where the line (taken unbounded) passes the plane; Nothing when it runs parallel to it.
        ''' </summary>
        Public Shared Function IntersectLinePlane(L As Line, PL As Plane) As Point
            Dim dn As Double = Structures.Vektor3.ScalarProdukt(L.Vector, PL.Vector)
            If System.Math.Abs(dn) < 0.000000000001 Then Return Nothing
            Dim t As Double = Structures.Vektor3.ScalarProdukt((PL.Point - L.Point).ToVector, PL.Vector) / dn
            Return L.Point + L.Vector * t
        End Function
    End Class
End Namespace
