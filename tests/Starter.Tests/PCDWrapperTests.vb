Imports Common.PCDWrapper
Imports PCDLRN
Imports Xunit
Imports SPoint = Common.Math.SOLLETIX.Point
Imports Vektor3 = Common.Math.SOLLETIX.Vektor3
Imports VectorPoint = Common.Math.SOLLETIX.VectorPoint

''' <summary>
''' Common.PCDWrapper on the paths without a WPF type, against the PC-DMIS stand-in. Read through
''' only, as their bodies name the WPF MessageBox: the part program list (ClsPPsWrapper), reading
''' and wrapping the commands (ClsCommandsWrapper, ClsCommandWrapper), features, comments, probes
''' and tips, and the CAD wrappers.
''' </summary>
Public Class PCDWrapperTests
    Private Shared Function NewProgram() As Commands
        Return New ApplicationClass().PartPrograms.Add("Test", UNITTYPE.Unset, "", "").Commands
    End Function

    Private Shared Function Areas(Items As Integer, ByRef Threads As Integer) As String()
        Return ClsReadArea.CreateReadAreas(Items, Threads).Select(Function(a) a.ToString).ToArray
    End Function

    <Fact>
    Public Sub CommandsAreSplitIntoOneReadAreaPerThread()
        ' The last area takes the rest.
        Dim threads = 3
        Assert.Equal({"T=1 S=1 E=3", "T=2 S=4 E=6", "T=3 S=7 E=10"}, Areas(10, threads))
        Assert.Equal(3, threads)
        ' Fewer commands than threads: one thread a command.
        threads = 32
        Assert.Equal({"T=1 S=1 E=1", "T=2 S=2 E=2"}, Areas(2, threads))
        Assert.Equal(2, threads)
        ' No commands: one empty area, which a loop runs through zero times.
        threads = 4
        Assert.Equal({"T=1 S=1 E=0"}, Areas(0, threads))
        Assert.Equal(1, threads)
    End Sub

    <Fact>
    Public Sub UidsTakenFromAMovingCursorFindTheirCommandsAgain()
        Dim cmds = NewProgram()
        For Each id In {"A", "B", "C"}
            cmds.Add(OBTYPE.LABEL, True).ID = id
        Next
        ' As the read threads do: one command object walks the list, a uid is taken at each step.
        Dim cursor = cmds.Item(1)
        Dim uids As New List(Of ClsUID)
        For i = 1 To cmds.Count
            uids.Add(New ClsUID(cursor, cmds))
            cursor.Next()
        Next
        ' A command put in between moves the others along but not their uids.
        cmds.InsertionPointAfter(cmds.Item(1))
        cmds.Add(OBTYPE.LABEL, True).ID = "X"
        Assert.Equal({"A", "B", "C"}, uids.Select(Function(u) u.FindCommandFromUid.ID))
        Assert.Equal("B (LABEL)", uids(1).ToString)
        uids(1).FindCommandAndPositionCursorBehindIt()
        Assert.Equal("B", cmds.CurrentCommand.ID)
    End Sub

    <Fact>
    Public Sub PolylinePointsAreWrittenAsVectorPointsIntoTwoGroups()
        Dim cmds = NewProgram()
        cmds.Add(OBTYPE.LABEL, True).ID = "START"
        ' As Command_WriteCadPolyLineOnSurface writes polyline PL_3 with two points.
        Dim current = cmds.CurrentCommand
        Dim outer As New ClsUID(current)
        current = outer.CreateAndWriteGroupToPCD(current, "PL_3_CadPolyLinesOnSurface")
        Dim inner As New ClsUID(current)
        current = inner.CreateAndWriteGroupToPCD(current, "PL_3")
        Call New VectorPoint(New SPoint(1, 2, 3), New Vektor3(0, 0, 1)).SchreibeVektorpunkt(current, "PL_3_1")
        Call New VectorPoint(New SPoint(4, 5, 6), New Vektor3(0, 1, 0)).SchreibeVektorpunkt(current, "PL_3_2")
        current = inner.Group.CloseGroupAndPositionCursonBehindEndGroupCommand
        outer.Group.CloseGroupAndPositionCursonBehindEndGroupCommand()
        ' What is written next follows the outer group.
        cmds.Add(OBTYPE.LABEL, True).ID = "NEXT"

        Dim written = Enumerable.Range(1, cmds.Count).Select(Function(i) $"{cmds.Item(i).Type} {cmds.Item(i).ID}".Trim)
        Assert.Equal({"LABEL START", "POLEADG PL_3_CadPolyLinesOnSurface", "POLEADG PL_3",
                      "AUTO_VECTOR_POINT PL_3_1", "AUTO_VECTOR_POINT PL_3_2", "POLEADGEND", "POLEADGEND", "LABEL NEXT"}, written)
        Assert.Equal(OBTYPE.POLEADGEND, current.Type)
    End Sub

    <Fact>
    Public Sub ATipIsCalibratedOnlyWithADateAndATimeThatRead()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Dim tip As New ClsTipWrapper With {.wDate = "02/15/24", .wTime = "14:30:05"}
            Assert.True(tip.IsCalibrated)
            ' Reading the state leaves the user's culture alone.
            Assert.Equal("de-DE", Threading.Thread.CurrentThread.CurrentCulture.Name)
            ' ResetTip's marker.
            tip.wTime = "Unknown"
            Assert.False(tip.IsCalibrated)
            ' Month before day, as in the US: there is no 15th month.
            Assert.False(New ClsTipWrapper With {.wDate = "15/02/24", .wTime = "14:30:05"}.IsCalibrated)
            ' Never calibrated.
            Assert.False(New ClsTipWrapper().IsCalibrated)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub
End Class
