Namespace PcdmisSettingsWrapped

''' <summary> One entry of the wrapped settings lists </summary>
Public Class SettingWrapper

	Public Sub New(ByVal _Setting As PcdmisSettings.Setting)
		Setting = _Setting
	End Sub

	Public ReadOnly Property Setting As PcdmisSettings.Setting

End Class
End Namespace
