' Exposes three read-only strings from the ResourceCSVConverter resources for file dialogs, two
' filters and one title, fetched on each read; LocalizeCSV hands an instance out through its
' Dialog property.
Imports System.Windows
Imports Common.Localization.CSVKonverter.Resources

Namespace CSVConverterView.ViewModel
    Public Class Localize_Dialog

        Public ReadOnly Property XmlFileFilter As String
            Get
                Return ResourceCSVConverter.IppDmsFileOpen_Filter
            End Get
        End Property

        Public ReadOnly Property SectionCutPrgFileOpenFilter As String
            Get
                Return ResourceCSVConverter.SectionCutPrgFileOpenFilter_Filter
            End Get
        End Property

        Public ReadOnly Property XmlFileTitle As String
            Get
                Return ResourceCSVConverter.IppDmsFileOpen_Title
            End Get
        End Property

    End Class
End Namespace
