''' <summary>
''' The start of the Starter: opens the log file, creates the message listeners and shows the
''' starter window with its view model. The program ends when the starter window closes, also
''' when a wait window was created but never shown.
''' </summary>
Class Application
    ''' <summary>
    ''' Set by LogfileWriter: writes the trace into the log file.
    ''' </summary>
    Private TraceListener As TextWriterTraceListener
    Private LogfileWriter As LogfileWriter
    ''' <summary>
    ''' The messenger holds its recipients weakly: these fields keep the listeners registered for
    ''' the program's life.
    ''' </summary>
    Private Listener As MessageListener
    Private ListenerSetupStarterWindow As MessageListenerSetupStarterWindow
    Private ListenerWaitForLaunch As MessageListenerWaitForLaunch

    Private Sub Application_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup
        LogfileWriter = New LogfileWriter(TraceListener)
        Listener = New MessageListener()
        ListenerSetupStarterWindow = New MessageListenerSetupStarterWindow()
        ListenerWaitForLaunch = New MessageListenerWaitForLaunch()

        ' The same chain as MessageListener's SwitchLanguageMessage handler.
        Dim settingsReader As New XMLSettingsReader()
        Dim versionReader As New XMLVersionReader(settingsReader)
        MainWindow = New StarterWindow(New StarterViewModel(versionReader))
        MainWindow.Show()
    End Sub
End Class
