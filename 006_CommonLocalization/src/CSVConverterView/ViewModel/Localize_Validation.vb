' Exposes validation error messages to the view model by reading them from the CSV converter
' resource class on every property access, so each read returns the resource's current value.
Namespace CSVConverterView.ViewModel
Public Class Localize_Validation



    Sub New()
        Dim Dummy As String = $"{ "Localize_Validation"} - { "Sub New()"}"
    End Sub


    ''' <summary>
    ''' Browsable(False) keeps this property out of design-time property grids.
    ''' </summary>
    <ComponentModel.Browsable(False)>
    ReadOnly Property SternIstKeinGültigesZeichen As String
        Get
            Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.SternIstKeinGültigesZeichen_ErrorMessage
        End Get

    End Property

    <ComponentModel.Browsable(False)>
    ReadOnly Property DiesesNormteilIstBereitsVorhanden As String
        Get
            Return Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.DiesesNormteilIstBereitsVorhanden_ErrorMessage
        End Get

    End Property


End Class
End Namespace
