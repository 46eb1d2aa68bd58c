''' <summary>
''' Klasse enthält Tooltips 
''' </summary>
Public Class LocalizeTooltip

    ''' <summary>
    ''' Holds no fields; every tooltip is fetched on demand, so a change to CurrentUICulture on the
    ''' calling thread affects the next read of any property here.
    ''' </summary>
    Public Sub New()
        String.Format("{0} - {1}", "LocalizeElse", "Sub New()")
    End Sub

    'Toolstrip im main 

    Public ReadOnly Property Öffnen As String
        Get
            ' Same key as LocalizeText.Open, so this tooltip and the toolstrip caption return the
            ' same string.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ÖffnenToolStripButton", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property


    ''' <summary>
    ''' SpeichernUnter reads SpeichernToolStripButton; property and key names differ, so find this
    ''' text through the literal, not the property name.
    ''' </summary>
    Public ReadOnly Property SpeichernUnter As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("SpeichernToolStripButton", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property

    Public ReadOnly Property NachLinks As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("MoveLeftToolStripButton", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property

    Public ReadOnly Property NachRechts As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("MoveRightToolStripButton", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property

    Public ReadOnly Property AddNew As String
        Get
            ' AddNew and Delete use German keys (Neu, Löschen) under English property names; the
            ' umlaut in the Delete key has to survive any re-encoding of this file, or GetString
            ' will not find the entry and returns Nothing.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("NeuToolStripButton", System.Threading.Thread.CurrentThread.CurrentUICulture)

        End Get

    End Property


    Public ReadOnly Property Delete As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("LöschenToolStripButton", System.Threading.Thread.CurrentThread.CurrentUICulture)

        End Get

    End Property

    Public ReadOnly Property Ausschneiden As String
        Get
            ' The cut, copy and paste tooltips follow the pattern of a German word plus
            ' ToolStripButton, and each is resolved on its own with its own culture fallback.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("AusschneidenToolStripButton", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property

    Public ReadOnly Property Kopieren As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("KopierenToolStripButton", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property

    Public ReadOnly Property Einfügen As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("EinfügenToolStripButton", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get

    End Property
End Class
