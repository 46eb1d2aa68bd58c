Imports System.IO
Imports StarterPresentation.Presentation
Imports Xunit

''' <summary>
''' The plain steps of the launch (LaunchPCD's worker); the launch itself is WPF-bound.
''' </summary>
Public Class LaunchPCDTests

    <Fact>
    Public Sub UserFilesReplaceThoseInTheUserDataFolder()
        Dim settingsDir As String = TestFolder.NewFolder()
        Dim userData As String = TestFolder.NewFolder()
        File.WriteAllText(Path.Combine(settingsDir, "UserSettings.json"), "saved")
        Directory.CreateDirectory(Path.Combine(settingsDir, "Toolbars"))
        File.WriteAllText(Path.Combine(settingsDir, "Toolbars", "Main.dat"), "toolbar")
        ' UserSettings.json exists on both sides and must end up with the saved text, while
        ' Other.dat has no saved counterpart and must be left as it is.
        File.WriteAllText(Path.Combine(userData, "UserSettings.json"), "current")
        File.WriteAllText(Path.Combine(userData, "Other.dat"), "other")

        ' The copy also walks subfolders: Toolbars exists only in the settings folder and must be
        ' created under the user data folder together with its file.
        LaunchPCD.CopyUserFiles(settingsDir, userData)

        Assert.Equal("saved", File.ReadAllText(Path.Combine(userData, "UserSettings.json")))
        Assert.Equal("toolbar", File.ReadAllText(Path.Combine(userData, "Toolbars", "Main.dat")))
        Assert.Equal("other", File.ReadAllText(Path.Combine(userData, "Other.dat")))
    End Sub

    ''' <summary>
    ''' The command interpreter is ComSpec; here the POSIX shell reads the lines.
    ''' </summary>
    Private Shared Function MakeCommandFile(commands As String) As String
        ' The variable stays set for the rest of the test process and is not restored.
        Environment.SetEnvironmentVariable("ComSpec", "/bin/sh")
        Dim commandFile As String = Path.Combine(TestFolder.NewFolder(), "commands.txt")
        File.WriteAllText(commandFile, commands)
        Return commandFile
    End Function

    <Fact>
    Public Sub CommandFileRunsInItsFolderAndANegativeTimeoutWaitsForItsEnd()
        ' The one-second sleep makes out.txt appear late, so the check passes only if the call
        ' waited. The relative name lands beside the command file only when that folder is the
        ' working directory.
        Dim commandFile As String = MakeCommandFile("sleep 1" & vbLf & "echo done > out.txt")

        LaunchPCD.RunCommandFile(commandFile, -1000)

        Assert.Equal("done", File.ReadAllText(Path.Combine(Path.GetDirectoryName(commandFile), "out.txt")).Trim())
    End Sub

    <Fact>
    Public Sub TheWaitForTheCommandFileEndsAtTheTimeout()
        Dim commandFile As String = MakeCommandFile("sleep 10")
        Dim watch As Stopwatch = Stopwatch.StartNew()

        LaunchPCD.RunCommandFile(commandFile, 200)

        ' The elapsed time must be at least the 200 ms timeout and far below the 10 s the command
        ' would take. The upper bound leaves room for the shell to start.
        Assert.InRange(watch.ElapsedMilliseconds, 200, 5000)
    End Sub
End Class
