Imports System.ComponentModel
Imports System.IO
Imports System.Windows
Imports Common.PCDInfo
Imports Starter.Common
Imports StarterDataAccess.PcdmisRegistryJson
Imports StarterPresentation.Localization.Starter.Resources

''' <summary>
''' Starts the version selected in the starter. The checks and the wait windows run on the UI
''' thread; copying the user files, writing the search paths, the command file and the start of
''' pcdlrn.exe run in a BackgroundWorker, so the UI stays responsive. Once PC-DMIS runs, the starter
''' is hidden and closed; after a failure its text is shown and the starter stays open.
''' </summary>
Public Class LaunchPCD

    Private Const ConstClassName As String = "LaunchPCD"
    Private Const ConstExecutableName As String = "pcdlrn.exe"

    ''' <summary>
    ''' The step the worker is in; after a failure it names the step that failed.
    ''' </summary>
    Private Enum LaunchStep
        CopyUserFiles
        WriteSearchPaths
        CommandFile
        StartPCD
    End Enum

    Private ReadOnly StarterViewModel As StarterViewModel
    Private ReadOnly Version As PCDVersion
    Private ReadOnly Settings As Settings
    Private ReadOnly Localize As Localization.Localize
    Private PCDInfo As ClsPCDInfo
    Private UserFilesFolder As String
    Private CurrentStep As LaunchStep

    Public Sub New(_StarterViewModel As StarterViewModel)
        StarterViewModel = _StarterViewModel
        Version = StarterViewModel.SelectedPCDVersion
        Settings = StarterViewModel.Settings
        Localize = StarterViewModel.Localize
    End Sub

    ''' <summary>
    ''' Checks that no PC-DMIS runs and that the version names a pcdlrn.exe, shows the wait windows
    ''' and starts the worker. The list holds further command-line arguments for pcdlrn.exe, after
    ''' the version's StartupOptions.
    ''' </summary>
    Public Sub LaunchPCDMIS_FromBackGroundWorker(ByVal arguments As List(Of String))
        Const ConstMethodName As String = "LaunchPCDMIS_FromBackGroundWorker"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
        Try
            ' Only one instance of PC-DMIS can run.
            If Process.GetProcessesByName(Path.GetFileNameWithoutExtension(ConstExecutableName)).Length > 0 Then
                MessageBox.Show(Localize.Message.ErrorPCDIsRunningAlready, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Exit Sub
            End If
            If Version Is Nothing OrElse Not File.Exists(Version.InstallDir) OrElse
                Not String.Equals(Path.GetFileName(Version.InstallDir), ConstExecutableName, StringComparison.OrdinalIgnoreCase) Then
                MessageBox.Show($"{PCDStarter.sUnzulässigeEXE}{vbCrLf}{Version?.InstallDir}", PCDStarter.sErrorPCDLRNEXE, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Exit Sub
            End If
            PCDInfo = New ClsPCDInfo(Version.InstallDir)
            UserFilesFolder = Path.GetDirectoryName(PCDInfo.PcdUserSettingsJSONFile)

            StarterViewModel.WaitForLaunchOfPCDViewModel.Title = Version.VersionsName
            StarterViewModel.WartenAufPCDFensterPresenter.Title = Version.VersionsName
            ShowLabel(Localize.Progress.PCDIsLaunchingPleaseWait)
            StarterViewModel.WaitForLaunchOfPCDViewModel.ShowDialog()
            StarterViewModel.WartenAufPCDFensterPresenter.ShowDialog()

            Dim worker As New BackgroundWorker With {.WorkerReportsProgress = True}
            AddHandler worker.DoWork, AddressOf Worker_DoWork
            AddHandler worker.ProgressChanged, AddressOf Worker_ProgressChanged
            AddHandler worker.RunWorkerCompleted, AddressOf Worker_RunWorkerCompleted
            worker.RunWorkerAsync(arguments)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. An exception ends the work; CurrentStep then names the step.
    ''' </summary>
    Private Sub Worker_DoWork(sender As Object, e As DoWorkEventArgs)
        Dim worker As BackgroundWorker = DirectCast(sender, BackgroundWorker)

        ' The user files come first, so the search paths written next stay in the copied settings.
        CurrentStep = LaunchStep.CopyUserFiles
        If Not String.IsNullOrEmpty(Version.SettingsDir) Then CopyUserFiles(Version.SettingsDir, UserFilesFolder)

        CurrentStep = LaunchStep.WriteSearchPaths
        Dim writer As New ClsSchreibeStarterPfade(PCDInfo, Version)

        If Version.IsCommandFileEnabled Then
            CurrentStep = LaunchStep.CommandFile
            worker.ReportProgress(0, CurrentStep)
            RunCommandFile(Version.ComandFile, Settings.CurrentTimeoutPCDMIS)
        End If

        CurrentStep = LaunchStep.StartPCD
        worker.ReportProgress(0, CurrentStep)
        Dim commandLine As New List(Of String) From {Version.StartupOptions}
        commandLine.AddRange(DirectCast(e.Argument, List(Of String)))
        StartPCD(Version.InstallDir, String.Join(" ", commandLine.Where(Function(a) Not String.IsNullOrWhiteSpace(a))), Settings.CurrentTimeoutPostPCDMIS)
    End Sub

    ''' <summary>
    ''' Runs on the UI thread: the wait windows show what the worker waits for.
    ''' </summary>
    Private Sub Worker_ProgressChanged(sender As Object, e As ProgressChangedEventArgs)
        If DirectCast(e.UserState, LaunchStep) = LaunchStep.CommandFile Then
            Dim timeout As Integer = Settings.CurrentTimeoutPCDMIS
            Dim duration As String = If(timeout < 0, PCDStarter.sCbx_PrePCDMIS_Unlimited, $"{timeout} {PCDStarter.sCbx_PrePCDMIS_Milliseconds}")
            ShowLabel($"{PCDStarter.sCbx_PrePCDMIS_Wait} {duration} {PCDStarter.sCbx_PrePCDMIS_ForTheTerminationOfTheShellCommands}")
        Else
            ShowLabel(Localize.Progress.PCDIsLaunchingPleaseWait)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread: closes the wait windows, then ends the starter once PC-DMIS runs, or
    ''' shows the failed step's text and leaves the starter open.
    ''' </summary>
    Private Sub Worker_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs)
        Const ConstMethodName As String = "Worker_RunWorkerCompleted"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
        Try
            StarterViewModel.WaitForLaunchOfPCDViewModel.CloseDialog()
            StarterViewModel.WartenAufPCDFensterPresenter.CloseDialog()
            If e.Error Is Nothing Then
                StarterViewModel.Hide()
                StarterViewModel.CloseApplication()
                Exit Sub
            End If

            Dim reason As String = $"{vbCrLf}{vbCrLf}{e.Error.Message}"
            Select Case CurrentStep
                Case LaunchStep.CopyUserFiles
                    MessageBox.Show($"{Localize.Message.MessageErrorCopyUserFiles}{vbCrLf}{Localize.Message.UserFilesCopyFrom} {Version.SettingsDir}{vbCrLf}{Localize.Message.UserFilesCopyTo} {UserFilesFolder}{reason}",
                                    Localize.Message.CaptionCopyUserFiles, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Case LaunchStep.WriteSearchPaths
                    MessageBox.Show($"{Localize.Message.ErrorSchreibenRegistry}{reason}", Localize.Message.ErrorSchreibenRegistryCaption, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Case LaunchStep.CommandFile
                    MessageBox.Show($"{PCDStarter.sErrorInBefehlszeilenDatei}{vbCrLf}{Version.ComandFile}{reason}", PCDStarter.sErrorBefehlzeile, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Case LaunchStep.StartPCD
                    MessageBox.Show($"{PCDStarter.sErrorStartingPCD}{vbCrLf}{Version.InstallDir}{reason}", PCDStarter.sCaptionsErrorStartingPCD, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    Private Sub ShowLabel(text As String)
        StarterViewModel.WaitForLaunchOfPCDViewModel.LabelPCDMISIsLaunching = text
        StarterViewModel.WartenAufPCDFensterPresenter.LabelPCDMISIsLaunching = text
    End Sub

#Region "Steps"
    ''' <summary>
    ''' Copies every file below sourceFolder to the same place below targetFolder, replacing files
    ''' that are there already.
    ''' </summary>
    Public Shared Sub CopyUserFiles(sourceFolder As String, targetFolder As String)
        Dim source As String = Path.GetFullPath(sourceFolder).TrimEnd(Path.DirectorySeparatorChar)
        For Each sourceFile As String In Directory.GetFiles(source, "*", SearchOption.AllDirectories)
            Dim targetFile As String = Path.Combine(targetFolder, sourceFile.Substring(source.Length + 1))
            Directory.CreateDirectory(Path.GetDirectoryName(targetFile))
            File.Copy(sourceFile, targetFile, True)
        Next
    End Sub

    ''' <summary>
    ''' Hands the command file's lines to the command interpreter (ComSpec, cmd.exe), in the file's
    ''' folder, and waits for it to end, at most timeout milliseconds; a negative timeout waits
    ''' without limit. PC-DMIS is started after the wait, whether the commands have ended or not.
    ''' </summary>
    Public Shared Sub RunCommandFile(commandFile As String, timeout As Integer)
        Dim commands As String = File.ReadAllText(commandFile)
        Dim startInfo As New ProcessStartInfo(Environment.GetEnvironmentVariable("ComSpec")) With {
            .UseShellExecute = False,
            .RedirectStandardInput = True,
            .CreateNoWindow = True,
            .WorkingDirectory = Path.GetDirectoryName(Path.GetFullPath(commandFile))
        }
        Using shell As Process = Process.Start(startInfo)
            shell.StandardInput.WriteLine(commands)
            shell.StandardInput.Close()
            shell.WaitForExit(If(timeout < 0, System.Threading.Timeout.Infinite, timeout))
        End Using
    End Sub

    ''' <summary>
    ''' Starts pcdlrn.exe in its folder and waits, at most timeout milliseconds, until it takes
    ''' input. Throws when it cannot be started or has already ended.
    ''' </summary>
    Public Shared Sub StartPCD(executable As String, arguments As String, timeout As Integer)
        Dim startInfo As New ProcessStartInfo(executable, arguments) With {
            .UseShellExecute = True,
            .WorkingDirectory = Path.GetDirectoryName(executable)
        }
        Using pcd As Process = Process.Start(startInfo)
            pcd.WaitForInputIdle(timeout)
        End Using
    End Sub
#End Region

End Class
