' Description attribute that stores the given text directly, with no resource lookup and no
' culture involved.
Imports System.ComponentModel

Namespace CSVConverterView.Localize
<AttributeUsage(AttributeTargets.All)>
Public Class LocalizeDescriptionAttribute
    Inherits DescriptionAttribute
    Public Sub New(ByVal value As String)
        DescriptionValue = value
    End Sub
End Class
End Namespace
