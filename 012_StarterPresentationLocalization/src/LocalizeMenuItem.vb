''' <summary>
''' Klasse enthält Menueeinträge
''' </summary>
Public Class LocalizeMenuItem

    Public Sub New()
        String.Format("{0} - {1}", "LocalizeMenuItem", "Sub New()")
    End Sub

    ''' <summary>
    ''' StarterViewModel appends the standard file's name in brackets when the file exists.
    ''' </summary>
    Public ReadOnly Property UseStandardFile As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("StandardDateiVerwendenToolStripMenuItemText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
End Class
