Imports System.Globalization
Imports System.Windows
Imports System.Windows.Input

' Messages from StarterViewModel to the starter window, handled by 014's MessageListener.
Namespace Messages.StarterWindow
    ''' <summary>
    ''' The constructor stores whatever culture it is given, Nothing included, without checking it;
    ''' for example CultureInfo("de-DE").
    ''' </summary>
    Public Class SwitchLanguageMessage
        Public Sub New(_CultureInfo As CultureInfo)
            CultureInfo = _CultureInfo
        End Sub
        Public Property CultureInfo As CultureInfo
    End Class

    ''' <summary>
    ''' Like ShowDialogMessage and HideDialogMessage below, this carries no data: the receiver acts
    ''' on the message's type alone.
    ''' </summary>
    Public Class CloseDialogMessage
        Public Sub New(_Text As String)
        End Sub
    End Class

    Public Class ShowDialogMessage
        Public Sub New(_Text As String)
        End Sub
    End Class

    Public Class HideDialogMessage
        Public Sub New(_Text As String)
        End Sub
    End Class

    ''' <summary>
    ''' Carries the sender's StarterViewModel along with the request for the setup-versions window.
    ''' </summary>
    Public Class ShowInstanceOfSetupVersionsWindow
        Public Sub New(_StarterViewModel As StarterViewModel)
            StarterViewModel = _StarterViewModel
        End Sub
        Public Property StarterViewModel As StarterViewModel
    End Class

    Public Class SwitchCursorMessage
        Public Sub New(_Cursor As Cursor)
            Cursor = _Cursor
        End Sub
        Public Property Cursor As Cursor
    End Class

    ''' <summary>
    ''' Pairs a WPF SizeToContent value (Manual, Width, Height or WidthAndHeight) with the view
    ''' model held in StarterPresenter.
    ''' </summary>
    Public Class SizeToContentMessage
        Public Sub New(_SizeToContent As SizeToContent, _StarterPresenter As StarterViewModel)
            SizeToContent = _SizeToContent
            StarterPresenter = _StarterPresenter
        End Sub
        Public Property SizeToContent As SizeToContent
        Public Property StarterPresenter As StarterViewModel
    End Class

    Public Class WindowSizeChangeMessage
        Public Sub New(_e As SizeChangedEventArgs)
            e = _e
        End Sub
        Public Property e As SizeChangedEventArgs
    End Class

    ''' <summary>
    ''' The receiver shows the colour window and sets DialogResult; the sender reads it after Send.
    ''' </summary>
    Public Class SelectColorMessage
        ''' <summary>
        ''' _DialogResult is what the sender reads back if no receiver sets DialogResult during
        ''' Send; passing Nothing lets the sender tell "no answer" apart from True and False.
        ''' </summary>
        Public Sub New(_StarterViewModel As StarterViewModel, _DialogResult As Boolean?)
            StarterViewModel = _StarterViewModel
            DialogResult = _DialogResult
        End Sub
        Public Property StarterViewModel As StarterViewModel
        Public Property DialogResult As Boolean?
    End Class

    ''' <summary>
    ''' Has no constructor, so DialogResult stays Nothing until someone sets it; the same holds for
    ''' CancelInSelectColorWindowMessage.
    ''' </summary>
    Public Class OkInSelectColorWindowMessage
        Public Property DialogResult As Boolean?
    End Class

    Public Class CancelInSelectColorWindowMessage
        Public Property DialogResult As Boolean?
    End Class
End Namespace
