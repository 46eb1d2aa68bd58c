''' <summary>
''' class for language free strings as example log messages 
''' </summary>
Public Class LocalizeMessage

#Region "Constructors"
    ''' <summary>
    ''' Keeps no fields, so any number of instances behave alike; every property below does a fresh
    ''' resource lookup on each read instead of caching the string.
    ''' </summary>
    Public Sub New()
        String.Format("{0} - {1}", "LocalizeMessage", "Sub New()")
    End Sub
#End Region 'Constructors


#Region "Errors"

    ''' <summary>
    ''' Each getter passes the calling thread's CurrentUICulture, so the language is fixed at the
    ''' moment of the read: after the UI culture is switched, only later reads return the new
    ''' language, and a different thread may get a different language.
    ''' </summary>
    Public ReadOnly Property ErrorPCDIsRunningAlready As String
        Get
            ' The key keeps an s prefix that the property name drops; GetString returns Nothing
            ' when no entry with this exact key exists in the culture or its fallbacks, so a
            ' mistyped key fails quietly instead of throwing.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("sErrorPCDIsRunningAlready", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property IsItSaveToCloseThisPCDInstance As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("IsItSaveToCloseThisPCDInstance", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    ''' <summary>
    ''' wartemeldung vor PCD starten 
    ''' </summary>
    Public ReadOnly Property PCDMISIsLaunchingPleaseWait As String
        Get
            ' Reads the same key as LocalizeProgress.PCDIsLaunchingPleaseWait, so both properties
            ' always return identical text and one resource edit changes both.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("sPCDMISIsLaunchingPleaseWait", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
    ''' <summary>
    ''' Caption and message text are separate entries read independently; a caller combining this
    ''' with ErrorSchreibenRegistry makes two lookups, each with its own culture fallback.
    ''' </summary>
    Public ReadOnly Property ErrorSchreibenRegistryCaption As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("sErrorSchreibenRegistryCaption", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

    Public ReadOnly Property ErrorSchreibenRegistry As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("sErrorSchreibenRegistry", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
    Public ReadOnly Property ErrorRegistryKeyDoesntExist As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("sErrorRegistryKeyDoesntExist", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property

#End Region 'Errors


#Region "Confirmation"
    Public ReadOnly Property MessageBenutzeStandardDatei As String
        Get
            ' The key differs wholly from the property name, so searching the resources by the
            ' property name will not find this entry; only the string literal matters.
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("sMsgZumBenutzenDerStandardDateiMenueintragselektieren", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
    Public ReadOnly Property MessageErrorCopyUserFiles As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("sErrorCopyUserFiles", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
    Public ReadOnly Property CaptionCopyUserFiles As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("sCaptionCopyUserFiles", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
    Public ReadOnly Property UserFilesCopyFrom As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("sFromCopyUserFiles", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
    Public ReadOnly Property UserFilesCopyTo As String
        Get
            Return Global.StarterPresentation.Localization.Starter.Resources.PCDStarter.ResourceManager.GetString("sToCopyUserFiles", System.Threading.Thread.CurrentThread.CurrentUICulture)
        End Get
    End Property
#End Region 'Confirmation

End Class
