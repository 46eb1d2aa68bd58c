' Trace listener that shows each trace message in a message box, prefixed with "Write: " or
' "WriteLine: ".
Imports System.Diagnostics
Imports System.Security.Permissions

Public Class SimpleListener : Inherits TraceListener

	<HostProtection(SecurityAction.LinkDemand, Synchronization:=True)>
	Public Overrides Sub Write(ByVal message As String)
		MsgBox("Write: " & message)
	End Sub

	<HostProtection(SecurityAction.LinkDemand, Synchronization:=True)>
	Public Overrides Sub WriteLine(ByVal message As String)
		MsgBox("WriteLine: " & message)
	End Sub

End Class
