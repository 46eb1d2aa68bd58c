' Stand-in for Ookii.Dialogs.Wpf.VistaFolderBrowserDialog of the Ookii.Dialogs.Wpf package (not
' served here): hands on to Windows Forms' FolderBrowserDialog.

''' <summary>
''' Folder picker. SelectedPath is the folder it opens at and, after OK, the folder chosen.
''' </summary>
Public Class VistaFolderBrowserDialog
    Public Property Description As String
    ''' <summary>
    ''' Kept only: the Windows Forms dialog of .NET Framework shows Description inside the dialog
    ''' and has no title of its own to set.
    ''' </summary>
    Public Property UseDescriptionForTitle As Boolean
    Public Property SelectedPath As String

    ''' <summary>
    ''' True after OK, False after Cancel.
    ''' </summary>
    Public Function ShowDialog() As Boolean?
        Using dialog As New System.Windows.Forms.FolderBrowserDialog With {.Description = Description, .SelectedPath = SelectedPath}
            If dialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return False
            SelectedPath = dialog.SelectedPath
            Return True
        End Using
    End Function
End Class
