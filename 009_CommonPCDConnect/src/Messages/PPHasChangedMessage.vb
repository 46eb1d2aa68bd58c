' Wraps one Boolean, HasChanged, set by the constructor and writable afterwards.
Imports System.Windows

Namespace Messages
Public Class PPHasChangedMessage
	Private _HasChanged As Boolean

	Public Sub New(_HasChanged As Boolean)
		Dim strMethodeName As String = $"{NameOf(Messages)} - {NameOf(PPHasChangedMessage)}"
		Try
			' The parameter shares the field's name, so writing _HasChanged here would assign the
			' parameter to itself; the store goes through the property instead.
			Me.HasChanged = _HasChanged
		Catch ex As Exception
			MessageBox.Show(ex.Message, strMethodeName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
		End Try
	End Sub

	Public Property HasChanged() As Boolean
		Get
			Return _HasChanged
		End Get
		Set(ByVal value As Boolean)
			_HasChanged = value
		End Set
	End Property

End Class
End Namespace
