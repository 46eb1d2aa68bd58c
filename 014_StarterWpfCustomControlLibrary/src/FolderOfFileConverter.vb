Imports System.Globalization
Imports System.IO
Imports System.Windows.Data

''' <summary>
''' The folder of a file path: the settings editor command takes the install folder, while
''' InstallDir holds the path of pcdlrn.exe. A path that cannot be read gives Nothing.
''' </summary>
Public Class FolderOfFileConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Try
            Return Path.GetDirectoryName(CStr(value))
        Catch
            Return Nothing
        End Try
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return Binding.DoNothing
    End Function
End Class
