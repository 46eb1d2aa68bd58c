''' <summary>
''' Closed, resized and given cursors by MessageListenerSetupStarterWindow. Keep at most one open.
''' </summary>
Public Class SetupVersionsWindow
End Class
