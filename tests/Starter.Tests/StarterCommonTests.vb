Imports System.IO
Imports Starter.Common
Imports Xunit

Public Class StarterCommonTests
    Private ReadOnly OldFolder As String = Path.Combine(TestFolder.Root, "Contoso Instruments", "SOLLETIX Starter")
    ''' <summary>
    ''' These are the same old and new folders that GetFilename uses under TestFolder.Root.
    ''' </summary>
    Private ReadOnly NewFolder As String = Path.Combine(TestFolder.Root, "Contoso", "Starter")

    ''' <summary>
    ''' xUnit builds a new instance for each test, so both folders are removed before every test and
    ''' a leftover cannot decide whether there is anything to move.
    ''' </summary>
    Public Sub New()
        For Each folder In {OldFolder, NewFolder}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Next
    End Sub

    <Fact>
    Public Sub OldSettingsFileIsMovedToTheNewFolder()
        Directory.CreateDirectory(OldFolder)
        Dim oldFile As String = Path.Combine(OldFolder, "SOLLETIXStarterSettings.Settingsxml")
        Call New Settings With {.CultureInfoName = "cs-CZ"}.XMLSerialize(oldFile)

        ' Finds the file under its old name in the old folder and moves it, renamed, into the new
        ' one. Its content survives, as the culture read back shows.
        Dim newFile As String = Settings.GetFilename()

        Assert.Equal(Path.Combine(NewFolder, "StarterSettings.Settingsxml"), newFile.Replace("\", "/"))
        Assert.False(File.Exists(oldFile))
        Assert.Equal("cs-CZ", Settings.XmlDeserialize(newFile).CultureInfoName)
    End Sub

    <Fact>
    Public Sub CorruptFilesAreReplacedByDefaults()
        Dim folder As String = TestFolder.NewFolder()
        Dim settingsFile As String = Path.Combine(folder, "corrupt.Settingsxml")
        Dim versionsFile As String = Path.Combine(folder, "corrupt.verxml")
        File.WriteAllText(settingsFile, "<Settings><Language>")
        File.WriteAllText(versionsFile, "<PCDVersions><PCDVersion>")

        Assert.Equal("en-US", Settings.XmlDeserialize(settingsFile).CultureInfoName)
        Assert.Empty(PCDVersions.XmlDeserialize(versionsFile))
        ' The second read must give the defaults again, whatever the first read left in the files.
        Assert.Equal("en-US", Settings.XmlDeserialize(settingsFile).CultureInfoName)
        Assert.Empty(PCDVersions.XmlDeserialize(versionsFile))
    End Sub
End Class
