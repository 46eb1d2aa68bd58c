''' <summary>
''' Saves a Settings instance and returns whether saving succeeded.
''' </summary>
Public Interface ISettingsWriter
    Function SaveSettings(_Settings As Settings) As Boolean
End Interface
