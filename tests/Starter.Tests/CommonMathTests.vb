Imports Common.Math
Imports Common.Math.SOLLETIX
Imports PCDLRN
Imports Xunit
Imports V3 = Common.Math.SOLLETIX.Structures.Vektor3

''' <summary>
''' Common.Math on the paths without a WPF type. Read through only, as their bodies name the WPF
''' MessageBox: WinkelZwischen360, GetVektorInCADCoordinates, GetPCDLevelAxis,
''' GetPCDRotateAxisForVW, GetVectorFromAxisType, SindVektorenIdentisch/Parallel/AntiParallel,
''' TransformCadToPart, Compute, Distance and Cylinder.IntersectWithLine.
''' </summary>
Public Class CommonMathTests
    Private Shared Sub AssertVec(i As Double, j As Double, k As Double, v As Vektor3)
        Assert.Equal(i, v.I, 9)
        Assert.Equal(j, v.J, 9)
        Assert.Equal(k, v.K, 9)
    End Sub

    Private Shared Function Matrix(p As Vektor3, s As Vektor3, t As Vektor3, o As Vektor3) As DmisMatrix
        Dim m As DmisMatrix = DirectCast(CreateObject("PCDLRN.DmisMatrix"), DmisMatrix)
        m.PrimaryAxis = p.ToPCDPointData : m.SecondaryAxis = s.ToPCDPointData
        m.TertiaryAxis = t.ToPCDPointData : m.Origin = o.ToPCDPointData
        Return m
    End Function

    ' X turned 90 degrees about Z, origin at (5,5,5).
    Private Shared Function Turned90() As DmisMatrix
        Return Matrix(New Vektor3(0, 1, 0), New Vektor3(-1, 0, 0), New Vektor3(0, 0, 1), New Vektor3(5, 5, 5))
    End Function

    ''' <summary>
    ''' The command list of a new part program of the PC-DMIS stand-in.
    ''' </summary>
    Private Shared Function NewProgram() As Commands
        Return New ApplicationClass().PartPrograms.Add("Test", UNITTYPE.Unset, "", "").Commands
    End Function

    <Fact>
    Public Sub VectorArithmetic()
        AssertVec(5, 7, 9, V3.Add(New Vektor3(1, 2, 3), New Vektor3(4, 5, 6)))
        AssertVec(2, 4, 6, V3.Scale(2, New Vektor3(1, 2, 3)))
        Assert.Equal(32, V3.ScalarProdukt(New Vektor3(1, 2, 3), New Vektor3(4, 5, 6)))
        Assert.Equal(5, V3.Length(New Vektor3(3, 0, 4)))
        ' The cross product comes back as a unit vector, by the right-hand rule.
        AssertVec(0, 0, 1, V3.Cross(New Vektor3(3, 0, 0), New Vektor3(0, 2, 0)))
        AssertVec(0.6, 0, 0.8, V3.Normalize(New Vektor3(3, 0, 4)))
        AssertVec(0.6, 0, 0.8, V3.Normalize(New Point(3, 0, 4)))
        AssertVec(0, 0, 0, V3.Normalize(New Vektor3(0, 0, 0)))
    End Sub

    <Fact>
    Public Sub AnglesBetweenVectorsAndInTheXYPlane()
        Assert.Equal(45, V3.WinkelZwischen(New Vektor3(1, 0, 0), New Vektor3(1, 1, 0)), 9)
        ' A zero vector gives 0 rather than NaN.
        Assert.Equal(0, V3.WinkelZwischen(New Vektor3(0, 0, 0), New Vektor3(1, 0, 0)))
        ' Opposite vectors whose cosine rounds to just below -1 still give 180.
        Assert.Equal(180, V3.WinkelZwischen(New Vektor3(0.1, 0.1, 0.3), New Vektor3(-0.1, -0.1, -0.3)), 9)

        ' Each quadrant and both Y half-axes; Z plays no part.
        Dim expected = {45.0, 135.0, -135.0, -90.0, 180.0}
        Dim vectors = {New Vektor3(1, 1, 5), New Vektor3(-1, 1, 0), New Vektor3(-1, -1, 0), New Vektor3(0, -2, 0), New Vektor3(-1, 0, 0)}
        For n = 0 To 4
            Assert.Equal(expected(n), V3.WinkelInPolarKoordinaten_PlusMinus180(vectors(n)), 9)
        Next
    End Sub

    <Fact>
    Public Sub ProjectionAndRotation()
        ' Onto a vector: only the direction is kept.
        AssertVec(1, 0, 0, V3.GetOrthoganalProjectedVector(New Vektor3(1, 1, 0), New Vektor3(2, 0, 0)))
        ' Onto a plane: normalized by default, with its length on request.
        AssertVec(1, 0, 0, V3.GetOrthoganalProjectedVectorToPlane(New Vektor3(2, 0, 1), New Vektor3(0, 0, 1)))
        AssertVec(2, 0, 0, V3.GetOrthoganalProjectedVectorToPlane(New Vektor3(2, 0, 1), New Vektor3(0, 0, 3), False))
        ' Right-handed about the axis, in degrees.
        AssertVec(0, 1, 0, V3.RotateVectorAboutVector(New Vektor3(1, 0, 0), New Vektor3(0, 0, 1), 90))
    End Sub

    <Fact>
    Public Sub VectorsGiveThePCDmisAxisCodes()
        ' +X/-X 1/4, +Y/-Y 2/5, +Z/-Z 0/3; IsFlipped swaps each pair.
        Dim vectors = {New Vektor3(2, 1, 0), New Vektor3(-2, 0, 1), New Vektor3(0, 3, 1), New Vektor3(1, -3, 0), New Vektor3(0, 1, 4), New Vektor3(0, 0, -1)}
        Dim codes = {1, 4, 2, 5, 0, 3}
        Dim flipped = {4, 1, 5, 2, 3, 0}
        For n = 0 To 5
            Assert.Equal(codes(n), V3.GetPCDLevelAxisForVW(vectors(n)))
            Assert.Equal(flipped(n), V3.GetPCDLevelAxisForVW(vectors(n), True))
            Assert.Equal(codes(n), V3.GetPCDFeatureVectorAxisForVW(vectors(n)))
            Assert.Equal(codes(n) + 1, V3.GetPCDWorkplane(vectors(n)))
            Assert.Equal(codes(n) Mod 3, V3.GetPCDOriginAxisForVW(vectors(n)))
        Next
        ' Ties go to X before Y before Z; the zero vector gives 0 even when flipped.
        Assert.Equal(1, V3.GetPCDLevelAxisForVW(New Vektor3(1, 1, 1)))
        Assert.Equal(2, V3.GetPCDLevelAxisForVW(New Vektor3(0, -1, 1), True))
        Assert.Equal(0, V3.GetPCDLevelAxisForVW(New Vektor3(0, 0, 0), True))
    End Sub

    <Fact>
    Public Sub PointsLinesAndPlanes()
        Dim tilted As New Plane(0, 0, 2, 0, 0, 5)
        Assert.Equal("X 1 Y 2 Z 2", Point3.ProjectPointToPlane(New Point(1, 2, 7), tilted).ToString)
        Dim diagonal As New Line(New Point(0, 0, 0), New Vektor3(1, 1, 1))
        Assert.Equal("X 2 Y 2 Z 2", Point3.IntersectLinePlane(diagonal, tilted).ToString)
        Assert.Null(Point3.IntersectLinePlane(New Line(New Point(0, 0, 0), New Vektor3(1, 0, 0)), tilted))

        Dim alongX As New Line(New Point(0, 1, 0), New Vektor3(1, 0, 0))
        Assert.Equal("X 1 Y 1 Z 0", Point3.IntersectLineLine_New(alongX, New Line(New Point(1, 1, 5), New Vektor3(0, 0, 1))).ToString)
        ' Skew and parallel lines do not meet.
        Assert.Null(Point3.IntersectLineLine_New(alongX, New Line(New Point(1, 0, 5), New Vektor3(0, 0, 1))))
        Assert.Null(Point3.IntersectLineLine_New(alongX, New Line(New Point(0, 0, 0), New Vektor3(2, 0, 0))))

        ' A bounded line keeps its length in the plane's shadow.
        Dim rising As New Line(New Point(0, 0, 1), New Vektor3(3, 0, 4)) With {.Length = 10}
        Dim shadow As Line = rising.ProjectToPlane(New Plane(New Point(0, 0, 0), New Vektor3(0, 0, 1)))
        Assert.Equal("X 6 Y 0 Z 0", shadow.EndPoint.ToString)
        Assert.True(New Point(3, 0, 0).IsPointLaysOnBoundedLine(shadow))
        Assert.False(New Point(7, 0, 0).IsPointLaysOnBoundedLine(shadow))
        Assert.False(New Point(-1, 0, 0).IsPointLaysOnBoundedLine(shadow))
        Assert.True(New Point(6.4, 0, 0).IsPointStartOrEndPointOnBoundedLine(shadow, 0.5))
        Assert.False(New Point(6.6, 0, 0).IsPointStartOrEndPointOnBoundedLine(shadow, 0.5))
        Assert.True(New Point(7, 0, 0).IsPointLaysOnBoundedLine(New Line(New Point(0, 0, 0), New Vektor3(1, 0, 0))))
    End Sub

    <Fact>
    Public Sub CircleTakesTheDiameter()
        Dim c As New Circle(New Point(0, 0, 0), 20, New Vektor3(0, 0, 1))
        Dim chord = DirectCast(c.IntersectionWith(New Line(New Point(-20, 0, 0), New Vektor3(1, 0, 0)).ToGeometRiLine3d), GeometRi.Segment3d)
        Assert.Equal(-10, chord.P1.X, 9)
        Assert.Equal(10, chord.P2.X, 9)
    End Sub

    <Fact>
    Public Sub PCDmisPointDataAndTransforms()
        Dim pd As PointData = V3.CreatePointData(New Vektor3(1, 2, 3))
        Assert.Equal({1.0, 2.0, 3.0}, {pd.X, pd.Y, pd.Z})
        AssertVec(1, 2, 3, V3.ConvertPointData(pd))

        ' A vector is turned, not moved: the origin plays no part.
        AssertVec(1, 0, 0, V3.VectorToPCDCADCoordinates(New Vektor3(0, 1, 0), Turned90, ENUM_AXIS_TYPE.ZPLUS))
        Dim turnedOnly As DmisMatrix = Turned90()
        turnedOnly.Origin = New PointDataClass
        AssertVec(0, -1, 0, V3.ToLocalCoordinates(New Vektor3(1, 0, 0), turnedOnly, ENUM_AXIS_TYPE.ZPLUS))

        ' Through the part program: the alignment in force after the command is used (in the
        ' stand-in any command can carry the alignment part).
        Dim aligned As CommandClass = NewProgram().Add(OBTYPE.LABEL, True)
        aligned.AlignmentCommand = New AlignCmndClass With {.CadToPartMatrix = Turned90()}
        Dim v As New Vektor3(0, 2, 0)
        AssertVec(2, 0, 0, V3.ToLocalCoordinates(v, aligned))
        AssertVec(0, 2, 0, v)
        Assert.Null(V3.ToLocalCoordinates(v, CType(Nothing, Command)))
    End Sub

    <Fact>
    Public Sub AnglesBetweenMatrices()
        Dim c As Double = System.Math.Cos(System.Math.PI / 6), s As Double = 0.5
        Dim a As New AnglesBetweenMatricies_New
        a.Matrix1 = Matrix(New Vektor3(c, s, 0), New Vektor3(-s, c, 0), New Vektor3(0, 0, 1), New Vektor3(1, 2, 3))
        Assert.Equal({0.0, 0.0, -30.0}, {a.AnglesForward.X, a.AnglesForward.Y, System.Math.Round(a.AnglesForward.Z, 9)})
        Assert.Equal(30.0, a.AnglesReverse.Z, 9)
        ' No X part in the first two axes: Y is pinned to 90 and Z to 0.
        a.Matrix1 = Matrix(New Vektor3(0, 1, 0), New Vektor3(0, 0, 1), New Vektor3(1, 0, 0), New Vektor3(0, 0, 0))
        Assert.Equal({-90.0, 90.0, 0.0}, {a.AnglesForward.X, a.AnglesForward.Y, a.AnglesForward.Z})
    End Sub

    <Fact>
    Public Sub VectorsFromAndToTheFeatureCommands()
        Dim program = NewProgram()
        Dim cmd As Command = program.Add(OBTYPE.AUTO_VECTOR_POINT, True)
        cmd.FeatureCommand.PutVector(FVECTOR_TYPES.FVECTOR_VECTOR, FDATA_DATASET.FDATA_NOMINAL, 0, 3, 4)
        AssertVec(0, 0.6, 0.8, V3.GetVectorFromPCDFeature(cmd, FVECTOR_TYPES.FVECTOR_VECTOR, FDATA_DATASET.FDATA_NOMINAL))
        Assert.Null(V3.GetVectorFromPCDFeature(Nothing, FVECTOR_TYPES.FVECTOR_VECTOR, FDATA_DATASET.FDATA_NOMINAL))

        ' Written points follow each other at the insertion point, each with its ID.
        Call New VectorPoint(New Point(1, 2, 3), New Vektor3(0, 0, 1)).SchreibeVektorpunkt(cmd, "PL_1_1")
        Call New VectorPoint(New Point(4, 5, 6), New Vektor3(1, 0, 0)).SchreibeVektorpunkt(cmd, "PL_1_2")
        Assert.Equal({"PL_1_1", "PL_1_2"}, {program.Item(2).ID, program.Item(3).ID})
        Dim written As PointData = New PointDataClass
        program.Item(3).FeatureCommand.GetData(written, FDATA_TYPES.FDATA_POINT, FDATA_DATASET.FDATA_NOMINAL, FDATA_COORDSYS.FDATA_OMPLANE, "", ENUM_PLANE_TYPE.EPT_UNDEF)
        Assert.Equal("X 4 Y 5 Z 6", New Point(written).ToString)
        AssertVec(1, 0, 0, V3.GetVectorFromPCDFeature(program.Item(3), FVECTOR_TYPES.FVECTOR_VECTOR, FDATA_DATASET.FDATA_NOMINAL))
    End Sub
End Class
