Namespace SOLLETIX
    ''' <summary>
    ''' Ein Vektor im Raum (I, J, K). Normalize ändert den Vektor selbst und gibt ihn zurück; die
    ''' Shared Hilfen stehen in der Structure Structures.Vektor3.
    ''' </summary>
    Public Class Vektor3
        Implements ICloneable

        Public Property I As Double
        Public Property J As Double
        Public Property K As Double

        Public Sub New()
        End Sub

        Public Sub New(i As Double, j As Double, k As Double)
            IJK(i, j, k)
        End Sub

        ''' <summary>
        ''' Takes I, J and K of the PC-DMIS point data.
        ''' </summary>
        Public Sub New(PointData As PCDLRN.PointData)
            IJK(PointData.I, PointData.J, PointData.K)
        End Sub

        Public Sub IJK(i As Double, j As Double, k As Double)
            Me.I = i
            Me.J = j
            Me.K = k
        End Sub

        ''' <summary>
        ''' Betrag des Vektors.
        ''' </summary>
        Public ReadOnly Property Lenght As Double
            Get
                Return System.Math.Sqrt(I * I + J * J + K * K)
            End Get
        End Property

        ''' <summary>
        ''' Makes this vector a unit vector and returns it; a zero vector stays as it is.
        ''' </summary>
        Public Function Normalize() As Vektor3
            Dim l As Double = Lenght
            If l > 0.0R Then IJK(I / l, J / l, K / l)
            Return Me
        End Function

        Public Function Clone() As Object Implements ICloneable.Clone
            Return New Vektor3(I, J, K)
        End Function

        ''' <summary>
        ''' True when the two vectors point against each other: the scalar product of their unit
        ''' vectors is below -Toleranz.
        ''' </summary>
        Public Function IstGegenläufig(V As Vektor3, Toleranz As Double) As Boolean
            Return (I * V.I + J * V.J + K * V.K) / (Lenght * V.Lenght) < -Toleranz
        End Function

        Public Function ToGeometRiVector3d() As GeometRi.Vector3d
            Return New GeometRi.Vector3d(I, J, K)
        End Function

        Public Function ToPoint() As Point
            Return New Point(I, J, K)
        End Function

        Public Function ToPCDPointData() As PCDLRN.PointData
            Return New PCDLRN.PointDataClass With {.I = I, .J = J, .K = K}
        End Function

        Public Overrides Function ToString() As String
            Return String.Format("I {0} J {1} K {2}", I, J, K)
        End Function

        Public Shared Operator *(V As Vektor3, s As Double) As Vektor3
            Return New Vektor3(V.I * s, V.J * s, V.K * s)
        End Operator

        Public Shared Operator *(s As Double, V As Vektor3) As Vektor3
            Return V * s
        End Operator

        Public Shared Operator -(V1 As Vektor3, V2 As Vektor3) As Vektor3
            Return New Vektor3(V1.I - V2.I, V1.J - V2.J, V1.K - V2.K)
        End Operator
    End Class
End Namespace
