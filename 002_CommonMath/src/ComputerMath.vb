' Geometry helpers built on the PCDLRN COM types, the SOLLETIX Point, Vektor3, Plane and Line
' structures, and the GeometRi library. AnglesBetweenMatricies_New turns the relative rotation
' between two DmisMatrix objects into three angles in degrees. Compute and Distance split the
' separation of two points into per-axis, per-plane and direct distances, and Distance adds a
' distance to a plane. Cylinder intersects a line with a finite cylinder by way of the SOLLETIX
' Circle subclass of GeometRi's Circle3d. The constructors of Compute and Distance and
' TargetCoordinatesForFromFeatureCommand report exceptions in a WPF MessageBox and carry on with
' whatever was filled in; Cylinder.IntersectWithLine shows the message and then rethrows.
Option Explicit On
Option Strict On
Option Infer On
Imports System.Windows
Imports Common.Math.SOLLETIX.Structures
Imports GeometRi

Public Class AnglesBetweenMatricies_New
    ''' <summary>
    ''' Both matrices are created through CreateObject when the instance is built, so the
    ''' PCDLRN.DmisMatrix COM class must be creatable even if the Matrix1 and Matrix2 setters
    ''' replace them afterwards.
    ''' </summary>
    Private m_matrix1 As PCDLRN.DmisMatrix = DirectCast(CreateObject("PCDLRN.DmisMatrix"), PCDLRN.DmisMatrix)
    Private m_matrix2 As PCDLRN.DmisMatrix = DirectCast(CreateObject("PCDLRN.DmisMatrix"), PCDLRN.DmisMatrix)

    ''' <summary>
    ''' Feeds inverse(Matrix2)·Matrix1 to GetAngles. AnglesReverse uses inverse(Matrix1)·Matrix2,
    ''' which is the inverse of that product, so the two properties describe opposite relative
    ''' rotations.
    ''' </summary>
    Public ReadOnly Property AnglesForward As PCDLRN.PointData
        Get
            Dim m As PCDLRN.DmisMatrix = DirectCast(CreateObject("PCDLRN.DmisMatrix"), PCDLRN.DmisMatrix)
            m = m_matrix2.Inverse.Multiply(m_matrix1)
            Return GetAngles(m)
        End Get
    End Property

    Public ReadOnly Property AnglesReverse As PCDLRN.PointData
        Get
            Dim m As PCDLRN.DmisMatrix = DirectCast(CreateObject("PCDLRN.DmisMatrix"), PCDLRN.DmisMatrix)
            m = m_matrix1.Inverse.Multiply(m_matrix2)
            Return GetAngles(m)
        End Get
    End Property

    Public Property Matrix1 As PCDLRN.DmisMatrix
        Get
            Return m_matrix1
        End Get
        Set(value As PCDLRN.DmisMatrix)
            m_matrix1 = value
        End Set
    End Property
    Public Property Matrix2 As PCDLRN.DmisMatrix
        Get
            Return m_matrix2
        End Get
        Set(value As PCDLRN.DmisMatrix)
            m_matrix2 = value
        End Set
    End Property


    ''' <summary>
    ''' Splits the matrix into three angles and returns them in degrees as X = phairad, Y = thetarad
    ''' and Z = psirad. psirad comes from the X components of the primary and secondary axes.
    ''' phairad then uses the Y and Z components rotated back by psirad. thetarad then needs
    ''' phairad, so the steps must stay in this order. i_mx is only read.
    ''' </summary>
    Private Function GetAngles(ByRef i_mx As PCDLRN.DmisMatrix) As PCDLRN.PointData

        Dim phairad As Double
        Dim thetarad As Double
        Dim psirad As Double

        Dim x1, y1, z1 As Double

        x1 = i_mx.PrimaryAxis.X
        y1 = i_mx.SecondaryAxis.X


        ' If both X components are below 1e-10, Atan2 for psirad has no meaningful direction, so
        ' the special branch below is taken instead.
        Const tolerance As Double = 10 ^ -10


        Dim returnPoint As PCDLRN.PointData = New PCDLRN.PointDataClass

        ' In this case thetarad is fixed at +90°, psirad at 0, and the whole remaining rotation
        ' goes into phairad. For example, SecondaryAxis = (0, 0, -1) gives x1 = 0 and y1 = 1, so
        ' phairad = 90°.
        If (System.Math.Abs(x1) < tolerance And System.Math.Abs(y1) < tolerance) Then
            'if cos(thetarad)==0)
            thetarad = System.Math.PI / 2.0
            psirad = 0.0
            x1 = i_mx.SecondaryAxis.Y
            y1 = -i_mx.SecondaryAxis.Z

            phairad = System.Math.Atan2(y1, x1)
        Else

            ' Example: PrimaryAxis.X = 1 and SecondaryAxis.X = 0 give psirad = 0. Then x1 reduces
            ' to SecondaryAxis.Y and y1 to -SecondaryAxis.Z, the same formulas as the special
            ' branch.
            psirad = System.Math.Atan2(y1, x1)
            x1 = i_mx.SecondaryAxis.Y * System.Math.Cos(psirad) - i_mx.PrimaryAxis.Y * System.Math.Sin(psirad)
            y1 = i_mx.PrimaryAxis.Z * System.Math.Sin(psirad) - i_mx.SecondaryAxis.Z * System.Math.Cos(psirad)

            phairad = System.Math.Atan2(y1, x1)


            ' thetarad = Atan2(-TertiaryAxis.X, TertiaryAxis.Y·sin φ + TertiaryAxis.Z·cos φ). For
            ' the identity matrix, tertiary (0, 0, 1) and φ = 0 give Atan2(0, 1) = 0.
            x1 = i_mx.TertiaryAxis.Y * System.Math.Sin(phairad) + i_mx.TertiaryAxis.Z * System.Math.Cos(phairad)
            y1 = -i_mx.TertiaryAxis.X

            thetarad = System.Math.Atan2(y1, x1)

        End If


        ' Converts from radians to degrees. The identity matrix yields (0, 0, 0), because every
        ' Atan2 call above then receives (0, 1).
        returnPoint.X = phairad * 180.0 / System.Math.PI
        returnPoint.Y = thetarad * 180.0 / System.Math.PI
        returnPoint.Z = psirad * 180.0 / System.Math.PI

        Return returnPoint

    End Function


