Imports Common.Math
Imports Common.Math.SOLLETIX
Imports System.Windows

Imports System.ComponentModel ' INotifyPropertyChanged


<System.Diagnostics.DebuggerDisplay("{ToString}")>
Public Class ClsWrapperCadHandle
  Inherits PCDLRN.CadHandle
  Implements PCDLRN.ICadHandle

  ''' <summary>
  ''' Leaves CadHandle as Nothing. CadHandle must be set before PartInstanceId, SubCadId or
  ''' CadSequence is read or written.
  ''' </summary>
  Public Sub New()

  End Sub

  ''' <summary>
  ''' An error while assigning the handle is only shown to the user. The object is still created.
  ''' </summary>
  Public Sub New(_pCadHandle As PCDLRN.CadHandle)
    Try
      Me.CadHandle = _pCadHandle
    Catch ex As Exception
      MessageBox.Show(ex.Message, NameOf(ClsWrapperCADPolyLinesOnSurface), MessageBoxButton.OK, MessageBoxImage.Warning)
    End Try
  End Sub

  Private _CadHandle As PCDLRN.CadHandle
  <System.ComponentModel.Browsable(False)>
  Public Property CadHandle() As PCDLRN.CadHandle
    Get
      Return _CadHandle
    End Get
    Set(value As PCDLRN.CadHandle)
      _CadHandle = value
    End Set
  End Property

  Public Overrides Function ToString() As String
    Return $"({PartInstanceId},{SubCadId},{CadSequence},{Collection})"
  End Function


  Public Property Collection As Integer Implements PCDLRN.ICadHandle.Collection
    Get
      ' -1 is returned when the wrapped handle cannot be read, for example when CadHandle is
      ' Nothing. The error is swallowed.
      Dim _Value As Integer = -1
      Try
        _Value = Me.CadHandle.ICadHandle_Collection
      Catch

      End Try
      Return _Value
    End Get

    Set(value As Integer)
      Me.CadHandle.ICadHandle_Collection = value
    End Set
  End Property

  ''' <summary>
  ''' These properties read and write the wrapped CadHandle, not the state of the inherited base
  ''' object.
  ''' </summary>
  Public Overloads Property PartInstanceId As Integer
    Get
      Return CadHandle.PartInstanceId
    End Get
    Set(value As Integer)
      CadHandle.PartInstanceId = value
    End Set
  End Property

  Public Overloads Property SubCadId As Integer
    Get
      Return CadHandle.SubCadId
    End Get
    Set(value As Integer)
      CadHandle.SubCadId = value
    End Set
  End Property

  Public Overloads Property CadSequence As Integer
    Get
      Return CadHandle.CadSequence
    End Get
    Set(value As Integer)
      CadHandle.CadSequence = value
    End Set
  End Property

End Class

''' <summary>
''' Wraps a PC-DMIS surface point. Position and normal are copied at construction. Selection state
''' and computed distances notify bindings on change.
''' </summary>
<System.Diagnostics.DebuggerDisplay("{ToString}")>
Public Class ClsWrapperCadPointOnSurface
  Implements INotifyPropertyChanged   ' Event um dem Binding Property Changed mitzuteilen

  Public Event IsSelectedHasChanged(ByVal ID As String)

  Public Sub New()

  End Sub

  Public Sub New(_CadPointOnSurface As PCDLRN.CadPointOnSurface)
    Try
      ' Writes the backing fields directly, because X to K are ReadOnly auto properties that only
      ' a constructor can assign.
      Me._X = _CadPointOnSurface.X
      Me._Y = _CadPointOnSurface.Y
      Me._Z = _CadPointOnSurface.Z
      Me._I = _CadPointOnSurface.I
      Me._J = _CadPointOnSurface.J
      Me._K = _CadPointOnSurface.K

      ' If reading the PC-DMIS point throws, the remaining fields keep their default values and a
      ' message box is shown.
      Me._Point = New SOLLETIX.Point(Me.X, Me.Y, Me.Z)
      Me._Vector = New SOLLETIX.Vektor3(Me.I, Me.J, Me.K)

      Me._VP = New SOLLETIX.VectorPoint(Me._Point, Me._Vector)
    Catch ex As Exception
      MessageBox.Show(ex.Message, NameOf(ClsWrapperCADPolyLinesOnSurface), MessageBoxButton.OK, MessageBoxImage.Warning)
    End Try
  End Sub

  ''' <summary>
  ''' Eindeutige ID eines Punkte auf dem CAD Polylines
  ''' </summary>
  ''' <returns></returns>
  Public Property ID As String

  ''' <summary>
  ''' -1 means no index has been assigned.
  ''' </summary>
  Public Property IndexInAllPoints As Int32 = -1
  Public Property CadPolyLineOnSurfaceID As String

  ''' <summary>
  ''' Darauf wird das Werkzeug ausgerichtet für den Einstichgang
  ''' </summary>
  ''' <returns></returns>
  Public Property OnAutoLine As VectorPoint = New VectorPoint
  ''' <summary>
  ''' Kennzeichnet die Z Position an der es kein Rückzug aufs Punma mehr gibt (Prehit)
  ''' </summary>
  ''' <returns></returns>
  Public Property OnRetractPrehitLine As VectorPoint = New VectorPoint
  ''' <summary>
  ''' Finale Bewegung mit RammDrive in Y auf ScanPrehit
  ''' </summary>
  ''' <returns></returns>
  Public Property LineMovePFPrehitToOnAutoLine As Line = New Line
  ''' <summary>
  ''' Finale Bewegung mit RammDrive in Y auf ScanPrehit
  ''' </summary>
  ''' <returns></returns>
  Public Property LineMoveCFRetractToOnAutoLine As Line = New Line
  ''' <summary>
  ''' Bewegung vom CADPoint BIS PointOnLine
  ''' </summary>
  ''' <returns></returns>
  Public Property LineCADPointToPointOnAutoLine As Line = New Line

  ''' <summary>
  ''' Kontrolliert ob das Ende der Bewegung überhaupt möglich ist
  ''' </summary>
  ''' <returns>bool</returns>
  Public Property IsFinalMoveUpPossible As Boolean = False
  ''' <summary>
  ''' Kontrolliert ob das Ende der Bewegung überhaupt möglich ist
  ''' </summary>
  ''' <returns>bool</returns>
  Public Property IsFinalMoveDownPossible As Boolean = False
  ''' <summary>
  ''' VP, Point and Vector are filled only by the constructor taking a CadPointOnSurface. The
  ''' parameterless constructor leaves them at their default values.
  ''' </summary>
  Public ReadOnly Property VP As VectorPoint

  Public ReadOnly Property Point As SOLLETIX.Point
  Public ReadOnly Property Vector As SOLLETIX.Vektor3

  Public Property IsSelected As Boolean
    Get
      Return _IsSelected
    End Get
    Set(value As Boolean)
      _IsSelected = value
      ' Raised on every assignment, even when the value is unchanged.
      OnPropertyChanged(NameOf(IsSelected))           ' Binding ausführen
    End Set
  End Property
  Private _IsSelected As Boolean

