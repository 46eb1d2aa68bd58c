''' <summary>
''' Exposes the PCDConnectSwitch tooltip text straight from the ResourcePCDConnect resources.
''' </summary>
Public Class Localized_Tooltip

	Public Shared ReadOnly Property PCDConnectSwitch() As String
		Get
			Return (PCDConnectResource.ResourcePCDConnect.PCDConnectSwitch_Tooltip)
		End Get
	End Property
End Class
