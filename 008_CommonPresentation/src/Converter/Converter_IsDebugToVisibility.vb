' Supplies a visibility converter for XAML: the markup extension builds a new converter for each
' place it is used and hands it the service provider from the XAML parser, which the converter
' keeps. Convert yields Visibility.Collapsed for every input, and ConvertBack yields
' Binding.DoNothing.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data
Imports System.Xaml

Namespace Converter
Public Class DebugConfigBindingExtension
    Inherits System.Windows.Markup.MarkupExtension

    Public Overrides Function ProvideValue(serviceProvider As System.IServiceProvider) As Object
        Return New Converter_IsDebugToVisibility(serviceProvider)
    End Function
End Class
Public Class Converter_IsDebugToVisibility

    Implements IValueConverter

#Region "Constructor"
    Public Property ServiceProvider As IServiceProvider

    Public Sub New()
    End Sub

    Public Sub New(_serviceProvider As IServiceProvider)

        Dim strFunctionName As String = $"{NameOf(Converter_IsDebugToVisibility)} - Sub New()"

        Try

            'Variable
            ServiceProvider = _serviceProvider

        Catch ex As Exception
            MessageBox.Show(ex.Message, strFunctionName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

    End Sub

#End Region

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert

        ' Stays the result even when reading the parameter fails, since the catch block falls
        ' through to the return.
        Dim objReturnvalue As Object = Visibility.Collapsed
        Dim strFunctionName As String = $"{NameOf(Converter_IsDebugToVisibility)} - {NameOf(Convert)}"

        Try
            Dim strValue As String = String.Empty
            If parameter IsNot Nothing Then
                ' CStr throws when the parameter cannot be turned into a string; that exception is
                ' shown in a message box.
                Dim strParameter = CStr(parameter)
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, strFunctionName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

        Return objReturnvalue

    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack

        ' Tells WPF to leave the source unchanged when the target is edited.
        Return Binding.DoNothing

    End Function

End Class
End Namespace
