''' <summary>
''' A PCDLRN PointData that ClsFeatureCommandWrapper fills and unwraps (GetData, PutData) and that
''' is read as a point.
''' </summary>
Public Class ClsPCDPointDataWrapper
    Implements PCDLRN.PointData

    ''' <summary>
    ''' Wraps a new PointData made by PC-DMIS.
    ''' </summary>
    Public Sub New()
        ' CreateObject makes the COM object from its ProgID and throws when that cannot be done;
        ' CType then throws if the result is not a PointData, so no wrapper is built without an
        ' object.
        Me.New(CType(CreateObject("PCDLRN.PointData"), PCDLRN.PointData))
    End Sub

    Public Sub New(_PointData As PCDLRN.PointData)
        ' Each interface member below reads and writes through this object, so a value set on the
        ' wrapper is seen by every other holder of the same PointData.
        PointData = _PointData
    End Sub

    Public ReadOnly Property PointData As PCDLRN.PointData

    Public Function ToPoint() As Common.Math.SOLLETIX.Point
        ' The wrapped PointData, not the wrapper, goes to the Point constructor.
        Return New Common.Math.SOLLETIX.Point(PointData)
    End Function

    ''' <summary>
    ''' The value is forwarded as it is, and Y, Z, I, J and K below do the same; no value is kept or
    ''' checked here.
    ''' </summary>
    Public Property X As Double Implements PCDLRN.PointData.X
        Get
            Return PointData.X
        End Get
        Set(value As Double)
            PointData.X = value
        End Set
    End Property

    Public Property Y As Double Implements PCDLRN.PointData.Y
        Get
            Return PointData.Y
        End Get
        Set(value As Double)
            PointData.Y = value
        End Set
    End Property

    Public Property Z As Double Implements PCDLRN.PointData.Z
        Get
            Return PointData.Z
        End Get
        Set(value As Double)
            PointData.Z = value
        End Set
    End Property

    Public Property I As Double Implements PCDLRN.PointData.I
        Get
            Return PointData.I
        End Get
        Set(value As Double)
            PointData.I = value
        End Set
    End Property

    Public Property J As Double Implements PCDLRN.PointData.J
        Get
            Return PointData.J
        End Get
        Set(value As Double)
            PointData.J = value
        End Set
    End Property

    Public Property K As Double Implements PCDLRN.PointData.K
        Get
            Return PointData.K
        End Get
        Set(value As Double)
            PointData.K = value
        End Set
    End Property

End Class
