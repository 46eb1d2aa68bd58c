Imports Common.Localization.CSVKonverter.Resources

Namespace CSVConverterView.ViewModel
    ''' <summary>
    ''' Label texts for binding, read from the resources on every get. Typ and Name use _Text keys,
    ''' the others use _Content keys.
    ''' </summary>
    Public Class Localize_Label

        ''' <summary>
        ''' The class raises no property-change notification, so a bound control picks up a text
        ''' only when its binding is evaluated, not when the resource value later differs.
        ''' </summary>
        Public ReadOnly Property Typ As String
            Get
                Return ResourceCSVConverter.Typ_Text
            End Get
        End Property

        ''' <summary>
        ''' This property names a label text, not this object.
        ''' </summary>
        Public ReadOnly Property Name As String
            Get
                Return ResourceCSVConverter.Name_Text
            End Get
        End Property

        ''' <summary>
        ''' Returns the resource string as it stands, with no trimming, formatting or check for
        ''' Nothing.
        ''' </summary>
        Public ReadOnly Property ElementInMessprogramm As String
            Get
                Return ResourceCSVConverter.ElementInMessprogramm_Content
            End Get
        End Property

        Public ReadOnly Property ElementInDatei As String
            Get
                Return ResourceCSVConverter.ElementInDatei_Content
            End Get
        End Property

        ''' <summary>
        ''' A new label needs both a matching read-only property here and a key in the resource
        ''' class it reads.
        ''' </summary>
        Public ReadOnly Property GruppiertNach As String
            Get
                Return ResourceCSVConverter.GruppiertNach_Content
            End Get
        End Property

        ''' <summary>
        ''' Filter and Filtername read separate resource keys, so their texts can differ
        ''' independently.
        ''' </summary>
        Public ReadOnly Property Filter As String
            Get
                Return ResourceCSVConverter.Filter_Content
            End Get
        End Property

        Public ReadOnly Property Filtername As String
            Get
                Return ResourceCSVConverter.Filtername_Content
            End Get
        End Property

        ''' <summary>
        ''' CurrentFilter and ActiveFilter also read separate keys, so changing one resource entry
        ''' leaves the other label untouched.
        ''' </summary>
        Public ReadOnly Property CurrentFilter As String
            Get
                Return ResourceCSVConverter.CurrentFilter_Content
            End Get
        End Property

        Public ReadOnly Property ActiveFilter As String
            Get
                Return ResourceCSVConverter.ActiveFilter_Content
            End Get
        End Property

    End Class
End Namespace
