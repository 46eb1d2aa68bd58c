' Sets a display name by looking up its key in the ResourceCSVConverter resources, using the
' current thread's UI culture when the attribute is created.
Imports System.ComponentModel

Namespace CSVConverterView.Localize
<AttributeUsage(AttributeTargets.All)>
Public Class LocDisplayname
    Inherits DisplayNameAttribute

    Public Sub New(ByVal sCatkey As String)
        Dim sNew As String

        sNew = Global.Common.Localization.CSVKonverter.Resources.ResourceCSVConverter.ResourceManager.GetString(sCatkey, System.Threading.Thread.CurrentThread.CurrentUICulture)

        DisplayNameValue = sNew
    End Sub
End Class
End Namespace
