' Converts enum values to and from display text for a type converter. It prefers each member's
' DescriptionAttribute text and falls back to the member name. Attribute.GetCustomAttribute also
' finds derived attributes, so members marked with LocDescription show and accept their resource
' text. Only String is offered as a conversion target or source.
Namespace CSVConverterView.Localize
Public Class Helper_EnumConverter
    Inherits System.ComponentModel.EnumConverter

    Private _enumType As Type

    Public Sub New(type As Type)
        MyBase.New(type)
        _enumType = type
    End Sub

    Public Overrides Function CanConvertTo(context As System.ComponentModel.ITypeDescriptorContext, destType As Type) As Boolean
        Return destType Is GetType(String)
    End Function

    Public Overrides Function ConvertTo(context As System.ComponentModel.ITypeDescriptorContext, culture As Globalization.CultureInfo, value As Object, destType As Type) As Object

        ' The value must be a defined member of the enum. An undefined or combined flags value has
        ' no name, and GetField then fails.
        Dim fi = _enumType.GetField([Enum].GetName(_enumType, value))
        Dim dna = CType(Attribute.GetCustomAttribute(fi, GetType(ComponentModel.DescriptionAttribute)), ComponentModel.DescriptionAttribute)

        If dna IsNot Nothing Then
            Return dna.Description
        Else
            Return value.ToString()
        End If

    End Function

    Public Overrides Function CanConvertFrom(context As System.ComponentModel.ITypeDescriptorContext, srcType As Type) As Boolean
        Return srcType Is GetType(String)
    End Function

    Public Overrides Function ConvertFrom(context As System.ComponentModel.ITypeDescriptorContext, culture As Globalization.CultureInfo, value As Object) As Object

        ' Scans the fields for a description equal to the given text and returns that member. If
        ' none matches, the text is parsed as a member name, which throws when the text is neither
        ' a description nor a name.
        For Each fi In _enumType.GetFields()
            Dim dna = CType(Attribute.GetCustomAttribute(fi, GetType(ComponentModel.DescriptionAttribute)), ComponentModel.DescriptionAttribute)

            If dna IsNot Nothing AndAlso DirectCast(value, String) = dna.Description Then
                Return [Enum].Parse(_enumType, fi.Name)
            End If
        Next

        Return [Enum].Parse(_enumType, DirectCast(value, String))

    End Function
End Class
End Namespace
