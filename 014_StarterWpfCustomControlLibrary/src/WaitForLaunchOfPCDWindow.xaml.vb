Imports System.Windows
Imports StarterPresentation.Presentation
Imports Starter.Common

Public Class WaitForLaunchOfPCDWindow
    Const ConstClassName = "WaitForLaunchOfPCDWindow"

    Sub New(ByVal StarterViewModel As StarterViewModel)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Title for the message box, for example "WaitForLaunchOfPCDWindow - Sub New()".
        Dim msgTitle As String = String.Format("{0} - {1}", ConstClassName, "Sub New()")

        ' A Nothing view model is reported here instead of being thrown. The window still exists,
        ' without a DataContext.
        Try
            'Das DataContext-Objekt des WaitForLaunchOfPCDWindow-Elements auf das WaitForLaunchOfPCDViewModel-Objekt festlegen

            Me.DataContext = StarterViewModel.WaitForLaunchOfPCDViewModel
        Catch ex As Exception
            MessageBox.Show(ex.Message, msgTitle, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub


End Class
