' Sets a description by looking up its key in the ResourceCSVConverter resources, using the
' thread's UI culture when the attribute is instantiated. A missing key leaves the description
' Nothing.
Imports System.ComponentModel

Namespace CSVConverterView.Localize
<AttributeUsage(AttributeTargets.Field Or AttributeTargets.Property)>
Public Class LocDescription
    Inherits DescriptionAttribute

    Public Sub New(ByVal sCatkey As String)
        Dim sNew As String

        sNew = Global.Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ResourceManager.GetString(sCatkey, System.Threading.Thread.CurrentThread.CurrentUICulture)

        DescriptionValue = sNew
    End Sub
End Class
End Namespace
