' Stand-in for PCDLRN's probe objects of PC-DMIS's automation library: IProbes/Probes (the probes
' of a part program), IProbe/Probe, ITips/Tips and ITip/Tip. They hold the members that
' Common.PCDWrapper's ClsProbesWrapper, ClsProbeWrapper, ClsTipsWrapper and ClsTipWrapper
' implement; only PC-DMIS makes these objects.

Public Interface IProbes
    ReadOnly Property Application() As Application
    ReadOnly Property Count() As Integer
    ReadOnly Property Parent() As PartProgram
    Property NewEnum() As Object
    Property Visible() As Boolean
    Function Add(FileName As String) As Boolean
    Function Item(NameorNum As Object) As Probe
    Sub SaveChanges()
    Sub CancelChanges()
    Function _Item(NameorNum As Object) As Probe
    Sub SaveChangesAndCloseDialog()
End Interface

''' <summary>
''' Here Probes and IProbes are plain .NET interfaces, without the COM import and GUID attributes of
''' the PC-DMIS interop types, so PC-DMIS's own probe objects do not cast to them.
''' </summary>
Public Interface Probes
    Inherits IProbes
End Interface

Public Interface IProbe
    Sub Qualify()
    Function Dialog() As Boolean
    Function ConnectionDescription(Item As Integer) As String
    Function ComponentDescription(Item As Integer) As String
    Sub SelectAllTips()
    Sub ClearAllTips()
    Function Qualify2(Settings As QualificationSettings) As Boolean
    Sub ResetMeasToTheoForTips()
    ReadOnly Property Application As Application
    ReadOnly Property FullName As String
    ReadOnly Property Name As String
    ReadOnly Property Parent As Probes
    ReadOnly Property Path As String
    ReadOnly Property Tips As Tips
    ReadOnly Property ConnectionCount As Integer
    ReadOnly Property ComponentCount As Integer
    Property ActiveComponent As Integer
    Property ActiveConnection As Integer
    ReadOnly Property QualificationSettings As QualificationSettings
    Property UseWristMap As Boolean
    ReadOnly Property ProbeHeadType As Integer
    Sub GetWristProbeInfo(ByRef minAAngle As Double, ByRef maxAAngle As Double, ByRef IncrementA As Double, ByRef minBAngle As Double, ByRef maxBAngle As Double, ByRef IncrementB As Double)
    Function FindClosestTipForFixedHead(vectorI As Double, vectorJ As Double, vectorK As Double, ballDiameter As Double, offsetX As Double, offsetY As Double, offsetZ As Double) As String
End Interface

Public Interface Probe
    Inherits IProbe
End Interface

Public Interface ITips
    Function Item(NameorNum As Object) As Tip
    Sub Remove(Num As Integer)
    Function Add(a As Double, b As Double) As Integer
    Function _Item(NameorNum As Object) As Tip
    ReadOnly Property Count As Integer
    ReadOnly Property Parent As Probe
    ReadOnly Property Application As Application
    Property NewEnum As Object
End Interface

Public Interface Tips
    Inherits ITips
End Interface

Public Interface ITip
    ReadOnly Property ID As String
    ReadOnly Property TipNum As Integer
    ReadOnly Property TipType As ENUM_TIPTYPES
    ReadOnly Property a As Double
    ReadOnly Property b As Double
    ReadOnly Property C As Double
    Property diam As Double
    Property [Date] As String
    Property Time As String
    Property IJK As PointData
    Property MeasXYZ As PointData
    Property MeasDiam As Double
    ReadOnly Property StandardDeviation As Double
    Property PrbRdv As Double
    ReadOnly Property Parent As Tips
    ReadOnly Property Thickness As Double
    ReadOnly Property MeasThickness As Double
    Property WristOffset As PointData
    ReadOnly Property WristTipIJK As PointData
    Property XYZ As PointData
    Property Selected As Boolean
    Property Nickname As String
    Property DMISLabel As String
    Property Rotation As Double
    Property MeasXYZFast As PointData
    ReadOnly Property MeasDiamFast As Double
    Sub ResetMeasToTheo()
    Function GetGeneralParameters(I As Integer) As Double
    Sub SetGeneralParameters(I As Integer, v As Double)
    Function GetGeneralParametersCount() As Integer
    Property ScnRdv As Double
End Interface

Public Interface Tip
    Inherits ITip
End Interface
