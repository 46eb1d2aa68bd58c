''' <summary>
''' Klasse enthält Meldungen in der Bearbeitungszeit , z.B Event PCD starting 
''' </summary>
Public Class LocalizeProgress
    Public Sub New()
        String.Format("{0} - {1}", "LocalizeProgress", "Sub New()")
    End Sub

    ''' <summary>
    ''' wird während Programm startet 
    ''' </summary>
    Public ReadOnly Property PCDIsLaunchingPleaseWait As String
        Get
            ' Shares its key with LocalizeMessage.PCDMISIsLaunchingPleaseWait, so both always
            ' return the same text for a culture.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("sPCDMISIsLaunchingPleaseWait", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
End Class
