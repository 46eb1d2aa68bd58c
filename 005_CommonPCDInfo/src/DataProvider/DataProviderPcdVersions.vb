' Builds the list of installed PC-DMIS versions for WPF bindings. GetPcdVersions wraps each
' executable path returned by ClsPCDInfo.AllInstalledValidPcdVersions in its own ClsPCDInfo, and
' the other two methods start from that list. Every call scans the registry again. A failure is
' shown in a message box rather than thrown.
Imports System.Windows
Imports System.Windows.Data
Imports System.Collections.ObjectModel

Namespace DataProvider

<System.Windows.Markup.ContentProperty("ContentProperty")>
<System.Windows.Markup.RuntimeNameProperty("RuntimeNamePropertyAttribute")>
<System.ComponentModel.DesignTimeVisible(True)>
<System.Windows.Markup.Ambient>
Public NotInheritable Class DataProviderPcdVersions
	Private Sub New()
	End Sub

	Public Shared Function GetPcdVersions() As ObservableCollection(Of ClsPCDInfo)
		Dim strReturnCollPcdVersion As New ObservableCollection(Of ClsPCDInfo)

		Try
			'this is blocking the UI thread for a while, because talking to COM
			Dim pcdInfo = New ClsPCDInfo
			Dim pcds = pcdInfo.AllInstalledValidPcdVersions

			For Each pcd As String In pcds
				strReturnCollPcdVersion.Add(New ClsPCDInfo(pcd))
			Next

		Catch ex As Exception
			MessageBox.Show(ex.Message, "DataProviderPCDVersions - GetPcdVersions()", MessageBoxButton.OK, MessageBoxImage.Exclamation)
		End Try

		Return strReturnCollPcdVersion

	End Function

	Public Shared Function GetOnePcdVersion() As ClsPCDInfo
		Dim strReturnValue As New ClsPCDInfo

		Try
			Dim pcdVersions = GetPcdVersions()

			' With no installed version this index throws, so the caller gets the empty ClsPCDInfo
			' after a message box.
			strReturnValue = pcdVersions(0)

		Catch ex As Exception
			MessageBox.Show(ex.Message, "DataProviderPCDVersions - GetPCDVersions()", MessageBoxButton.OK, MessageBoxImage.Exclamation)
		End Try

		Return strReturnValue

	End Function

	Public Shared Function GetSortedPcdVersions() As CollectionViewSource
		Dim strReturnValue As New CollectionViewSource 'primary return value

		Try
			'this code is to get rid off (at leas for the sorting) any None valid PC-DMIS version
			Dim pcdInfo = New ClsPCDInfo
			Dim pcdVersions = GetPcdVersions()

			' Removes entries whose executable is missing or has no file version, checked once
			' more just before the view is built.
			pcdInfo.AllInstalledValidPcdVersions(pcdVersions)

			With strReturnValue
				.Source = pcdVersions '<- Entry point of the pcd collection
				' Sorting is by the display text, so it compares strings: "PC-DMIS 2023.1" comes
				' before "PC-DMIS 2025" because '3' sorts before '5'.
				.SortDescriptions.Add(New ComponentModel.SortDescription() With {.PropertyName = "PCDDisplayName", .Direction = ComponentModel.ListSortDirection.Ascending})

			End With

		Catch ex As Exception
			MessageBox.Show(ex.Message, "DataProviderPCDVersions - GetSortedPCDVersions()", MessageBoxButton.OK, MessageBoxImage.Exclamation)
		End Try

		Return strReturnValue

	End Function

End Class
End Namespace
