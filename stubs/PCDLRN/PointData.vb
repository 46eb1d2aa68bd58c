' Stand-in for PCDLRN's PointData object of PC-DMIS's automation library: three numbers, read and
' written as X, Y, Z or, for a vector, as I, J, K (I is X, J is Y, K is Z).
Imports System.Runtime.InteropServices

Public Interface PointData
    Property X As Double
    Property Y As Double
    Property Z As Double
    Property I As Double
    Property J As Double
    Property K As Double
End Interface

<ProgId("PCDLRN.PointData")>
Public Class PointDataClass
    Implements PointData

    Public Property X As Double Implements PointData.X
    Public Property Y As Double Implements PointData.Y
    Public Property Z As Double Implements PointData.Z

    Public Property I As Double Implements PointData.I
        Get
            Return X
        End Get
        Set(value As Double)
            X = value
        End Set
    End Property

    Public Property J As Double Implements PointData.J
        Get
            Return Y
        End Get
        Set(value As Double)
            Y = value
        End Set
    End Property

    Public Property K As Double Implements PointData.K
        Get
            Return Z
        End Get
        Set(value As Double)
            Z = value
        End Set
    End Property
End Class
