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


End Class
