' Stand-in for PCDLRN's CAD objects of PC-DMIS's automation library: the points and polylines
' that PC-DMIS finds on a CAD surface (CadPolyLinesOnSurface, CadPolyLineOnSurface,
' CadPointsOnSurface, CadPointOnSurface) and the CAD handle. The collections hold the members that
' Common.PCDWrapper's wrappers implement; CadHandle is a plain class that keeps its values.

Public Interface CadPolyLinesOnSurface
    Property EnumCadCollections As ENUM_CAD_COLLECTIONS
    Function Item(Num As Integer) As CadPolyLineOnSurface
    Function _Item(Num As Integer) As CadPolyLineOnSurface
    ReadOnly Property Application As Application
    ReadOnly Property Count As Integer
    Property NewEnum() As Object
    ReadOnly Property Parent As CadModel
End Interface

Public Interface CadPolyLineOnSurface
    ReadOnly Property Application As Application
    ReadOnly Property CadPoints As CadPointsOnSurface
    Property Closed As Boolean
    ReadOnly Property Parent As CadPolyLinesOnSurface
End Interface

Public Interface CadPointsOnSurface
    Function Item(Num As Integer) As CadPointOnSurface
    Function _Item(Num As Integer) As CadPointOnSurface
    ReadOnly Property Application As Application
    ReadOnly Property Count As Integer
    Property NewEnum() As Object
    ReadOnly Property Parent As CadPolyLineOnSurface
End Interface

''' <summary>
''' A point on the surface and the surface normal there.
''' </summary>
Public Interface CadPointOnSurface
    ReadOnly Property X As Double
    ReadOnly Property Y As Double
    ReadOnly Property Z As Double
    ReadOnly Property I As Double
    ReadOnly Property J As Double
    ReadOnly Property K As Double
End Interface

Public Interface ICadHandle
    Property Collection As Integer
End Interface

''' <summary>
''' Names one CAD element: the part instance, the sub-CAD, the element's sequence number and the
''' collection it belongs to.
''' </summary>
Public Class CadHandle
    Implements ICadHandle

    Public Property ICadHandle_Collection As Integer Implements ICadHandle.Collection
    Public Property PartInstanceId As Integer
    Public Property SubCadId As Integer
    Public Property CadSequence As Integer
End Class
