Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports System.Reflection.Emit
Imports Common.PCDInfo
Imports Common.PCDInfo.PcdmisSettingsWrapped
Imports Microsoft.Win32
Imports Xunit

Public Class PCDInfoTests

    ''' <summary>
    ''' A pcdlrn.exe in a new folder whose only content is the given file version.
    ''' </summary>
    Private Shared Function MakePcdlrn(fileVersion As String) As String
        Dim folder As String = TestFolder.NewFolder()
        ' With Save access the assembly is written to folder when Save is called. The module file
        ' name matches the saved name, so the only file produced is pcdlrn.exe.
        Dim builder = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("pcdlrn"), AssemblyBuilderAccess.Save, folder)
        builder.SetCustomAttribute(New CustomAttributeBuilder(GetType(AssemblyFileVersionAttribute).GetConstructor({GetType(String)}), {fileVersion}))
        ' Builds the unmanaged version resource from the assembly's attributes, including the file
        ' version set above, and that resource is what the file's version info reports.
        builder.DefineVersionInfoResource()
        builder.DefineDynamicModule("pcdlrn.exe", "pcdlrn.exe")
        builder.Save("pcdlrn.exe")
        Return Path.Combine(folder, "pcdlrn.exe")
    End Function

    Private Shared Sub WriteSetting(file As String, section As String, entry As String)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        ' The file holds one entry whose value fields are all empty, so a value read back later
        ' can only come from the handler.
        IO.File.WriteAllText(file, $"[
  {{
    ""Section"": ""{section}"",
    ""Entry"": ""{entry}"",
    ""OriginalValue"": """",
    ""DefaultValues"": [ """", """", """", """", """" ]
  }}
]")
    End Sub

    <Fact>
    Public Sub InstalledVersionsAreTheRegisteredExecutablesThatExist()
        ' Points the Mono registry at a new empty folder, so the CLSID keys below start from
        ' nothing.
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", TestFolder.NewFolder())
        Dim pcdlrn As String = MakePcdlrn("2023.1.0.0")
        Dim missing As String = Path.Combine(TestFolder.NewFolder(), "pcdlrn.exe")
        ' The four values are a quoted path with an argument, the bare path, a path with no file
        ' behind it, and a .dll that was never written. Only pcdlrn is expected, and only once, so
        ' both forms of the same exe collapse into one entry.
        Dim servers = {$"""{pcdlrn}"" /Automation", pcdlrn, missing, Path.ChangeExtension(pcdlrn, ".dll")}
        For i = 0 To servers.Length - 1
            ' The doubled braces are escapes, giving the keys CLSID\{0} to CLSID\{3}.
            Using key = Registry.ClassesRoot.CreateSubKey($"CLSID\{{{i}}}\LocalServer32")
                key.SetValue("", servers(i))
            End Using
        Next

        Dim installed = New ClsPCDInfo().AllInstalledValidPcdVersions()
        Assert.Equal({pcdlrn}, installed)

        Dim pcdInfo As New ClsPCDInfo(installed.Single())
        Assert.Equal("PC-DMIS 2023.1", pcdInfo.PCDDisplayName)
        ' Version 2023.1.0.0 gives the 2023.1 folder. Backslashes are turned into slashes so the
        ' path compares on a POSIX file system.
        Assert.Equal(Path.Combine(TestFolder.Root, "LANTALIA", "PcdmisUserData", "2023.1", "UserSettings.json"), pcdInfo.PcdUserSettingsJSONFile.Replace("\", "/"))

        Dim pcdInfos As New ObservableCollection(Of ClsPCDInfo) From {New ClsPCDInfo(missing), pcdInfo, New ClsPCDInfo()}
        ' The entry whose exe is missing and the one built with no path are dropped from the
        ' collection, and pcdInfo stays.
        pcdInfo.AllInstalledValidPcdVersions(pcdInfos)
        Assert.Equal({pcdInfo}, pcdInfos)
    End Sub

    ''' <summary>
    ''' A 2025 (minor 0) version with DefaultPartProgram in its user settings and
    ''' LoadProbeUserSearchDirectory under USER_Option in its system settings.
    ''' </summary>
    Private Shared Function MakeVersion(ByRef userFile As String, ByRef systemFile As String) As ClsPCDInfo
        Dim pcdlrn As String = MakePcdlrn("2025.0.0.0")
        ' File version 2025.0.0.0 gives a folder named 2025, without the .0 that 2023.1 keeps.
        userFile = Path.Combine(TestFolder.Root, "LANTALIA", "PcdmisUserData", "2025", "UserSettings.json")
        systemFile = Path.Combine(Path.GetDirectoryName(pcdlrn), "System", "CMM_System.json")
        WriteSetting(userFile, "Option", "DefaultPartProgram")
        WriteSetting(systemFile, "USER_Option", "LoadProbeUserSearchDirectory")
        Return New ClsPCDInfo(pcdlrn)
    End Function

    <Fact>
    Public Sub ChangedSettingIsSavedToTheVersionsUserSettings()
        Dim userFile As String = Nothing, systemFile As String = Nothing
        Dim pcdInfo As ClsPCDInfo = MakeVersion(userFile, systemFile)
        Dim systemJson As String = File.ReadAllText(systemFile)

        ' Root index 1 addresses the user settings list.
        Assert.True(New ClsSettingsHandler(pcdInfo).SetValue(1, "Option", "DefaultPartProgram", "C:\PP"))

        Dim value As String = Nothing
        Assert.True(New ClsSettingsHandler(pcdInfo).GetValue(1, "Option", "DefaultPartProgram", value))
        Assert.Equal("C:\PP", value)
        ' The system file is unchanged byte for byte, so the write went only to the user file.
        Assert.Equal(systemJson, File.ReadAllText(systemFile))
    End Sub

    <Fact>
    Public Sub EntriesAreLookedUpInTheListTheRootIndexNames()
        Dim userFile As String = Nothing, systemFile As String = Nothing
        Dim pcdInfo As ClsPCDInfo = MakeVersion(userFile, systemFile)
        Dim userJson As String = File.ReadAllText(userFile)
        Dim handler As New ClsSettingsHandler(pcdInfo)
        Dim value As String = Nothing

        ' Index 1 does not reach the system settings entry, and an entry missing from the user
        ' list is not added.
        Assert.False(handler.GetValue(1, "USER_Option", "LoadProbeUserSearchDirectory", value))
        Assert.False(handler.SetValue(1, "Option", "SubroutineUserSearchDirectory", "C:\Sub"))
        ' Root index 2 addresses the system settings list.
        Assert.True(handler.SetValue(2, "USER_Option", "LoadProbeUserSearchDirectory", "C:\Probes"))

        Assert.Equal(userJson, File.ReadAllText(userFile))
        ' A new handler reads from disk, so this shows the value was saved, while the user file
        ' stayed as it was.
        Assert.True(New ClsSettingsHandler(pcdInfo).GetValue(2, "USER_Option", "LoadProbeUserSearchDirectory", value))
        Assert.Equal("C:\Probes", value)
    End Sub
End Class