End Class

Namespace SOLLETIX
''' <summary>
''' Circle3d expects a radius, so the diameter passed in is halved. Center and Normal are converted
''' to GeometRi types first.
''' </summary>
Public Class Circle
    Inherits GeometRi.Circle3d
    Public Sub New(Center As Point, Diameter As Double, Normal As Vektor3)
        MyBase.New(Center.ToGeometRiPoint3d, Diameter / 2.0, Normal.ToGeometRiVector3d)
    End Sub
End Class
''' <summary>
''' Zum Berechnen von Abständen zw. 2 Punkten
''' </summary>
''' <remarks></remarks>
Public Class Compute
    ' Vertikaler Abstand
    Protected _X As Double
    Protected _Y As Double
    Protected _Z As Double
    Protected _XY As Double
    Protected _YZ As Double
    Protected _ZX As Double
    Protected _Direct As Double

    ''' <summary>
    ''' Example: P1 = (3, 4, 12) and P2 = (0, 0, 0) give X = 3, Y = 4, Z = 12, Direct = 13, XY = 5,
    ''' YZ ≈ 12.65 and ZX ≈ 12.37.
    ''' </summary>
    Sub New(ByVal P1 As Point, ByVal P2 As Point)
        Try
            Dim V12 As Point = P1 - P2
            _X = System.Math.Abs(V12.X)
            _Y = System.Math.Abs(V12.Y)
            _Z = System.Math.Abs(V12.Z)
            'Direkter Abstand
            _Direct = V12.Lenght

            ' Each plane passes through the origin. Projecting both points onto it removes one
            ' coordinate from their difference, which yields the two-axis distances.
            Dim Pxy As Plane = New Plane(0, 0, 0, 0, 0, 1)
            Dim Pyz As Plane = New Plane(0, 0, 0, 1, 0, 0)
            Dim Pzx As Plane = New Plane(0, 0, 0, 0, 1, 0)

            Dim P1P, P2P As Point

            P1P = Point3.ProjectPointToPlane(P1, Pxy)
            P2P = Point3.ProjectPointToPlane(P2, Pxy)
            _XY = (P1P - P2P).Lenght

            P1P = Point3.ProjectPointToPlane(P1, Pyz)
            P2P = Point3.ProjectPointToPlane(P2, Pyz)
            _YZ = (P1P - P2P).Lenght

            P1P = Point3.ProjectPointToPlane(P1, Pzx)
            P2P = Point3.ProjectPointToPlane(P2, Pzx)
            _ZX = (P1P - P2P).Lenght

        Catch ex As Exception
            ' The exception is not rethrown. The object is still created, fields set before the
            ' failure keep their values, and the rest stay 0.
            MessageBox.Show(ex.Message, "Distance - Sub New()", MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub

    Public Property X() As Double
        Get
            Return _X
        End Get
        Set(ByVal value As Double)
            _X = value
        End Set
    End Property

    Public Property Y() As Double
        Get
            Return _Y
        End Get
        Set(ByVal value As Double)
            _Y = value
        End Set
    End Property

    Public Property Z() As Double
        Get
            Return _Z
        End Get
        Set(ByVal value As Double)
            _Z = value
        End Set
    End Property

    Public Property XY() As Double
        Get
            Return _XY
        End Get
        Set(ByVal value As Double)
            _XY = value
        End Set
    End Property

    Public Property YZ() As Double
        Get
            Return _YZ
        End Get
        Set(ByVal value As Double)
            _YZ = value
        End Set
    End Property

    Public Property ZX() As Double
        Get
            Return _ZX
        End Get
        Set(ByVal value As Double)
            _ZX = value
        End Set
    End Property

    Public Property Direct() As Double
        Get
            Return _Direct
        End Get
        Set(ByVal value As Double)
            _Direct = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the parent command's border-output toggle and the feature's nominal point and vector.
    ''' From these it returns either the nominal point or that point moved along the nominal vector
    ''' by FeatCmd.Thickness.
    ''' </summary>
    Public Shared Function TargetCoordinatesForFromFeatureCommand(FeatCmd As PCDLRN.FeatCmd) As PCDLRN.PointData
        Dim NominalTarget As PCDLRN.PointData = Nothing
        Try
            ' A null command returns Nothing at once, without showing a message.
            If FeatCmd Is Nothing Then Return Nothing
            Dim intValue As Integer = FeatCmd.Parent.GetToggleValue(PCDLRN.ENUM_FIELD_TYPES.efBorderOutput, 0)
            Dim distance As Double = FeatCmd.Thickness
            'Return the projected point
            Dim nomNorm As PCDLRN.PointData = TryCast(CreateObject("PCDLRN.PointData"), PCDLRN.PointData)
            FeatCmd.GetData(nomNorm, PCDLRN.FDATA_TYPES.FDATA_VECTOR, PCDLRN.FDATA_DATASET.FDATA_NOMINAL, PCDLRN.FDATA_COORDSYS.FDATA_OMPLANE, "", PCDLRN.ENUM_PLANE_TYPE.EPT_UNDEF)
            Dim nomPoint As PCDLRN.PointData = TryCast(CreateObject("PCDLRN.PointData"), PCDLRN.PointData)
            FeatCmd.GetData(nomPoint, PCDLRN.FDATA_TYPES.FDATA_POINT, PCDLRN.FDATA_DATASET.FDATA_NOMINAL, PCDLRN.FDATA_COORDSYS.FDATA_OMPLANE, "", PCDLRN.ENUM_PLANE_TYPE.EPT_UNDEF)
            Dim vNom As New SOLLETIX.Vektor3(nomNorm)
            Dim PointNomXYZ As New SOLLETIX.Point(nomPoint)
            ' Example: nominal point (10, 0, 0), vector (0, 0, 1), thickness 2. Toggle 1 returns
            ' (10, 0, 0); toggles 2 and 3 both return (10, 0, 2).
            Select Case intValue
                Case 1
                    NominalTarget = PointNomXYZ.ToPCDPointData

                Case 2
                    NominalTarget = (PointNomXYZ + vNom * FeatCmd.Thickness).ToPCDPointData

                Case 3
                    NominalTarget = (PointNomXYZ + vNom * FeatCmd.Thickness).ToPCDPointData
                ' Any other toggle value leaves NominalTarget as Nothing, and that is returned.
                Case Else
            End Select
        Catch ex As Exception
            ' After the message, Nothing is returned, because NominalTarget is only assigned as
            ' the last step of each case.
            MessageBox.Show(ex.Message & vbNewLine & vbNewLine & FeatCmd.ID,
                            "Compute - TargetCoordinatesForFromFeatureCommand()",
                            MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
        Return NominalTarget
    End Function

End Class

Public Class Cylinder

#Region "Constructor"
    Dim _Point As Point
    Dim _Vektor As Vektor3
    Dim _Diameter As Double
    Dim _Length As Double

    ''' <summary>
    ''' Values go through the property setters with no validation. Diameter is a full diameter;
    ''' Circle halves it when the intersection is computed.
    ''' </summary>
    Sub New(ByVal Center As Point, ByVal Normal As Vektor3, ByVal CylinderDiameter As Double, ByVal CylinderLength As Double)
        Point = Center
        Vektor = Normal
        Diameter = CylinderDiameter
        Length = CylinderLength
    End Sub

#End Region

#Region "Properties"
    Public Property Point() As Point
        Get
            Return _Point
        End Get
        Set(ByVal value As Point)
            _Point = value
        End Set
    End Property

    Public Property Vektor() As Vektor3
        Get
            Return _Vektor
        End Get
        Set(ByVal value As Vektor3)
            _Vektor = value
        End Set
    End Property

    Public Property Diameter() As Double
        Get
            Return _Diameter
        End Get
        Set(ByVal value As Double)
            _Diameter = value
        End Set
    End Property

    Public Property Length() As Double
        Get
            Return _Length
        End Get
        Set(ByVal value As Double)
            _Length = value
        End Set
    End Property


#End Region

#Region "ToString"
    Public Overrides Function ToString() As String
        ' Produces four lines: the point, the vector, "Diameter d" and "Lenght l". Indexes 1 and 3
        ' are both newlines.
        Return String.Format("{0}{1}{2}{3}{4}{1}{5}", Me.Point, Environment.NewLine, Vektor, Environment.NewLine, "Diameter " & Diameter, "Lenght " & Length)
    End Function

#End Region

#Region "Functions"
    ''' <summary>
    ''' First projects the line onto the plane through the base point normal to the axis and
    ''' intersects it with the base circle. Each hit is then lifted back along the axis onto the
    ''' original line and checked against the cylinder length and the line's extent. Example: base
    ''' (0, 0, 0), axis Z, diameter 10, length 20, line from (-10, 0, 5) to (10, 0, 5). The base
    ''' hits are (±5, 0, 0), lifted to (±5, 0, 5); both lie 5 from the axis base, which is under 20,
    ''' so both are returned.
    ''' </summary>
    Public Function IntersectWithLine(ByVal Line As Line) As List(Of Point)
        Dim FunctionName As String
        Try

            Dim PointList As New List(Of Point)
            Dim FinalPointList As New List(Of Point)
            'PL= Plane of the Cylinder Point
            Dim PL As New Plane(Me.Point, Me.Vektor)
            'Project given Line to Plane
            Dim LinePl As Line = Line.ProjectToPlane(PL)
            'Create Cylinder virtual Circle
            'Buttom Circle
            Dim BCircle As New Circle(Me.Point, Me.Diameter, Me.Vektor)
            Dim GeoLine As GeometRi.Line3d = LinePl.ToGeometRiLine3d
            'Find the intersection point/s of Buttom Circle with LinePl
            Dim Inter = BCircle.IntersectionWith(GeoLine)

            If Inter IsNot Nothing Then
                ' Only a Segment3d result, meaning two crossing points, is handled. Any other
                ' result type from IntersectionWith adds no points.
                Dim Ps As GeometRi.Segment3d = TryCast(Inter, GeometRi.Segment3d)
                If Ps IsNot Nothing Then

                    If Ps.P1 IsNot Nothing Then
                        Dim PT As New Point(Ps.P1.ToVector.X, Ps.P1.ToVector.Y, Ps.P1.ToVector.Z)
                        ' A point within 0.5 of either end of the projected line is accepted.
                        ' Otherwise it must pass the stricter on-segment test.
                        If PT.IsPointStartOrEndPointOnBoundedLine(LinePl, 0.5) Then
                            PointList.Add(PT)
                        Else
                            If PT.IsPointLaysOnBoundedLine(LinePl) Then
                                PointList.Add(PT)
                            End If
                        End If
                    End If

                    If Ps.P2 IsNot Nothing Then
                        Dim PT As New Point(Ps.P2.ToVector.X, Ps.P2.ToVector.Y, Ps.P2.ToVector.Z)
                        If PT.IsPointStartOrEndPointOnBoundedLine(LinePl, 0.5) Then
                            PointList.Add(PT)
                        Else
                            If PT.IsPointLaysOnBoundedLine(LinePl) Then
                                PointList.Add(PT)
                            End If
                        End If
                    End If
                End If
            End If
            'Project the points in the Pointlist to Line
            For Each pt As Point In PointList
                ' A line through the circle point along the axis meets the original line at the
                ' matching point of the cylinder surface.
                Dim L1 As New Line(pt, Me.Vektor)
                Dim FinalPoint As Point = Point3.IntersectLineLine_New(L1, Line)
                If FinalPoint IsNot Nothing Then
                    ' This is the unsigned distance between the base-circle point and the lifted
                    ' point, and it must be strictly below Length.
                    If (pt - FinalPoint).Lenght < Me.Length Then
                        ' A NaN Length marks an unbounded line, so any lifted point is accepted.
                        If Double.IsNaN(Line.Length) Then
                            FinalPointList.Add(FinalPoint)
                        Else
                            ' Points within 1.0 of the line's start or end are accepted without
                            ' the direction test.
                            If (FinalPoint - Line.Point).Lenght < 1.0 Then
                                FinalPointList.Add(FinalPoint)
                            Else
                                If (FinalPoint - Line.EndPoint).Lenght < 1.0 Then
                                    FinalPointList.Add(FinalPoint)
                                Else
                                    'cheak if on bounded line
                                    Dim DistancePointLineEndPoint As Double = (FinalPoint - Line.EndPoint).Lenght
                                    Dim VectPointLine As Vektor3 = (Line.Point - FinalPoint).ToNormalizedVector
                                    Dim DR As Boolean = Line.Vector.IstGegenläufig(VectPointLine, 0.0)
                                    ' Otherwise the point must lie ahead of the start point and
                                    ' within Length of it.
                                    If DR AndAlso (FinalPoint - Line.Point).Lenght <= Line.Length Then
                                        FinalPointList.Add(FinalPoint)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            ' An empty result returns Nothing, not an empty list, so callers must test for
            ' Nothing. Exceptions are rethrown after the message, so the final Return is reached
            ' only when there are no hits.
            If FinalPointList.Count > 0 Then
                Return FinalPointList
            End If
        Catch ex As Exception
            FunctionName = String.Format(System.Globalization.CultureInfo.CurrentCulture, "Class {0} - {1}()",
                                         "Cylinder", "IntersectWithLine")
            MessageBox.Show(ex.Message, FunctionName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            Throw
        End Try
        Return Nothing
    End Function
#End Region

#Region "Shared/Static"

#End Region
End Class

''' <summary>
''' Zum Berechnen von Abständen zw. 2 Punkten
''' </summary>
''' <remarks></remarks>
Public Class Distance
    ' Vertikaler Abstand
    Protected _X As Double
    Protected _Y As Double
    Protected _Z As Double
    Protected _XY As Double
    Protected _YZ As Double
    Protected _ZX As Double
    Protected _Direct As Double
    Protected _dA As Double
    Protected _dB As Double

    ''' <summary>
    ''' Computes the same axis, plane and direct distances as Compute, and adds dA, the distance of
    ''' P2 from the plane through P1 with normal V1.
    ''' </summary>
    Sub New(ByVal P1 As Point, ByVal P2 As Point, ByVal V1 As Vektor3)
        Try
            Dim V12 As Point = P1 - P2
            _X = System.Math.Abs(V12.X)
            _Y = System.Math.Abs(V12.Y)
            _Z = System.Math.Abs(V12.Z)
            'Direkter Abstand
            _Direct = V12.Lenght

            Dim Pxy As Plane = New Plane(0, 0, 0, 0, 0, 1)
            Dim Pyz As Plane = New Plane(0, 0, 0, 1, 0, 0)
            Dim Pzx As Plane = New Plane(0, 0, 0, 0, 1, 0)
            Dim Pv As Plane = New Plane(P1, V1)

            Dim P1P, P2P As Point

            P1P = Point3.ProjectPointToPlane(P1, Pxy)
            P2P = Point3.ProjectPointToPlane(P2, Pxy)
            _XY = (P1P - P2P).Lenght

            P1P = Point3.ProjectPointToPlane(P1, Pyz)
            P2P = Point3.ProjectPointToPlane(P2, Pyz)
            _YZ = (P1P - P2P).Lenght

            P1P = Point3.ProjectPointToPlane(P1, Pzx)
            P2P = Point3.ProjectPointToPlane(P2, Pzx)
            _ZX = (P1P - P2P).Lenght

            P2P = Point3.ProjectPointToPlane(P2, Pv)

            ' dA is the length from P2 to its projection on Pv, which is its perpendicular
            ' distance. Example: P1 = (0, 0, 0), V1 = (0, 0, 1) and P2 = (3, 4, 12) give dA = 12.
            _dA = (P2 - P2P).Lenght
        Catch ex As Exception
            ' As in Compute, the error is only shown. Fields not reached before the failure stay
            ' 0, and dB is never set here.
            MessageBox.Show(ex.Message, "Distance - Sub New()", MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub

    Public Property X() As Double
        Get
            Return _X
        End Get
        Set(ByVal value As Double)
            _X = value
        End Set
    End Property

    Public Property Y() As Double
        Get
            Return _Y
        End Get
        Set(ByVal value As Double)
            _Y = value
        End Set
    End Property

    Public Property Z() As Double
        Get
            Return _Z
        End Get
        Set(ByVal value As Double)
            _Z = value
        End Set
    End Property

    Public Property XY() As Double
        Get
            Return _XY
        End Get
        Set(ByVal value As Double)
            _XY = value
        End Set
    End Property

    Public Property YZ() As Double
        Get
            Return _YZ
        End Get
        Set(ByVal value As Double)
            _YZ = value
        End Set
    End Property

    Public Property ZX() As Double
        Get
            Return _ZX
        End Get
        Set(ByVal value As Double)
            _ZX = value
        End Set
    End Property

    Public Property Direct() As Double
        Get
            Return _Direct
        End Get
        Set(ByVal value As Double)
            _Direct = value
        End Set
    End Property

    Public Property dA() As Double
        Get
            Return _dA
        End Get
        Set(ByVal value As Double)
            _dA = value
        End Set
    End Property

    Public Property dB() As Double
        Get
            Return _dB
        End Get
        Set(ByVal value As Double)
            _dB = value
        End Set
    End Property
End Class

''' <summary>
''' Plain holder. Values are stored exactly as set, with no conversion to or from Cartesian
''' coordinates.
''' </summary>
Public Class KugelKoordinate

    Protected _Radius As Double
    Protected _Azimutwinkel As Double
    Protected _Polarwinkel As Double

    Public Property Radius() As Double
        Get
            Return _Radius
        End Get
        Set(ByVal value As Double)
            _Radius = value
        End Set
    End Property

    Public Property Azimutwinkel() As Double
        Get
            Return _Azimutwinkel
        End Get
        Set(ByVal value As Double)
            _Azimutwinkel = value
        End Set
    End Property

    Public Property Polarwinkel() As Double
        Get
            Return _Polarwinkel
        End Get
        Set(ByVal value As Double)
            _Polarwinkel = value
        End Set
    End Property
End Class

''' <summary>
''' Plain holder for three rotation values. Nothing here applies them or converts units.
''' </summary>
Public Class RotateAngles

    Protected _AboutZPlus As Double
    Protected _AboutYPlus As Double
    Protected _AboutXPlus As Double

    Public Property AboutZPlus() As Double
        Get
            Return _AboutZPlus
        End Get
        Set(ByVal value As Double)
            _AboutZPlus = value
        End Set
    End Property

    Public Property AboutYPlus() As Double
        Get
            Return _AboutYPlus
        End Get
        Set(ByVal value As Double)
            _AboutYPlus = value
        End Set
    End Property

    Public Property AboutXPlus() As Double
        Get
            Return _AboutXPlus
        End Get
        Set(ByVal value As Double)
            _AboutXPlus = value
        End Set
    End Property
End Class
End Namespace
