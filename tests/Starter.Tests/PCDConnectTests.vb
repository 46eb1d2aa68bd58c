Imports System.Reflection
Imports Common.PCDConnect
Imports Xunit

Public Class PCDConnectTests

    ''' <summary>
    ''' Every text the connection shows comes from the neutral resources: a key that is missing
    ''' there reads as Nothing.
    ''' </summary>
    <Fact>
    Public Sub EveryMessageAndTooltipHasAText()
        ' Both types expose their texts as public shared properties, so each one is read with
        ' Nothing as the instance.
        For Each texts As Type In {GetType(Localized_Messages), GetType(Localized_Tooltip)}
            For Each p As PropertyInfo In texts.GetProperties(BindingFlags.Public Or BindingFlags.Static)
                Assert.False(String.IsNullOrEmpty(CStr(p.GetValue(Nothing))), p.Name)
            Next
        Next
    End Sub

    <Fact>
    Public Sub NoPCDMISProcessIsProcessNotFound()
        ' The empty process list is a precondition: with pcdlrn running, the second assert would
        ' not test the not-found case.
        Assert.Empty(Process.GetProcessesByName("pcdlrn"))
        Assert.Equal(PCDConnect.PCDProcessState.ProcessNotFound, PCDConnect.CheckPCDProcess())
    End Sub

    ''' <summary>
    ''' A 64-bit pcdlrn with a 32-bit client, and the reverse, each give their own bitness state.
    ''' Both 64-bit with only pcdlrn elevated gives DifferentRoles. Both 32-bit with both elevated
    ''' gives Running.
    ''' </summary>
    <Theory>
    <InlineData(True, False, False, False, PCDConnect.PCDProcessState.PCDIs64Bit_ClientIs32Bit)>
    <InlineData(False, True, False, False, PCDConnect.PCDProcessState.PCDIs32Bit_ClientIs64Bit)>
    <InlineData(True, True, True, False, PCDConnect.PCDProcessState.DifferentRoles)>
    <InlineData(False, False, True, True, PCDConnect.PCDProcessState.Running)>
    Public Sub BitnessAndRoleOfPCDMISAgainstThisProgram(IsPCD64Bit As Boolean, IsClient64Bit As Boolean,
                                                         IsPCDElevated As Boolean, IsClientElevated As Boolean,
                                                         Expected As PCDConnect.PCDProcessState)
        Assert.Equal(Expected, PCDConnect.CompareProcesses(IsPCD64Bit, IsClient64Bit, IsPCDElevated, IsClientElevated))
    End Sub

End Class
