Imports System.IO
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Points the per-user data folder (LocalApplicationData) into a new temporary folder before
''' the code under test reads it.
''' </summary>
Public Module TestFolder
    Public ReadOnly Root As String = Init()

    Private Function Init() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "StarterTests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", folder)
        Return folder
    End Function

    ''' <summary>
    ''' A new empty folder below Root.
    ''' </summary>
    Public Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Root, Guid.NewGuid().ToString("N"))).FullName
    End Function
End Module
