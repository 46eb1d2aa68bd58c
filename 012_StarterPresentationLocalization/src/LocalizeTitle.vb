''' <summary>
''' Klasse enthält Menue-Titles 
''' </summary>
Public Class LocalizeTitle

#Region "Constructors"

    ''' <summary>
    ''' No state is kept; each title is looked up from the shared PCDStarter resources on every
    ''' read, using the thread's current UI culture.
    ''' </summary>
    Public Sub New()
        String.Format("{0} - {1}", "LocalizeElse", "Sub New()")
    End Sub

#End Region 'Constructors

    Public ReadOnly Property Setup As String
        Get
            ' The keys in this class mix naming schemes (ToolStripMenuItemText, Header, Text,
            ' Title); each literal must equal its resource name exactly, because the resource
            ' manager compares names case-sensitively by default.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("SetupToolStripMenuItemText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property Color As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("MenuItemColorToolHeader", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property


    Public ReadOnly Property Hilfe As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("HilfeToolStripMenuItemText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
    Public ReadOnly Property MainWindow As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("frmMainText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property
    Public ReadOnly Property SetupVersion As String
        Get
            ' The key is spelled frmSetupPCVDVersionText, with PCVD rather than PCD; the literal
            ' must keep that spelling to match the resource entry.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("frmSetupPCVDVersionText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get


    End Property
    Public ReadOnly Property ColorPickerWindow As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ColorPickerWindowTitle", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

End Class
