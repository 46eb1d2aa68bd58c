' Gives the view the localized file-dialog filter strings for text and XML files, reading
' ResourceCSVConverter again on each access.
Imports Common.Localization.CSVKonverter.Resources

Namespace CSVConverterView.ViewModel
    Public Class Localize_Filter

        Public ReadOnly Property TxtAllFiles As String
            Get
                Return ResourceCSVConverter.TxtAllFiles_Filter
            End Get
        End Property


        Public ReadOnly Property XmlFilterFiles As String
            Get
                Return ResourceCSVConverter.XmlFilterFiles_Filter
            End Get
        End Property

    End Class
End Namespace
