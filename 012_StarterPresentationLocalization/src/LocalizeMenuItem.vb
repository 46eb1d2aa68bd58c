''' <summary>
''' Klasse enthält Menueeinträge
''' </summary>
Public Class LocalizeMenuItem

    ''' <summary>
    ''' Nothing is held here. Each property reads its resource at access, in the calling thread's UI
    ''' culture.
    ''' </summary>
    Public Sub New()
        String.Format("{0} - {1}", "LocalizeMenuItem", "Sub New()")
    End Sub

    ''' <summary>
    ''' StarterViewModel appends the standard file's name in brackets when the file exists.
    ''' </summary>
    Public ReadOnly Property UseStandardFile As String
        Get
            ' Its key differs from those of StandardFile and AssignStandardFile, so the three
            ' standard-file texts are worded apart from each other.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("StandardDateiVerwendenToolStripMenuItemText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    ''' <summary>
    ''' Menu texts of the starter window.
    ''' </summary>
    Public ReadOnly Property Language As String
        Get
            ' A menu bound to these texts shows a new culture only after it reads the property
            ' again, because nothing here raises a change.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("SpracheToolStripMenuItemText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property StandardFile As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("StandardDateiStripMenuItemText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property AssignStandardFile As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("StandardDateiFestlegenToolStripMenuItemText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    ''' <summary>
    ''' OpenLogfile and OpenLogfileFolder read separate keys, so the entry for the file and the one
    ''' for its folder are worded apart.
    ''' </summary>
    Public ReadOnly Property OpenLogfile As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("OpenLogfileToolStripMenuItemText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property OpenLogfileFolder As String
        Get
            ' This returns Nothing when no culture level has the key, as ResourceManager.GetString
            ' does.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("OpenLogfileFolderToolStripMenuItemText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
End Class
