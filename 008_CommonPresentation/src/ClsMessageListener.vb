' Subscribes to two message types in the constructor and applies each to WPF objects: SwitchCursor
' replaces the main window's cursor, and UpdateHauptaktivität copies its Message into the Text of
' the presenter it carries. Listening starts as soon as an instance exists.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Threading
Imports CommunityToolkit.Mvvm.ComponentModel
Imports CommunityToolkit.Mvvm.Messaging
Imports Common.Presentation.Messages

Public Class ClsMessageListener
    Inherits ObservableRecipient


#Region "Constants"
    Const ConstClassName As String = "ClsMessageListener"
#End Region

#Region "Properties"
    Public ReadOnly Property BindableProperty As Boolean
        Get
            Return True
        End Get
    End Property


    ''' <summary>
    ''' Blocks until the dispatcher has run the work queued before it at or above Render priority,
    ''' then runs an empty delegate; it needs Application.Current to be set.
    ''' </summary>
    Public Shared Sub DoEvents()
        Application.Current.Dispatcher.Invoke(DispatcherPriority.Render, New Action(Sub()
                                                                                      End Sub))
    End Sub

#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()
        InitMessenger()
    End Sub
#End Region


    Private Sub InitMessenger()
        ' Register a message in some module
        Messenger.Register(Of SwitchCursor)(Me, Sub(r, m)
                                                    ' Needs a running application with a main window;
                                                    ' otherwise this line throws.
                                                    System.Windows.Application.Current.MainWindow.Cursor = m.Cursor

                                                    Return
                                                End Sub)

        ' Register a message in some module
        Messenger.Register(Of UpdateHauptaktivität)(Me, Sub(r, m)
                                                            m.TextboxPresenter.Text = m.Message
                                                            Return
                                                        End Sub)
    End Sub

End Class
