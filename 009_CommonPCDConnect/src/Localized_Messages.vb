''' <summary>
''' Useful for localizing the messages shown by the message boxes.
''' </summary>
Public Class Localized_Messages
    ''' <summary>
    ''' Every getter here is a shared pass-through to an entry of ResourcePCDConnect; nothing is
    ''' cached in this class, so each access repeats the resource lookup.
    ''' </summary>
    Public Shared ReadOnly Property ToolTip_PCDProcessNotFound() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgPCDMISProcessNotFound
        End Get
    End Property

    ''' <summary>
    ''' The connected and not-connected texts come from two separate entries, so callers pick one
    ''' from the connection state they already know.
    ''' </summary>
    Public Shared ReadOnly Property ToolTip_Connected() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgPCDMISIsConnected
        End Get
    End Property

    Public Shared ReadOnly Property ToolTip_NotConnected() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgPCDMISIsNotConnected
        End Get
    End Property

    Public Shared ReadOnly Property ToolTip_PPIsOpen() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgPCDMISIsPPOpen
        End Get
    End Property
    ''' <summary>
    ''' The property and its resource key keep their German names with umlauts, which VB accepts in
    ''' identifiers; callers must spell them exactly.
    ''' </summary>
    Public Shared ReadOnly Property Hauptaktivität_BitteMessprogrammÖffnen() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgBitteMessprogrammÖffnen
        End Get
    End Property
    Public Shared ReadOnly Property Hauptaktivität_Ready() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgReady
        End Get
    End Property

    Public Shared ReadOnly Property ToolTip_PPIsNotOpen() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgPCDMISIsPPNotOpen
        End Get
    End Property


    ''' <summary>
    ''' The resource key names the client side PRT while the property says Client, so search by the
    ''' key when tracing where the text is defined.
    ''' </summary>
    Public Shared ReadOnly Property ToolTip_PCDIs64Bit_ClientIs32Bit() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgPCDMISIsNotConnected_PCDIs64Bit_PRTIs32Bit
        End Get
    End Property

    Public Shared ReadOnly Property ToolTip_PCDIs32Bit_ClientIs64Bit() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgPCDMISIsNotConnected_PCDIs32Bit_PRTIs64Bit
        End Get
    End Property

    Public Shared ReadOnly Property ToolTip_IsUnsupportedProcessRunning() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgIsUnsupportedProcessRunning
        End Get
    End Property

    Public Shared ReadOnly Property Message_PCDIsRunningButHandleNotAccessible() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgPCDMISIsRunningButHandleNotAccessible
        End Get
    End Property

    ''' <summary>
    ''' Returns the msgPCDAndClientInDifferentRoles entry unchanged; any placeholders in it are not
    ''' filled here.
    ''' </summary>
    Public Shared ReadOnly Property PCDAndClientInDifferentRoles() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgPCDAndClientInDifferentRoles
        End Get
    End Property

    ''' <summary>
    ''' Reads the CannotConnect entry, which is separate from the NotConnected entry behind
    ''' ToolTip_PCDIs64Bit_ClientIs32Bit, so the two texts can be edited independently.
    ''' </summary>
    Public Shared ReadOnly Property PCDIs64Bit_ClientIs32Bit() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgPCDMISCannotConnect_PCDIs64Bit_PRTIs32Bit
        End Get
    End Property

    Public Shared ReadOnly Property PCDIs32Bit_ClientIs64Bit() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgPCDMISIsNotConnected_PCDIs32Bit_PRTIs64Bit
        End Get
    End Property

    ''' <summary>
    ''' The caption comes from its own msgPCDMISCaption entry, independent of all the message texts
    ''' above.
    ''' </summary>
    Public Shared ReadOnly Property Caption() As String
        Get
            Return PCDConnectResource.ResourcePCDConnect.msgPCDMISCaption
        End Get
    End Property

End Class
