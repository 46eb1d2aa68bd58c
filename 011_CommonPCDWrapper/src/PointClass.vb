' Point keeps X, Y and Z as doubles and raises PropertyChanged on each change, so bindings follow
' the values. It is filled from a PCDLRN PointData and converts back to a new PointData or to a
' SOLLETIX Point. Both converters show any exception in a message box instead of throwing. Vector
' only wraps a PointData and formats its I, J and K.
Imports Common.Math
Imports PCDLRN
Imports System.ComponentModel ' INotifyPropertyChanged
Imports System.Windows

Public Class Point
  Implements INotifyPropertyChanged

  ''' <summary>
  ''' The coordinates start as NaN, but the only constructor overwrites all three from the
  ''' PointData.
  ''' </summary>
  Private _X As Double = Double.NaN
  Private _Y As Double = Double.NaN
  Private _Z As Double = Double.NaN

''' <summary>
''' Assigning through the properties raises PropertyChanged for X, Y and Z, though no handler can be
''' attached yet during construction.
''' </summary>
Public Sub New(_XYZ As PCDLRN.PointData)
    X = _XYZ.X
    Y = _XYZ.Y
    Z = _XYZ.Z
  End Sub

  Public Property X As Double
    Get
      Return _X
    End Get
    Set(value As Double)
      _X = value
      OnPropertyChanged(NameOf(X))
    End Set
  End Property

  Public Property Y As Double
    Get
      Return _Y
    End Get
    Set(value As Double)
      _Y = value
      OnPropertyChanged(NameOf(Y))
    End Set
  End Property

  Public Property Z As Double
    Get
      Return _Z
    End Get
    Set(value As Double)
      _Z = value
      OnPropertyChanged(NameOf(Z))
    End Set
  End Property

  ''' <summary>
  ''' Gibt den Abstand vom Ursprung zum XYZ zu
  ''' </summary>
  ''' <returns></returns>
  Public ReadOnly Property Length As Double
    Get
      ' Euclidean distance from the origin, e.g. (3,4,0) gives Sqrt(9+16)=5; any NaN coordinate
      ' gives NaN.
      Return System.Math.Sqrt(X * X + Y * Y + Z * Z)
    End Get
  End Property

  Public Overrides Function ToString() As String
    Return $"XYZ ({X,10:0.0000},{Y,10:0.0000},{Z,10:0.0000})"
  End Function

  Public Function ToPcdPointData() As PCDLRN.PointData
    Dim FunctionName = $"{NameOf(Point)} - {NameOf(ToPcdPointData)}"
    ' Presetting the return value means a caught exception ends the function with Nothing
    ' returned.
    ToPcdPointData = Nothing
    Try
      ' CreateObject instantiates the COM class by its ProgID, so this only succeeds where that
      ' class is registered.
      Dim _Point As PCDLRN.PointData = CType(CreateObject("PCDLRN.PointData"), PCDLRN.PointData)
      With _Point
        .X = X
        .Y = Y
        .Z = Z
      End With
      Return _Point
    Catch ex As Exception
      MessageBox.Show(ex.Message, FunctionName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
    End Try
  End Function

  Public Function ToSolletixPoint() As SOLLETIX.Point
    Dim FunctionName = $"{NameOf(Point)} - {NameOf(ToSolletixPoint)}"
    ToSolletixPoint = Nothing
    Try
      Dim _Point As New SOLLETIX.Point(X, Y, Z)
      Return _Point
    Catch ex As Exception
      MessageBox.Show(ex.Message, FunctionName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
    End Try
  End Function

#Region "Benachrichtigung über Änderungen"

  ''' <summary>
  ''' Die Variable PropertyChanged haben wir nie deklariert, genau genommen löst der Event-Handler die
  ''' Deklarierung aus, das tritt in Kraft beim Befehl RaiseEvent
  ''' </summary>
  Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

  Protected Sub OnPropertyChanged(propertyName As String)
    RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
  End Sub

#End Region

End Class

Public Class Vector
  ''' <summary>
  ''' Stored as given; ToString reads I, J and K from it at call time.
  ''' </summary>
  Private IJK As PCDLRN.PointData
  Public Sub New(_IJK As PCDLRN.PointData)
    IJK = _IJK
  End Sub

  Public Overrides Function ToString() As String
    Return $"IJK ({IJK.I,10:0.0000000},{IJK.J,10:0.0000000},{IJK.K,10:0.0000000})"
  End Function
End Class
