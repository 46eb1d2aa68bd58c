''' <summary>
''' Supplies a Settings instance from whatever store an implementation reads.
''' </summary>
Public Interface ISettingsReader
    Function GetSettings() As Settings
End Interface
