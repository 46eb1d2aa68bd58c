' Listens on the messenger for three messages aimed at the SetupVersionsWindow and applies each to
' the open instance of that window: closing it, setting its cursor, or taking it out of the
' maximized state. The handlers are registered once, in the constructor, through InitMessenger.
' Each handler looks the window up in Application.Current.Windows when its message arrives, so no
' window reference is stored and a message sent while no such window exists does nothing. The
' cursor and size handlers end with DoEvents, which pumps the dispatcher so the change is drawn
' before the sender carries on.
Imports StarterPresentation.Presentation.Messages
Imports System.Windows
Imports System.Windows.Threading
Imports Starter.Common
Imports CommunityToolkit.Mvvm.ComponentModel
Imports CommunityToolkit.Mvvm.Messaging

''' <summary>
''' The parameterless ObservableRecipient constructor uses WeakReferenceMessenger.Default, which
''' holds recipients weakly, so these handlers fire only while this object is kept alive elsewhere.
''' </summary>
Public Class MessageListenerSetupStarterWindow
    Inherits ObservableRecipient

    Private ArbeitsBereich As Rect = System.Windows.SystemParameters.WorkArea

    Const ConstClassName = "MessageListenerSetupStarterWindow"

    Public Sub New()
        InitMessenger()
    End Sub

#Region "Messages"
    Private Sub InitMessenger()
        ' SingleOrDefault yields Nothing when no SetupVersionsWindow is open and throws
        ' InvalidOperationException when more than one is open. A closed window leaves
        ' Application.Current.Windows, so a second close message finds nothing.
        Messenger.Register(Of StarterPresentation.Presentation.Messages.SetupStarterWindow.CloseDialogMessage)(Me, Sub(r, msg)
                                                                                                                    Dim setupStarterWindow = System.Windows.Application.Current.Windows().OfType(Of SetupVersionsWindow)().SingleOrDefault()
                                                                                                                    If setupStarterWindow IsNot Nothing Then setupStarterWindow.Close()
                                                                                                                End Sub)
        Messenger.Register(Of StarterPresentation.Presentation.Messages.SetupStarterWindow.ChangeCursorMessage)(Me, Sub(r, msg)
                                                                                                                    Dim setupStarterWindow = System.Windows.Application.Current.Windows().OfType(Of SetupVersionsWindow)().SingleOrDefault()
                                                                                                                    If setupStarterWindow IsNot Nothing Then
                                                                                                                        setupStarterWindow.Cursor = msg.Cursor
                                                                                                                        ' Without pumping here, a wait cursor set before
                                                                                                                        ' long work on the UI thread would not be drawn
                                                                                                                        ' until that work finished.
                                                                                                                        DoEvents()
                                                                                                                    End If
                                                                                                                End Sub)
        Messenger.Register(Of StarterPresentation.Presentation.Messages.SetupStarterWindow.SizeChangedMessage)(Me, Sub(r, msg)
                                                                                                                   ' This local shadows the field and reads the work
                                                                                                                   ' area anew for each message, so changes to the
                                                                                                                   ' screen since construction count.
                                                                                                                   Dim ArbeitsBereich As Rect = System.Windows.SystemParameters.WorkArea
                                                                                                                   Dim setupStarterWindow = System.Windows.Application.Current.Windows().OfType(Of SetupVersionsWindow)().SingleOrDefault()

                                                                                                                   If setupStarterWindow IsNot Nothing Then
                                                                                                                       ' Only a maximized window is touched: it becomes
                                                                                                                       ' Normal and spans the work area horizontally. For
                                                                                                                       ' example, a work area with Left 0 and Width 1920
                                                                                                                       ' gives the window Left 0 and Width 1920, while Top
                                                                                                                       ' and Height stay as they were.
                                                                                                                       If setupStarterWindow.WindowState = WindowState.Maximized Then
                                                                                                                           setupStarterWindow.Left = ArbeitsBereich.Left
                                                                                                                           setupStarterWindow.Width = ArbeitsBereich.Width
                                                                                                                           setupStarterWindow.WindowState = WindowState.Normal
                                                                                                                       End If
                                                                                                                       DoEvents()
                                                                                                                   End If
                                                                                                               End Sub)
    End Sub

#End Region

    Public ReadOnly Property BindableProperty As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Runs a nested message loop on the calling thread's dispatcher until a callback queued at
    ''' Background priority ends the frame. Input and rendering have higher priority, so they are
    ''' processed first. Call it on the UI thread only, and expect other handlers to run
    ''' re-entrantly while it waits.
    ''' </summary>
    Public Shared Sub DoEvents()
        Dim f = New DispatcherFrame()
        Dispatcher.CurrentDispatcher.BeginInvoke(DispatcherPriority.Background, New DispatcherOperationCallback(Function(x)
                                                                                                                    CType(x, DispatcherFrame).Continue = False
                                                                                                                    Return Nothing
                                                                                                                End Function), f)
        Dispatcher.PushFrame(f)
    End Sub

End Class
