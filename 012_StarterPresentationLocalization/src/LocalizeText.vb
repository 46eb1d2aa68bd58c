''' <summary>
''' Klasse enthält Bezeichnungen 
''' </summary>
Public Class LocalizeText

    ''' <summary>
    ''' Like the other Localize classes it stores nothing; each property resolves its key against
    ''' the same PCDStarter resource manager every time it is read.
    ''' </summary>
    Public Sub New()
        String.Format("{0} - {1}", "LocalizeElse", "Sub New()")
    End Sub
    Public ReadOnly Property Browse As String
        Get
            ' Culture fallback applies per key: with CurrentUICulture de-AT and only German
            ' resources present, GetString tries de-AT, then de, then the neutral resources, and
            ' returns the first match it finds.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionbtnBrowse", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property

    'Toolstrip:
    Public ReadOnly Property Open As String
        Get
            ' Uses the same key as LocalizeTooltip.Öffnen, so the toolstrip caption and its
            ' tooltip always share one text; the key contains an umlaut and must match the
            ' resource name character for character.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ÖffnenToolStripButton", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property
    'Bezeichnungen der linken Listviewspalte im ucPCDVersion 
    'Versionsname
    Public ReadOnly Property VersionName As String
        Get
            ' These label keys are named after ucPCDVersion controls, not after the properties, so
            ' renaming either the property or the resource entry means updating this literal by
            ' hand.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionlblVersionNameText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property
    'Startupoptions
    Public ReadOnly Property StartupOptions As String
        Get
            ' Unlike its neighbours this key starts with ucPCD without Version; the literal is
            ' matched exactly, so bringing it in line with the others would break the lookup.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDlblStartupOptionsText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
    'Installationsverzeichnis
    Public ReadOnly Property InstallDir As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionlblInstallDirText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property
    'Lernverzeichnis Tastersystem
    Public ReadOnly Property ProbeDir As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionlblProbeDirText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property
    'Messprogrammverzeichnis 
    Public ReadOnly Property Messprogramme As String
        Get
            ' Property name and key diverge here (Messprogramme against PPDir), so trace this text
            ' through the literal rather than the property name.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionlblPPDirText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property
    'Unterprogramme 
    Public ReadOnly Property Unterprogramme As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionlblSubProgDirText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property
    'Einstellungen
    Public ReadOnly Property Einstellungen As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionlblSettingsDirText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property
    'Befehlszeilendatei
    Public ReadOnly Property Befehlszeilendatei As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDVersionlblShellCommandFileText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property

    'Color Picker 
    Public ReadOnly Property FarbnameOderHex As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("FarbnameOderHexText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property


    'Buttons:
    Public ReadOnly Property Launch As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("btnLaunchText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property Close As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("btnCloseText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property Cancel As String
        Get
            ' Cancel reads a German-named key ending in Content while its neighbours end in Text;
            ' a key missing from the whole culture chain yields Nothing rather than an exception.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ButtonAbbruchContent", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property SettingsEditor As String
        Get
            ' Since the value is read on each access, a control showing this header only changes
            ' language if it reads the property again after the UI culture changes.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("MenuItemSettingsEditorHeader", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

End Class
