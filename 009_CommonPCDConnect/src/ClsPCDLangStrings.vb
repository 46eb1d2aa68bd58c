' Reads two localized texts once at construction by evaluating GETSETTING expressions through the
' given PCDLRN command, then exposes them read-only.
Imports System.Windows
Imports PCDLRN

Public Class ClsPCDLangStrings

#Region "Members"
	Private Const ConstClassName As String = "ClsPCDLangStrings"

	''' <summary>
	''' Untyped, so these fields and the properties below are Object; they stay Nothing when no
	''' command is given or a lookup throws.
	''' </summary>
	Private _PathLinesCreatedMessage
	Private _HideProbePathLinesMessage

#End Region ' Members

#Region "Constructor"
	Public Sub New(_cmd As Command)
		Dim strMethodeName As String = $"{ConstClassName} - Sub New()"
		Try

			If _cmd IsNot Nothing Then

				' If this lookup throws, the next one is skipped and the error only appears in a
				' message box, so construction still completes.
				_PathLinesCreatedMessage = CType(_cmd, ICommand).SolveExpression("GETSETTING(""LangStr(2518)"")").StringValue
				_HideProbePathLinesMessage = CType(_cmd, ICommand).SolveExpression("GETSETTING(""LangStr(33000)"")").StringValue
			End If

		Catch ex As Exception
			MessageBox.Show(ex.Message, strMethodeName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
		End Try
	End Sub
#End Region ' Constructor

#Region "Properties"
	Public ReadOnly Property PathLinesCreatedMessage()
		Get
			Return _PathLinesCreatedMessage
		End Get
	End Property
	Public ReadOnly Property HideProbePathLinesMessage()
		Get
			Return _HideProbePathLinesMessage
		End Get
	End Property

#End Region 'Properties
End Class
