Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

Namespace Converter
''' <summary>
''' Returns Visible only for a non-Nothing collection whose count is above zero. Nothing, a
''' non-enumerable value, or an empty collection gives Collapsed.
''' </summary>
Public Class Converter_CounterToVisibility : Implements IValueConverter
	''' <summary> returns visibility enum by evaluated epresionvlaue of the View Settings </summary>
	''' <param name="value">calculated value from the binding properties from ViewModel</param>
	''' <param name="targetType"></param>
	''' <param name="parameter">unused at current implementation</param>
	''' <param name="culture"></param>
	''' <returns>Visibility</returns>
	''' <remarks>
	''' Converter use examples
	''' <VMC:Converter_CounterToVisibility x:Key="Converter_CounterToVisibility"/>
	'''Visibility="{Binding CollVisibleGRMs, Converter={StaticResource Converter_CounterToVisibility}}">
	'''Visibility="{Binding Path=CollGRMs, Converter={StaticResource Converter_CounterToVisibility}, ConverterParameter=1}">
	''' </remarks>
	Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
		Dim strReturnValue = Visibility.Collapsed 'primary return value

		Try
			'no value (value = empty)
			If value Is Nothing Then
				strReturnValue = Visibility.Collapsed
				GoTo ReturnCheckpoint
			End If

			Dim intCounter As Integer = 0

			'get count of the List/collection/array
			If TypeOf value Is IEnumerable Then
				' Count is looked up at run time. An enumerable with no Count member throws, which
				' shows the message box and leaves the result Collapsed.
				intCounter = value.count
			End If

			Dim strParameter As String = CStr(parameter)

			If intCounter > 0 Then
				strReturnValue = Visibility.Visible
			End If

		Catch ex As Exception
			MessageBox.Show(ex.Message, NameOf(Converter_CounterToVisibility) & " - " & NameOf(Convert) & "()", MessageBoxButton.OK, MessageBoxImage.Exclamation)
		End Try

ReturnCheckpoint: 'skipping to ReturnCheckpoint in case of an empty value

		Return strReturnValue

	End Function

	Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack

		Dim strReturnValue = New NotImplementedException(NameOf(Converter_CounterToVisibility) & " - " & NameOf(ConvertBack) & "()")

		Return strReturnValue

	End Function

End Class
End Namespace
