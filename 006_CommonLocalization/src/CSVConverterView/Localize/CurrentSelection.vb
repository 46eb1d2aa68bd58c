' Holds one language code shared across the whole application; it starts as "de" and accepts any
' string without checking it.
Namespace CSVConverterView.Localize
Public Class CurrentSelection
    Private Shared _selectedLanguage As String = "de"

    Public Shared Property SelectedLanguage() As String

        Get
            Return _selectedLanguage
        End Get
        Set(ByVal Value As String)
            _selectedLanguage = Value
        End Set
    End Property

End Class
End Namespace
