''' <summary>
''' One progress bar of a ClsStatusBarInfo. A new instance is hidden and empty, so ProgressBarAus
''' turns a bar off by swapping in a new one.
''' </summary>
Public Class ClsProgressbar
    Public Property Visibility As System.Windows.Visibility = System.Windows.Visibility.Hidden
    Public Property Text As String = String.Empty
    Public Property Maximum As Integer = 100
    Public Property Value As Integer
End Class
