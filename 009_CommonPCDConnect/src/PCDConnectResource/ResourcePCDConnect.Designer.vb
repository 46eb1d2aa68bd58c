Namespace PCDConnectResource
''' <summary>
''' The texts of Common.PCDConnect (ResourcePCDConnect.resx, English).
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Public Class ResourcePCDConnect

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
        MyBase.New
    End Sub

    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                resourceMan = New Global.System.Resources.ResourceManager("Common.PCDConnect.ResourcePCDConnect", GetType(ResourcePCDConnect).Assembly)
            End If
            Return resourceMan
        End Get
    End Property

    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            resourceCulture = value
        End Set
    End Property

    Public Shared ReadOnly Property PCDConnectSwitch_Tooltip() As String
        Get
            Return ResourceManager.GetString("PCDConnectSwitch_Tooltip", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgPCDMISProcessNotFound() As String
        Get
            Return ResourceManager.GetString("msgPCDMISProcessNotFound", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgPCDMISIsConnected() As String
        Get
            Return ResourceManager.GetString("msgPCDMISIsConnected", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgPCDMISIsNotConnected() As String
        Get
            Return ResourceManager.GetString("msgPCDMISIsNotConnected", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgPCDMISIsPPOpen() As String
        Get
            Return ResourceManager.GetString("msgPCDMISIsPPOpen", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgPCDMISIsPPNotOpen() As String
        Get
            Return ResourceManager.GetString("msgPCDMISIsPPNotOpen", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgBitteMessprogrammÖffnen() As String
        Get
            Return ResourceManager.GetString("msgBitteMessprogrammÖffnen", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgReady() As String
        Get
            Return ResourceManager.GetString("msgReady", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgPCDMISIsNotConnected_PCDIs64Bit_PRTIs32Bit() As String
        Get
            Return ResourceManager.GetString("msgPCDMISIsNotConnected_PCDIs64Bit_PRTIs32Bit", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgPCDMISIsNotConnected_PCDIs32Bit_PRTIs64Bit() As String
        Get
            Return ResourceManager.GetString("msgPCDMISIsNotConnected_PCDIs32Bit_PRTIs64Bit", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgIsUnsupportedProcessRunning() As String
        Get
            Return ResourceManager.GetString("msgIsUnsupportedProcessRunning", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgPCDMISIsRunningButHandleNotAccessible() As String
        Get
            Return ResourceManager.GetString("msgPCDMISIsRunningButHandleNotAccessible", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgPCDAndClientInDifferentRoles() As String
        Get
            Return ResourceManager.GetString("msgPCDAndClientInDifferentRoles", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgPCDMISCannotConnect_PCDIs64Bit_PRTIs32Bit() As String
        Get
            Return ResourceManager.GetString("msgPCDMISCannotConnect_PCDIs64Bit_PRTIs32Bit", resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property msgPCDMISCaption() As String
        Get
            Return ResourceManager.GetString("msgPCDMISCaption", resourceCulture)
        End Get
    End Property
End Class
End Namespace
