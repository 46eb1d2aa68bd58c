' Listens on the messenger for cursor, close and show messages for two waiting windows,
' WaitForLaunchOfPCDWindow and WartenAufPCDFenster, each served by its own message types from the
' namespace of the same name. The handlers are registered once in the constructor. Each looks its
' target up in Application.Current.Windows when the message arrives, so no window reference is
' kept and a message for a window that does not exist is ignored. The cursor messages also set the
' cursor on the application's main window. Nothing here pumps the dispatcher, so a cursor change
' shows only when the UI thread next renders.
Imports StarterPresentation.Presentation.Messages
Imports System.Windows.Threading
Imports Starter.Common
Imports CommunityToolkit.Mvvm.ComponentModel
Imports CommunityToolkit.Mvvm.Messaging

''' <summary>
''' The parameterless ObservableRecipient constructor uses WeakReferenceMessenger.Default, which
''' holds recipients weakly, so the handlers fire only while this object is referenced elsewhere.
''' </summary>
Public Class MessageListenerWaitForLaunch
    Inherits ObservableRecipient

    Const ConstClassName = "MessageListenerWaitForLaunch"

    Public Sub New()
        InitMessenger()
    End Sub

#Region "Messages"
    Private Sub InitMessenger()
        ' The main window and the waiting window are set separately so both show the cursor. If
        ' they are the same window, the second assignment only repeats the first.
        Messenger.Register(Of StarterPresentation.Presentation.Messages.WaitForLaunchWindow.SwitchCursorMessage)(Me, Sub(r, msg)
                                                                                                                     Dim mainWindow = System.Windows.Application.Current.MainWindow
                                                                                                                     If mainWindow IsNot Nothing Then mainWindow.Cursor = msg.Cursor

                                                                                                                     ' SingleOrDefault gives Nothing when no such window
                                                                                                                     ' exists and throws InvalidOperationException when
                                                                                                                     ' two or more are open.
                                                                                                                     Dim starterWindow = System.Windows.Application.Current.Windows().OfType(Of WaitForLaunchOfPCDWindow)().SingleOrDefault()
                                                                                                                     If starterWindow IsNot Nothing Then starterWindow.Cursor = msg.Cursor
                                                                                                                 End Sub)
        Messenger.Register(Of StarterPresentation.Presentation.Messages.WartenAufPCDFenster.SwitchCursorMessage)(Me, Sub(r, msg)
                                                                                                                    Dim mainWindow = System.Windows.Application.Current.MainWindow
                                                                                                                    If mainWindow IsNot Nothing Then mainWindow.Cursor = msg.Cursor

                                                                                                                    Dim starterWindow = System.Windows.Application.Current.Windows().OfType(Of WartenAufPCDFenster)().SingleOrDefault()
                                                                                                                    If starterWindow IsNot Nothing Then starterWindow.Cursor = msg.Cursor
                                                                                                                End Sub)
        ' Closing removes the window from Application.Current.Windows, so a later show message
        ' finds nothing until a new window is created.
        Messenger.Register(Of StarterPresentation.Presentation.Messages.WaitForLaunchWindow.CloseDialogMessage)(Me, Sub(r, msg)
                                                                                                                   Dim mainWaitForLaunchOfPCDindow = System.Windows.Application.Current.Windows().OfType(Of WaitForLaunchOfPCDWindow)().SingleOrDefault()
                                                                                                                   If mainWaitForLaunchOfPCDindow IsNot Nothing Then mainWaitForLaunchOfPCDindow.Close()
                                                                                                               End Sub)
        Messenger.Register(Of StarterPresentation.Presentation.Messages.WartenAufPCDFenster.CloseDialogMessage)(Me, Sub(r, msg)
                                                                                                                   Dim mainWaitOnLaunchOfPCDindow = System.Windows.Application.Current.Windows().OfType(Of WartenAufPCDFenster)().SingleOrDefault()
                                                                                                                   If mainWaitOnLaunchOfPCDindow IsNot Nothing Then mainWaitOnLaunchOfPCDindow.Close()
                                                                                                               End Sub)
        ' Application.Current.Windows lists every window instantiated on the UI thread, shown or
        ' not, so a window that was created but never shown is found and displayed here. If no
        ' window was ever created, nothing happens.
        Messenger.Register(Of StarterPresentation.Presentation.Messages.WaitForLaunchWindow.ShowDialogMessage)(Me, Sub(r, msg)
                                                                                                                  Dim waitForLaunchOfPCDWindow = System.Windows.Application.Current.Windows().OfType(Of WaitForLaunchOfPCDWindow)().SingleOrDefault()
                                                                                                                  If waitForLaunchOfPCDWindow IsNot Nothing Then waitForLaunchOfPCDWindow.Show()
                                                                                                              End Sub)
        Messenger.Register(Of StarterPresentation.Presentation.Messages.WartenAufPCDFenster.ShowDialogMessage)(Me, Sub(r, msg)
                                                                                                                 Dim mainWartenAufPCDindow = System.Windows.Application.Current.Windows().OfType(Of WartenAufPCDFenster)().SingleOrDefault()
                                                                                                                 If mainWartenAufPCDindow IsNot Nothing Then mainWartenAufPCDindow.Show()
                                                                                                             End Sub)
    End Sub
#End Region

    ''' <summary>
    ''' Returns a constant, so a binding to it never changes and needs no change notification.
    ''' </summary>
    Public ReadOnly Property BindableProperty As Boolean
        Get
            Return True
        End Get
    End Property
End Class