#Region "Variabel"

  ''' <summary>
  ''' Distanzen zu den Punkten
  ''' D1 = Distanz des Punktes auf der Suchhelix zu lineCadPointToPointOnAutoLine
  ''' D2 = Distanz des Punktes auf der Suchhelix den der Abstast schon hatte und zwar am nähsten ist Hilfsmpunnkte um den Richtigen Punnkt auf der Suchhelix zusätzlich zu  (Optimiert)
  ''' D3 = Distanz des Punktes auf der Suchhelix  
  ''' </summary>

  Public Property D1 As Double
    Get
      Return _D1
    End Get
    Set(value As Double)
      _D1 = value
      OnPropertyChanged(NameOf(D1))
    End Set
  End Property
  ''' <summary>
  ''' NaN until a distance is computed, so an unset distance differs from zero. Every comparison
  ''' with NaN is False.
  ''' </summary>
  Private _D1 As Double = Double.NaN

  Public Property D2 As Double
    Get
      Return _D2
    End Get
    Set(value As Double)
      _D2 = value
      OnPropertyChanged(NameOf(D2))
    End Set
  End Property
  Private _D2 As Double = Double.NaN

  Public Property D3 As Double
    Get
      Return _D3
    End Get
    Set(value As Double)
      _D3 = value
      OnPropertyChanged(NameOf(D3))
    End Set
  End Property
  Private _D3 As Double = Double.NaN

  Public Property D4 As Double
    Get
      Return _D4
    End Get
    Set(value As Double)
      _D4 = value
      OnPropertyChanged(NameOf(D4))
    End Set
  End Property

  Private _D4 As Double = Double.NaN

  Public Property IsPointOnLine As Boolean
    Get
      Return _IsPointOnLine
    End Get
    Set(value As Boolean)
      _IsPointOnLine = value
      OnPropertyChanged(NameOf(IsPointOnLine))
    End Set
  End Property
  Private _IsPointOnLine As Boolean


  Public Property IsHighestPoint As Boolean
    Get
      Return _IsHighestPoint
    End Get
    Set(value As Boolean)
      _IsHighestPoint = value
      OnPropertyChanged(NameOf(IsHighestPoint))
    End Set
  End Property
  Private _IsHighestPoint As Boolean

  Public Property IsPointOnLineOfInterest As Boolean
    Get
      Return _IsPointOnLineOfInterest
    End Get
    Set(value As Boolean)
      _IsPointOnLineOfInterest = value
      OnPropertyChanged(NameOf(IsPointOnLineOfInterest))
    End Set
  End Property
  Private _IsPointOnLineOfInterest As Boolean

#End Region


  Public Overrides Function ToString() As String
    ' ID is right-aligned in 12 characters. Coordinates have 3 decimals, and normal components
    ' have 7.
    Return $"{ID,12} - XYZ=[{X,8:F3},{Y,8:F3},{Z,8:F3}], IJK=[{I,10:F7},{J,10:F7},{K,10:F7}]"
  End Function

  Public ReadOnly Property X As Double
  Public ReadOnly Property Y As Double
  Public ReadOnly Property Z As Double
  Public ReadOnly Property I As Double
  Public ReadOnly Property J As Double
  Public ReadOnly Property K As Double
#Region "Benachrichtigung bei Änderung"

  ''' <summary>
  ''' Die Variable PropertyChanged haben wir nie deklariert, genau genommen löst der Event-Handler die
  ''' Deklarierung aus, das tritt in Kraft beim Befehl RaiseEvent
  ''' </summary>
  Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

  ''' <summary>
  ''' Overridable so that derived classes can add behaviour to notifications.
  ''' </summary>
  Protected Overridable Sub OnPropertyChanged(propertyName As String)
    RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
  End Sub

#End Region

End Class
