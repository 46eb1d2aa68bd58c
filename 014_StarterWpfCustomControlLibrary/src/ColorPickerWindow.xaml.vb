''' <summary>
''' Picks SelectedColorName of the StarterViewModel given as DataContext, from StandardColorNames
''' or typed as a name or hex value. MessageListener opens it modally and closes it on the OK and
''' Cancel messages.
''' </summary>
Public Class ColorPickerWindow
End Class
