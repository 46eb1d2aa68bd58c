''' <summary>
''' Klasse enthält Texte der Datei- und Ordnerdialoge
''' </summary>
Public Class LocalizeFileDialog

    ''' <summary>
    ''' Nothing is held here. Every property below asks the resource manager again, so a culture
    ''' change shows on the next read without a new object.
    ''' </summary>
    Public Sub New()
        String.Format("{0} - {1}", "LocalizeFileDialog", "Sub New()")
    End Sub

    ''' <summary>
    ''' Filter name of *.*; FilterAllFiles reads the same entry.
    ''' </summary>
    Public ReadOnly Property AllFiles As String
        Get
            ' GetString with an explicit culture falls back through its parent cultures to the
            ' neutral resources. It returns Nothing only when no level holds the key.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("fileDialogAllFiles", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    ''' <summary>
    ''' Filter name of the versions files (*.verxml).
    ''' </summary>
    Public ReadOnly Property Filter As String
        Get
            ' This reads its own key, separate from the executable and command file filters below.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("filterFileDialog", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property FilterAllFiles As String
        Get
            ' This sits beside AllFiles so that either name can be bound. Because both read one
            ' key, a change to that entry shows in both.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("fileDialogAllFiles", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    ''' <summary>
    ''' First filter name of the program picker (*.exe).
    ''' </summary>
    Public ReadOnly Property FilterExecutable As String
        Get
            ' FilterExecutable and FilterExecutableFiles read two different keys, so the two texts
            ' are translated and changed apart from each other.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("filterExecutableFileDialog", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property FilterExecutableFiles As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("fileDialogExecutableFiles", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property FilterShellCommandFile As String
        Get
            ' Like the other texts here, this is read in the culture of the calling thread, so a
            ' dialog built on a worker thread gets that thread's UI culture.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("filterShellCommandFileDialog", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    ''' <summary>
    ''' Dialog titles and folder browser descriptions of PCDVersionView.
    ''' </summary>
    Public ReadOnly Property TitleSelectExecutableFile As String
        Get
            ' Each of the six titles reads its own ucPCDVersion key. No two of them share an
            ' entry, so each dialog's text is changed on its own.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionPCDLRNEXEFileDialogDescription", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property TitleSelectProbeFolder As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionProbeDirFolderDialogDescription", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property TitleSelectMessprogrammFolder As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionPPDirFolderDialogDescription", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property TitleSelectUnterprogrammFolder As String
        Get
            ' The getter builds and caches nothing, so two reads in a row return equal text unless
            ' the UI culture changed between them.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionSubProgDirFolderDialogDescription", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property TitleSelectEinstellungenFolder As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionSettingsDirFolderDialogDescription", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    ''' <summary>
    ''' The key says FolderDialog, but the text titles the command file picker.
    ''' </summary>
    Public ReadOnly Property TitleSelectShellCommandFile As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionShellCommandFileDirFolderDialogDescription", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
End Class
