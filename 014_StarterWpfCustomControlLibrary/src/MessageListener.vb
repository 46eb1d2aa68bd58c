' Turns messages from the view models, sent through the CommunityToolkit messenger, into WPF
' window actions, so the presenters never touch windows directly. The constructor registers one
' handler per message type on the messenger that ObservableRecipient supplies; each handler either
' works on Application.Current.MainWindow or finds a window by type in
' Application.Current.Windows. Several handlers write a DialogResult back onto the message, which
' the sender can read once its Send call returns. The shared ArbeitsBereich rectangle is used to
' place windows, and DoEvents pumps the dispatcher so that cursor changes appear before slower
' work starts. Most handlers catch their exceptions and show them in a message box captioned with
' the class name and the message name.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Threading
Imports System.Windows
Imports System.Windows.Input
Imports CommunityToolkit.Mvvm.ComponentModel
Imports CommunityToolkit.Mvvm.Messaging
Imports Starter.Common
Imports StarterDataAccess.XMLFile
Imports StarterPresentation.Presentation
Imports StarterPresentation.Presentation.Messages
Imports StarterPresentation.Presentation.Messages.StarterWindow
Imports System.Windows.Threading
Imports System.Drawing

Public Class MessageListener
    Inherits ObservableRecipient
    ''' <summary>
    ''' Read once, from the primary monitor's work area in device-independent units, when the
    ''' instance is created. A later change to the work area, such as a moved taskbar, does not
    ''' update this value.
    ''' </summary>
    Dim ArbeitsBereich As Rect = SystemParameters.WorkArea

    Public Sub New()
        ' Registration happens here and not in OnActivated, so the handlers are live as soon as
        ' the object exists, whatever the value of IsActive.
        InitMessenger()
    End Sub
    ''' <summary>
    ''' Prefix for the captions of the error message boxes and for the trace lines, giving for
    ''' example "MessageListener - SizeToContentMessage".
    ''' </summary>
    Private Const ConstClassName As String = "MessageListener"

    Private Sub InitMessenger()
        ' Sets the cursor on the main window only. When no main window exists the message is
        ' ignored.
        Messenger.Register(Of SwitchCursorMessage)(Me, Sub(r, msg)
                                                           Dim aktuellesFenster = Application.Current.MainWindow
                                                           If aktuellesFenster IsNot Nothing Then
                                                               aktuellesFenster.Cursor = msg.Cursor
                                                           End If
                                                       End Sub)


        ' Closes the setup window first and then the main window. SingleOrDefault expects at most
        ' one open SetupVersionsWindow and throws InvalidOperationException for two or more. This
        ' handler has no catch, so such an exception reaches the sender.
        Messenger.Register(Of CloseDialogMessage)(Me, Sub(r, msg)
                                                          Dim setupvWindow As SetupVersionsWindow = Application.Current.Windows.OfType(Of SetupVersionsWindow).SingleOrDefault()
                                                          If setupvWindow IsNot Nothing Then
                                                              setupvWindow.Close()
                                                          End If
                                                          ' The null-conditional call does nothing when no
                                                          ' main window is set.
                                                          Application.Current.MainWindow?.Close()
                                                      End Sub)

        ' Hide keeps the window object and its DataContext alive, so ShowDialogMessage below can
        ' bring back the same window.
        Messenger.Register(Of HideDialogMessage)(Me, Sub(r, msg)
                                                         Application.Current.MainWindow?.Hide()
                                                     End Sub)

        Messenger.Register(Of ShowDialogMessage)(Me, Sub(r, msg)
                                                         Application.Current.MainWindow?.Show()
                                                     End Sub)

        ' Singleton pattern: an existing WaitForLaunchOfPCDWindow is looked up first, and a new
        ' one is constructed only when none is open.
        Messenger.Register(Of StarterPresentation.Presentation.Messages.WaitForLaunchWindow.CreateWindowInstance)(Me, Sub(r, msg)
                                                            Dim MethodenName = $"{ConstClassName} - CreateWindowInstance"
                                                            Dim wnd As WaitForLaunchOfPCDWindow
                                                            Try
                                                                Dim instanceCount = Application.Current.Windows.OfType(Of WaitForLaunchOfPCDWindow).Count()
                                                                ' SingleOrDefault throws if two such windows are
                                                                ' already open. That exception is caught below and
                                                                ' shown in the message box.
                                                                wnd = Application.Current.Windows.OfType(Of WaitForLaunchOfPCDWindow).SingleOrDefault()
                                                                If wnd Is Nothing Then
                                                                    wnd = New WaitForLaunchOfPCDWindow(msg.StarterViewModel)
                                                                    ' A WPF Window adds itself to
                                                                    ' Application.Current.Windows in its constructor, so
                                                                    ' the count goes from 0 before creation to 1 after
                                                                    ' it. Any other count raises the exception below,
                                                                    ' which the catch turns into a message box.
                                                                    instanceCount = Application.Current.Windows.OfType(Of WaitForLaunchOfPCDWindow).Count()
                                                                    If instanceCount <> 1 Then
                                                                        ' Wenn das passiert ist irgendwann mal die Singletonguard stillgelegt worden
                                                                        Throw New Exception($"{NameOf(StarterPresentation.Presentation.Messages.WaitForLaunchWindow.CreateWindowInstance)} - more than one window instance present")
                                                                    End If
                                                                End If
                                                            Catch ex As Exception
                                                                ' This handler and the WartenAufPCDFenster handler
                                                                ' share the caption "MessageListener -
                                                                ' CreateWindowInstance", so the caption alone does
                                                                ' not tell which window failed.
                                                                MessageBox.Show(ex.Message, MethodenName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                            End Try
                                                        End Sub)

        ' Same lookup, create and count check as the handler above, applied to
        ' WartenAufPCDFenster.
        Messenger.Register(Of StarterPresentation.Presentation.Messages.WartenAufPCDFenster.CreateWindowInstance)(Me, Sub(r, msg)
                                                                               Dim MethodenName = $"{ConstClassName} - CreateWindowInstance"
                                                                               Dim wnd As WartenAufPCDFenster
                                                                               Try
                                                                                   Dim instanceCount = Application.Current.Windows.OfType(Of WartenAufPCDFenster).Count()
                                                                                   wnd = Application.Current.Windows.OfType(Of WartenAufPCDFenster).SingleOrDefault()
                                                                                   If wnd Is Nothing Then
                                                                                       ' The object initializer assigns DataContext after
                                                                                       ' the constructor has finished, so the constructor
                                                                                       ' itself sees no DataContext.
                                                                                       wnd = New WartenAufPCDFenster() With {.DataContext = msg.StarterViewModel.WartenAufPCDFensterPresenter}
                                                                                       instanceCount = Application.Current.Windows.OfType(Of WartenAufPCDFenster).Count()
                                                                                       If instanceCount <> 1 Then
                                                                                           ' Wenn das passiert ist irgendwann mal die Singletonguard stillgelegt worden
                                                                                           Throw New Exception($"{NameOf(StarterPresentation.Presentation.Messages.WartenAufPCDFenster.CreateWindowInstance)} - more than one window instance present")
                                                                                       End If
                                                                                   End If
                                                                               Catch ex As Exception
                                                                                   MessageBox.Show(ex.Message, MethodenName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                                               End Try
                                                                           End Sub)

        ' Switches the UI language by changing the thread cultures and then giving the main window
        ' a freshly built view model.
        Messenger.Register(Of SwitchLanguageMessage)(Me, Sub(r, msg)
                                                             Dim MethodenName = $"{ConstClassName} - {NameOf(SwitchLanguageMessage)}"
                                                             Dim aktuellesFenster As Window = Nothing
                                                             Try
                                                                 aktuellesFenster = Application.Current.MainWindow
                                                                 If aktuellesFenster IsNot Nothing Then
                                                                     ' The wait cursor is set and then DoEvents is called
                                                                     ' so it is actually rendered before the culture
                                                                     ' switch and the rebuild block the UI thread.
                                                                     aktuellesFenster.Cursor = Cursors.Wait
                                                                     DoEvents()
                                                                 End If
                                                                 Dim newCulture = msg.CultureInfo
                                                                 ' All four culture settings are changed before the
                                                                 ' view model is built. The current thread and any
                                                                 ' thread started later both use the new culture, so
                                                                 ' text formatted during construction already comes
                                                                 ' out in the new language.
                                                                 Thread.CurrentThread.CurrentCulture = newCulture
                                                                 Thread.CurrentThread.CurrentUICulture = newCulture
                                                                 CultureInfo.DefaultThreadCurrentCulture = newCulture
                                                                 CultureInfo.DefaultThreadCurrentUICulture = newCulture
                                                                 ' TryCast yields Nothing when the main window is not
                                                                 ' a StarterWindow. In that case the cultures still
                                                                 ' change, but no new view model is assigned.
                                                                 Dim mainw = TryCast(Application.Current.MainWindow, StarterWindow)
                                                                 If mainw IsNot Nothing Then
                                                                     ' A new reader chain and view model replace the old
                                                                     ' DataContext, which makes every binding in the
                                                                     ' window re-evaluate against the new culture. The
                                                                     ' previous view model is simply dropped.
                                                                     Dim SettingsReader = New XMLSettingsReader()
                                                                     Dim VersionReader = New XMLVersionReader(SettingsReader)
                                                                     Dim vm As New StarterViewModel(VersionReader)
                                                                     mainw.DataContext = vm
                                                                 End If
                                                             Catch ex As Exception
                                                                 MessageBox.Show(ex.Message, MethodenName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                             Finally
                                                                 ' Runs on success and on error alike. It restores
                                                                 ' the plain Arrow, not whatever cursor was set
                                                                 ' before, and only when a main window existed at the
                                                                 ' start.
                                                                 If aktuellesFenster IsNot Nothing Then
                                                                     aktuellesFenster.Cursor = Cursors.Arrow
                                                                     DoEvents()
                                                                 End If
                                                             End Try
                                                         End Sub)

        ' Pins the main window to the left edge of the work area with its bottom at the work-area
        ' height, whenever the window reports a size change.
        Messenger.Register(Of WindowSizeChangeMessage)(Me, Sub(r, msg)
                                                               Dim MethodenName = $"{ConstClassName} - {NameOf(WindowSizeChangeMessage)}"

                                                               Try
                                                                   ' The size arguments come from the view's
                                                                   ' SizeChanged event, forwarded inside the message.
                                                                   Dim e As SizeChangedEventArgs = msg.e
                                                                   Trace.WriteLine($"{MethodenName} {NameOf(SizeChangedEventArgs)}: e.NewSize.Width={e.NewSize.Width}, e.NewSize.Height={e.NewSize.Height}")
                                                                   Dim MainWindow = Application.Current.MainWindow
                                                                   If MainWindow IsNot Nothing Then
                                                                       MainWindow.Left = ArbeitsBereich.Left
                                                                       ' The top is computed from the work-area height and
                                                                       ' the new window height. For example, a work area
                                                                       ' 1040 high and a new height of 300 give Top = 740,
                                                                       ' so the window's bottom sits at 1040.
                                                                       MainWindow.Top = ArbeitsBereich.Height - e.NewSize.Height
                                                                       Trace.WriteLine($"{MethodenName} MainWindow.Top= ArbeitsBereich.Height({ArbeitsBereich.Height}) - e.NewSize.Height({e.NewSize.Height})")
                                                                       ' A maximized window is replaced by a normal-state
                                                                       ' window that fills the work area. For a work area
                                                                       ' of 0,0,1920,1040 this gives Left 0, Top 0, Width
                                                                       ' 1920 and Height 1040.
                                                                       If MainWindow.WindowState = WindowState.Maximized Then
                                                                           MainWindow.Left = ArbeitsBereich.Left
                                                                           MainWindow.Top = ArbeitsBereich.Top
                                                                           MainWindow.Width = ArbeitsBereich.Width
                                                                           MainWindow.Height = ArbeitsBereich.Height
                                                                           MainWindow.WindowState = WindowState.Normal
                                                                       End If

                                                                   End If
                                                                   ' The Windows Forms working area is in physical
                                                                   ' pixels, while ArbeitsBereich is in WPF
                                                                   ' device-independent units. Both are only traced,
                                                                   ' for comparison, and are not used for placement.
                                                                   Dim JustTestiong As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
                                                                   Trace.WriteLine($"{MethodenName} {NameOf(ArbeitsBereich)}: Left={ArbeitsBereich.Left}, Top={ArbeitsBereich.Top}, Width={ArbeitsBereich.Width}, Height={ArbeitsBereich.Height}")
                                                                   Trace.WriteLine($"{MethodenName} {NameOf(System.Windows.Forms.Screen.PrimaryScreen)}: Left={JustTestiong.Left}, Top={JustTestiong.Top}, Width={JustTestiong.Width}, Height={JustTestiong.Height}")
                                                                   ' Traces the position and size that the steps above
                                                                   ' produced.
                                                                   Trace.WriteLine($"{MethodenName} {NameOf(MainWindow)}: Left={MainWindow.Left}, Top={MainWindow.Top}, Width={MainWindow.Width}, Height={MainWindow.Height}")
                                                               Catch ex As Exception
                                                                   MessageBox.Show(ex.Message, MethodenName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                               End Try
                                                           End Sub)

        ' Applies the sizing mode requested by the presenter to the main window and then traces
        ' the resulting geometry.
        Messenger.Register(Of SizeToContentMessage)(Me, Sub(r, msg)
                                                            Dim MethodenName = $"{ConstClassName} - {NameOf(SizeToContentMessage)}"
                                                            Try
                                                                Dim newSizeToContent As SizeToContent = msg.SizeToContent
                                                                Dim vm = msg.StarterPresenter
                                                                Dim aktuellesFenster = Application.Current.MainWindow
                                                                If aktuellesFenster IsNot Nothing Then
                                                                    ' Setting SizeToContent lets WPF recompute Width and
                                                                    ' Height from the content. The minimum sizes set
                                                                    ' next still limit how small the window can become.
                                                                    aktuellesFenster.SizeToContent = newSizeToContent
                                                                    aktuellesFenster.MinWidth = 220  ' sonst wird es zu schmal dargesteltlt
                                                                    aktuellesFenster.MinHeight = 140 ' sonst wird es zu niedrig dargestellt
                                                                    Trace.WriteLine($"{MethodenName} {NameOf(SizeToContent)}:{newSizeToContent}")
                                                                    Trace.WriteLine($"{MethodenName} {NameOf(aktuellesFenster.Left)}:{aktuellesFenster.Left}")
                                                                    Trace.WriteLine($"{MethodenName} {NameOf(aktuellesFenster.Width)}:{aktuellesFenster.Width}")

                                                                    Trace.WriteLine($"{MethodenName} {NameOf(aktuellesFenster.Top)}:{aktuellesFenster.Top}")
                                                                    Trace.WriteLine($"{MethodenName} {NameOf(aktuellesFenster.Height)}:{aktuellesFenster.Height}")
                                                                    ' Logs the presenter's own Top next to the window's
                                                                    ' Top, so the two can be compared in the trace.
                                                                    Trace.WriteLine($"{MethodenName} StarterPresenter.Top:{vm.Top}")
                                                                End If
                                                            Catch ex As Exception
                                                                MessageBox.Show(ex.Message, MethodenName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                            End Try
                                                        End Sub)

        ' Opens the colour picker modally beside the main window and hands its result back on the
        ' message.
        Messenger.Register(Of SelectColorMessage)(Me, Sub(r, msg)
                                                          Dim MethodenName = $"{ConstClassName} - {NameOf(SelectColorMessage)}"
                                                          Try
                                                              Dim vm = msg.StarterViewModel
                                                              Dim aktuellesFenster = Application.Current.MainWindow
                                                              If aktuellesFenster Is Nothing Then
                                                                  ' Without a main window the handler returns early
                                                                  ' and leaves msg.DialogResult as the sender set it.
                                                                  Exit Sub

                                                              End If
                                                              ' The picker is placed at the main window's top and
                                                              ' directly to its right. For example, Left 0 and
                                                              ' Width 220 give the picker Left 220. Setting Owner
                                                              ' keeps the picker above the main window.
                                                              Dim dlg = New ColorPickerWindow() With {
                                                                         .DataContext = vm,
                                                                         .Owner = aktuellesFenster,
                                                                         .Top = aktuellesFenster.Top,
                                                                         .Left = aktuellesFenster.Left + aktuellesFenster.Width
                                                                        }
                                                              ' ShowDialog blocks until the picker closes, so the
                                                              ' sender's Send call only returns after that. It
                                                              ' then finds the Nullable(Of Boolean) result on the
                                                              ' message.
                                                              msg.DialogResult = dlg.ShowDialog()
                                                          Catch ex As Exception
                                                              MessageBox.Show(ex.Message, MethodenName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                          End Try
                                                      End Sub)


        Messenger.Register(Of OkInSelectColorWindowMessage)(Me, Sub(r, msg)
                                                                    Dim MethodenName = $"{ConstClassName} - {NameOf(OkInSelectColorWindowMessage)}"
                                                                    Try
                                                                        ' The picker is found by type, because the OK
                                                                        ' message carries no reference to the window itself.
                                                                        Dim dlg As ColorPickerWindow = Application.Current.Windows.OfType(Of ColorPickerWindow).SingleOrDefault()
                                                                        ' Setting DialogResult closes the modal picker, so
                                                                        ' its ShowDialog returns True.
                                                                        If dlg IsNot Nothing Then
                                                                            dlg.DialogResult = True
                                                                        End If
                                                                        ' Also sets the result on the OK message itself, so
                                                                        ' its sender learns the outcome without waiting for
                                                                        ' the SelectColorMessage handler.
                                                                        msg.DialogResult = True
                                                                    Catch ex As Exception
                                                                        MessageBox.Show(ex.Message, MethodenName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                                    End Try
                                                                End Sub)

        ' Closing a modal window without setting DialogResult makes its ShowDialog return False.
        ' The pending SelectColorMessage therefore receives False as well.
        Messenger.Register(Of CancelInSelectColorWindowMessage)(Me, Sub(r, msg)
                                                                        Dim MethodenName = $"{ConstClassName} - {NameOf(CancelInSelectColorWindowMessage)}"
                                                                        Try
                                                                            Dim dlg As ColorPickerWindow = Application.Current.Windows.OfType(Of ColorPickerWindow).SingleOrDefault()
                                                                            If dlg IsNot Nothing Then
                                                                                dlg.Close()
                                                                            End If
                                                                            ' Set even when no picker was found, so the Cancel
                                                                            ' message always reports False unless an exception
                                                                            ' occurs.
                                                                            msg.DialogResult = False
                                                                        Catch ex As Exception
                                                                            MessageBox.Show(ex.Message, MethodenName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                                        End Try
                                                                    End Sub)

        ' Creates a new setup window on every message, with no lookup for one that is already
        ' open.
        Messenger.Register(Of ShowInstanceOfSetupVersionsWindow)(Me, Sub(r, msg)
                                                                         Dim SetupVWindows = New SetupVersionsWindow()
                                                                         SetupVWindows.DataContext = msg.StarterViewModel
                                                                         ' Placed to the right of the main window, offset
                                                                         ' from the work-area left by the main window's
                                                                         ' width.
                                                                         SetupVWindows.Left = ArbeitsBereich.Left + Application.Current.MainWindow.Width
                                                                         ' Bottom-aligned in the same way as the main window:
                                                                         ' the work-area height minus the setup window's
                                                                         ' Height as it stands before the window is shown.
                                                                         SetupVWindows.Top = ArbeitsBereich.Height - SetupVWindows.Height
                                                                         If msg.StarterViewModel.SelectedPCDVersionView Is Nothing Then
                                                                             ' When no version is selected, the add-version
                                                                             ' command runs first with an empty-string parameter,
                                                                             ' before the dialog opens.
                                                                             msg.StarterViewModel.CommandNeueVersionHinzufügen.Execute("")
                                                                         End If
                                                                         SetupVWindows.ShowActivated = True
                                                                         ' ShowDialog blocks this handler, and with it the
                                                                         ' sender's Send call, until the setup window closes.
                                                                         ' Exceptions here are not caught and reach the
                                                                         ' sender.
                                                                         SetupVWindows.ShowDialog()
                                                                     End Sub)

    End Sub
    ' leerer Getter für den BindableProperty
    ' wenn es hier fehlr wirft der DataBindung Wall einen Fehler
    ' MessageListener : BindableProperty
    Public ReadOnly Property BindableProperty As Boolean
        Get
            ' Always True and has no setter. It exists only so that a binding to it can resolve.
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Processes every queued dispatcher operation of higher priority than Background, such as
    ''' rendering and input, and then returns. The call must be made on the UI thread to pump that
    ''' thread's queue.
    ''' </summary>
    Public Shared Sub DoEvents()
        Dim frame As DispatcherFrame = New DispatcherFrame()
        ' Dispatcher.CurrentDispatcher belongs to the calling thread. The callback is queued at
        ' Background priority, so it runs only after the pending Render and Input work, and it
        ' ends the frame by setting Continue to False.
        Dispatcher.CurrentDispatcher.BeginInvoke(DispatcherPriority.Background, New DispatcherOperationCallback(Function(f As Object)
                                                                                                                    DirectCast(f, DispatcherFrame).Continue = False
                                                                                                                    Return Nothing
                                                                                                                End Function), frame)
        ' PushFrame runs a nested message loop that returns once the callback has cleared
        ' Continue.
        Dispatcher.PushFrame(frame)
    End Sub
End Class
