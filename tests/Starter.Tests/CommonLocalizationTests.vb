Imports System.Globalization
Imports System.Threading
Imports Common.Localization.CSVConverterView.ViewModel
Imports Xunit

''' <summary>
''' The CSV converter's texts. LocalizeCSV's own constructor names WPF types, so its groups are
''' built here directly; ToolTip, MenuItems, Header and Text do the same and are left out.
''' </summary>
Public Class CommonLocalizationTests
    <Fact>
    Public Sub WrapperStatusLineIsBuiltFromTheActivityTexts()
        Dim oldCulture As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Try
            ' No satellite assembly exists, so a Czech UI falls back to the neutral English texts.
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("cs-CZ")
            Dim activity As New Localize_Message

            Assert.Equal("Reading part programs - PP1 - on 4 threads...",
                         String.Format("{0} - {1} - {2} {3} {4}...", activity.Activity_LeseMessprogramme, "PP1", activity.Activity_Auf, 4, activity.Activity_Threads))
            Assert.Equal("Ready", activity.Ready)
        Finally
            Thread.CurrentThread.CurrentUICulture = oldCulture
        End Try
    End Sub

    <Fact>
    Public Sub EveryTextTheGroupsReadIsThere()
        Dim groups As Object() = {New Localize_Message, New Localize_Title, New Localize_Filter, New Localize_Label,
            New Localize_Enumeration, New Localize_Dialog, New Localize_Buttons, New Localize_Validation}
        For Each group In groups
            For Each prop In group.GetType().GetProperties().Where(Function(p) p.PropertyType Is GetType(String) OrElse p.PropertyType Is GetType(Object))
                Assert.False(String.IsNullOrEmpty(CStr(prop.GetValue(group))), $"{group.GetType().Name}.{prop.Name}")
            Next
        Next
        Dim boxes As New Localize_MessageBox
        For Each prop In boxes.GetType().GetProperties()
            Assert.False(String.IsNullOrEmpty(CType(prop.GetValue(boxes), Localize_MessageBox.LocalizedMessageBox).Message), prop.Name)
        Next
        Dim dialogs As New Localize_TaskDialogs
        For Each dialog As Localize_TaskDialogBase In {dialogs.CreateInspectionFilesComment, dialogs.UpdateInspectionFilesComment, dialogs.ExportXYZ}
            Assert.False(String.IsNullOrEmpty(dialog.MainInstruction), dialog.GetType().Name)
        Next
    End Sub

    <Fact>
    Public Sub FileDialogFiltersComeInPairs()
        Dim title As New Localize_Title
        Dim filter As New Localize_Filter
        Dim filters As New List(Of String) From {filter.TxtAllFiles, filter.XmlFilterFiles, New Localize_Dialog().XmlFileFilter}
        filters.AddRange(title.GetType().GetProperties().Where(Function(p) p.Name.EndsWith("_Filter")).Select(Function(p) CStr(p.GetValue(title))))

        Assert.Equal(6, filters.Count)
        For Each filterText In filters
            ' Description and pattern alternate, so an odd count of parts breaks FileDialog.Filter.
            Assert.True(filterText.Split("|"c).Length Mod 2 = 0, filterText)
        Next
    End Sub
End Class
