Imports System.Globalization
Imports System.Threading
Imports StarterPresentation.Localization
Imports Xunit

Public Class StarterLocalizationTests
    ''' <summary>
    ''' Texts whose word is the same as the English one in that language.
    ''' </summary>
    Private ReadOnly SameWord As String() = {"es-ES Validation.Fehler"}

    ''' <summary>
    ''' Texts LaunchPCD reads from PCDStarter directly, where no Localize group has them.
    ''' </summary>
    Private Shared ReadOnly LaunchKeys As String() = {"sErrorPCDLRNEXE", "sUnzulässigeEXE", "sCbx_PrePCDMIS_Wait", "sCbx_PrePCDMIS_Milliseconds",
        "sCbx_PrePCDMIS_Unlimited", "sCbx_PrePCDMIS_ForTheTerminationOfTheShellCommands", "sErrorInBefehlszeilenDatei", "sErrorBefehlzeile",
        "sErrorStartingPCD", "sCaptionsErrorStartingPCD"}

    ''' <summary>
    ''' Every text of every Localize group, as "Group.Property", and the launch texts, read in the
    ''' given UI culture.
    ''' </summary>
    Private Shared Function ReadTexts(cultureName As String) As Dictionary(Of String, String)
        Dim saved As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(cultureName)
        Try
            Dim texts As New Dictionary(Of String, String)
            Dim localize As New Localize()
            For Each group In GetType(Localize).GetProperties()
                For Each member In group.PropertyType.GetProperties()
                    texts.Add($"{group.Name}.{member.Name}", CStr(member.GetValue(group.GetValue(localize))))
                Next
            Next
            For Each key In LaunchKeys
                texts.Add(key, StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString(key))
            Next
            Return texts
        Finally
            Thread.CurrentThread.CurrentUICulture = saved
        End Try
    End Function

    <Fact>
    Public Sub EveryKeyTheLocalizeGroupsReadIsInTheNeutralResource()
        ' en-US, the settings' default, has no satellite and reads the neutral (English) resource.
        Dim missing = ReadTexts("en-US").Where(Function(t) String.IsNullOrEmpty(t.Value)).Select(Function(t) t.Key)

        Assert.Empty(missing)
    End Sub

    <Fact>
    Public Sub EachLanguageReturnsItsOwnText()
        Dim english As Dictionary(Of String, String) = ReadTexts("en-US")

        Dim notOwn = {"de-DE", "it-IT", "es-ES", "pt-BR", "cs-CZ"}.SelectMany(
            Function(cultureName) ReadTexts(cultureName).Where(Function(t) String.IsNullOrEmpty(t.Value) OrElse
                (t.Value = english(t.Key) AndAlso Not SameWord.Contains($"{cultureName} {t.Key}"))).Select(Function(t) $"{cultureName} {t.Key}")).ToList()

        Assert.Empty(notOwn)
    End Sub
End Class
