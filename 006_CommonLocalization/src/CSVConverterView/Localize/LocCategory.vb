' Tags a property with a category whose key goes unchanged to CategoryAttribute, with no resource
' lookup.
Imports System.ComponentModel

Namespace CSVConverterView.Localize
<AttributeUsage(AttributeTargets.Property)>
Public Class LocCategory
    Inherits CategoryAttribute

    Public Sub New(ByVal strCatkey As String)
        MyBase.New(strCatkey)
    End Sub
End Class
End Namespace
