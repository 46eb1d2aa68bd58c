' Supplies localized display texts for the CSV converter view's enumeration values, with one
' read-only String property per value, each returning an entry of ResourceCSVConverter. Nothing is
' cached or stored, so every read asks ResourceCSVConverter again. The class holds no state of its
' own, and an instance needs no setup before use.
Imports Common.Localization.CSVKonverter.Resources

Namespace CSVConverterView.ViewModel
    Public Class Localize_Enumeration

        ''' <summary>
        ''' Returns the same resource entry as ENUM_FILTER_AUS further down, so grouping option off
        ''' and filter off always show identical text, and editing that one resource changes both.
        ''' </summary>
        Public ReadOnly Property ENUM_GROUPINGOPTION_OFF As String
            Get
                Return ResourceCSVConverter.ENUM_FILTER_AUS
            End Get
        End Property

        ''' <summary>
        ''' Maps to a filter resource rather than one named after the grouping option, so edits to
        ''' ENUM_FILTER_SET also change this text.
        ''' </summary>
        Public ReadOnly Property ENUM_GROUPINGOPTION_SET As String
            Get
                Return ResourceCSVConverter.ENUM_FILTER_SET
            End Get
        End Property

        ''' <summary>
        ''' Maps to ENUM_FILTER_DATEI, so the grouping option file shares its text with that filter
        ''' resource entry.
        ''' </summary>
        Public ReadOnly Property ENUM_GROUPINGOPTION_FILE As String
            Get
                Return ResourceCSVConverter.ENUM_FILTER_DATEI
            End Get
        End Property

        Public ReadOnly Property ENUM_FILTER_AUS As String
            Get
                Return ResourceCSVConverter.ENUM_FILTER_AUS
            End Get
        End Property

        Public ReadOnly Property ENUM_ESFTYPE_UNKOWN As String
            Get
                Return ResourceCSVConverter.ENUM_ESFTYPE_UNKOWN
            End Get
        End Property

        Public ReadOnly Property ENUM_ESFTYPE_HOLE As String
            Get
                Return ResourceCSVConverter.ENUM_ESFTYPE_HOLE
            End Get
        End Property

        Public ReadOnly Property ENUM_ESFTYPE_POINT As String
            Get
                Return ResourceCSVConverter.ENUM_ESFTYPE_POINT
            End Get
        End Property

        Public ReadOnly Property ENUM_ESFTYPE_CONTOURPOINT As String
            Get
                Return ResourceCSVConverter.ENUM_ESFTYPE_CONTOURPOINT
            End Get
        End Property

        Public ReadOnly Property ENUM_ESFTYPE_STANDARDPART As String
            Get
                Return ResourceCSVConverter.ENUM_ESFTYPE_STANDARDPART
            End Get
        End Property

        Public ReadOnly Property ENUM_WRITE_FEATUREMODE_VW_NORM_FEATURE As String
            Get
                Return ResourceCSVConverter.ENUM_WRITE_FEATUREMODE_VW_NORM_FEATURE
            End Get
        End Property

        Public ReadOnly Property ENUM_WRITE_FEATUREMODE_ESF_FEATURE As String
            Get
                Return ResourceCSVConverter.ENUM_WRITE_FEATUREMODE_ESF_FEATURE
            End Get
        End Property

        Public ReadOnly Property ENUM_WRITE_FEATUREMODE_PCDMIS_FEATURE As String
            Get
                Return ResourceCSVConverter.ENUM_WRITE_FEATUREMODE_PCDMIS_FEATURE
            End Get
        End Property

    End Class
End Namespace
