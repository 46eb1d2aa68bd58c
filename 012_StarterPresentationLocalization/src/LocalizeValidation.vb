''' <summary>
''' Klasse enthält Validationsmeldungen genutzt von ucPCDversion Validation 
''' </summary>
Public Class LocalizeValidation
    ''' <summary>
    ''' Stores nothing; validation texts are looked up anew on each read, so messages shown during
    ''' validation follow the UI culture current at that moment.
    ''' </summary>
    Public Sub New()
        String.Format("{0} - {1}", "LocalizeElse", "Sub New()")
    End Sub

    Public ReadOnly Property DateiNichtVorhanden As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("FileDoesntExist", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
    Public ReadOnly Property OrdnerNichtVorhanden As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("FolderDoesntExist", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
    'Generic error message text 
    Public ReadOnly Property Fehler As String
        Get
            ' Generic error text stored under the key ErrorText; like the others, it falls back to
            ' the neutral resources when the current culture lacks the entry.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ErrorText", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property PleaseCorrecFileOrPathname As String
        Get
            ' The key ucPCDValidatingTabPage is named after the tab page, not after the message,
            ' so look for that name when editing this text.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("ucPCDValidatingTabPage", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
End Class
