Imports StarterPresentation.Presentation
Imports System.Windows.Threading
Imports Starter.Common
Imports System.Windows

''' <summary>
''' DataContext is the passed view model. Passing Nothing leaves the bindings without a source and
''' raises no error.
''' </summary>
Public Class StarterWindow
    Private viewModel As StarterViewModel

    'Abbildung eines CustomStarterWindow (CSW). Übergeben wird die
    'Datenquelle des CSW-Elements. Das ist das ViewModel des Views.
    Sub New(ByVal starterViewModel As StarterViewModel)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.viewModel = starterViewModel
        'Das DataContext-Objekt des StarterWindow-Elements auf das viewModel-Objekt festlegen
        Me.DataContext = Me.viewModel
    End Sub

    ' The window's events go to the view model's commands. DataContext is read at each event:
    ' MessageListener gives the window a new view model when the language is switched.
    Private Sub StarterWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        TryCast(DataContext, StarterViewModel)?.Command_WindowLoaded.Execute(e)
    End Sub

    Private Sub StarterWindow_SizeChanged(sender As Object, e As SizeChangedEventArgs) Handles Me.SizeChanged
        TryCast(DataContext, StarterViewModel)?.Command_WindowSizeChanged.Execute(e)
    End Sub

    Private Sub StarterWindow_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles Me.Closing
        TryCast(DataContext, StarterViewModel)?.CommandWindowClosing.Execute(e)
    End Sub

    Private Sub StarterWindow_ContentRendered(sender As Object, e As EventArgs) Handles Me.ContentRendered
        TryCast(DataContext, StarterViewModel)?.CommandWindowContentRendered.Execute(e)
    End Sub


End Class
