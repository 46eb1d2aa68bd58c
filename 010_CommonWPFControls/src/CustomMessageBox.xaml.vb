' Implements a WPF dialog that stands in for the standard message box. The static Show builds an
' instance, fills in the message, title, brushes, icon and button captions, shows only the buttons
' for the requested MessageBoxButton value and decides whether to center on an owner or on the
' screen. It then returns the value that a click handler or the Escape handler stored in _result
' before closing. A shared image cache is filled at type initialization from an Assets folder
' under the application base directory and grows lazily from files or pack URIs; it backs the
' Asset and Icon* properties that callers can pass in as icons. Once the window handle exists,
' native calls strip the minimize and maximize boxes and install a message hook that blocks the
' keyboard system menu and treats TopBar as a title bar, while the mouse handlers add DragMove
' with a system-move fallback.
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Interop
Imports System.Windows.Media
Imports System.Windows.Media.Imaging

Public Class CustomMessageBox
    ''' <summary>
    ''' Stays None unless a button click or Escape sets it, so closing the window any other way
    ''' makes Show return None.
    ''' </summary>
    Private _result As MessageBoxResult = MessageBoxResult.None

#Region "Native: Close-Button deaktivieren"
    ''' <summary>
    ''' GWL_STYLE selects the window style slot that OnWindowSourceInitialized reads and writes
    ''' through the GetWindowLongPtr and SetWindowLongPtr wrappers.
    ''' </summary>
    Private Const GWL_STYLE As Integer = -16
    Private Const WS_SYSMENU As Integer = &H80000
    Private Const WS_MINIMIZEBOX As Integer = &H20000
    Private Const WS_MAXIMIZEBOX As Integer = &H10000

    Private Const SWP_NOSIZE As UInteger = &H1
    Private Const SWP_NOMOVE As UInteger = &H2
    Private Const SWP_NOZORDER As UInteger = &H4
    Private Const SWP_FRAMECHANGED As UInteger = &H20

    Private Const MF_BYPOSITION As UInteger = &H400
    ''' <summary>
    ''' WndProc matches these two values to suppress the system menu opened from the keyboard.
    ''' </summary>
    Private Const WM_SYSCOMMAND As Integer = &H112   ' 274
    Private Const SC_KEYMENU As Integer = &HF100     ' 61696

    ''' <summary>
    ''' GetWindowLongPtr and SetWindowLongPtr are exported only by 64-bit user32, so both entry
    ''' points are declared and the wrappers below pick one by process bitness.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="GetWindowLong")> Private Shared Function GetWindowLong32(hWnd As IntPtr, nIndex As Integer) As Integer : End Function
    <DllImport("user32.dll", EntryPoint:="GetWindowLongPtr")> Private Shared Function GetWindowLongPtr64(hWnd As IntPtr, nIndex As Integer) As IntPtr : End Function

    <DllImport("user32.dll", EntryPoint:="SetWindowLong")> Private Shared Function SetWindowLong32(hWnd As IntPtr, nIndex As Integer, dwNewLong As Integer) As Integer : End Function
    <DllImport("user32.dll", EntryPoint:="SetWindowLongPtr")> Private Shared Function SetWindowLongPtr64(hWnd As IntPtr, nIndex As Integer, dwNewLong As IntPtr) As IntPtr : End Function

    <DllImport("user32.dll", SetLastError:=True)> Private Shared Function SetWindowPos(hWnd As IntPtr, hWndInsertAfter As IntPtr, X As Integer, Y As Integer, cx As Integer, cy As Integer, uFlags As UInteger) As Boolean : End Function

    <DllImport("user32.dll")> Private Shared Function GetSystemMenu(hWnd As IntPtr, bRevert As Boolean) As IntPtr : End Function
    <DllImport("user32.dll")> Private Shared Function GetMenuItemCount(hMenu As IntPtr) As Integer : End Function
    <DllImport("user32.dll")> Private Shared Function RemoveMenu(hMenu As IntPtr, uPosition As UInteger, uFlags As UInteger) As Boolean : End Function
    <DllImport("user32.dll")> Private Shared Function DrawMenuBar(hWnd As IntPtr) As Boolean : End Function

    ''' <summary>
    ''' An IntPtr.Size of 8 means a 64-bit process, which uses GetWindowLongPtr; otherwise the
    ''' 32-bit GetWindowLong result is widened into an IntPtr.
    ''' </summary>
    Private Shared Function GetWindowLongPtr(hWnd As IntPtr, nIndex As Integer) As IntPtr
        If IntPtr.Size = 8 Then
            Return GetWindowLongPtr64(hWnd, nIndex)
        Else
            Return New IntPtr(GetWindowLong32(hWnd, nIndex))
        End If
    End Function
    Private Shared Function SetWindowLongPtr(hWnd As IntPtr, nIndex As Integer, dwNewLong As IntPtr) As IntPtr
        If IntPtr.Size = 8 Then
            Return SetWindowLongPtr64(hWnd, nIndex, dwNewLong)
        Else
            ' ToInt32 throws if the value needs more than 32 bits; the style written here comes
            ' from a 32-bit read, so it stays in range.
            Return New IntPtr(SetWindowLong32(hWnd, nIndex, dwNewLong.ToInt32()))
        End If
    End Function
#End Region

#Region "Assets"

    ''' <summary>
    ''' Shared cache keyed by file name, ignoring case, so "Info.PNG" and "info.png" hit one entry;
    ''' every access locks the dictionary itself, and entries are frozen before they are stored so
    ''' they can be used across threads.
    ''' </summary>
    Private Shared ReadOnly _assetCache As New Dictionary(Of String, ImageSource)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>
    ''' Accepted when scanning the Assets folder, and tried in this order when Asset gets a name
    ''' without an extension.
    ''' </summary>
    Private Shared ReadOnly _validExtensions() As String = {".png", ".jpg", ".jpeg", ".bmp", ".gif", ".ico"}


#Region "Platzieren von Bildern im Assembly Ordner"

#Region "Asset Loader"
    ''' <summary>
    ''' Runs once, before the first use of CustomMessageBox, and eagerly loads every image in
    ''' BaseDirectory\Assets under its file name with extension. Any exception is swallowed so type
    ''' initialization cannot fail, and files that do not decode are skipped because TryLoadFromFile
    ''' returns Nothing.
    ''' </summary>
    Shared Sub New()
        Try
            Dim assetPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Assets")

            If Directory.Exists(assetPath) Then
                For Each assetFile In Directory.EnumerateFiles(assetPath)
                    If IsValidExtension(Path.GetExtension(assetFile)) Then
                        Dim key = Path.GetFileName(assetFile)
                        Dim img = TryLoadFromFile(assetFile)
                        If img IsNot Nothing Then
                            ' Freezing makes the shared ImageSource read-only and usable from any
                            ' thread.
                            img.Freeze()
                            SyncLock _assetCache
                                _assetCache(key) = img
                            End SyncLock
                        End If
                    End If
                Next
            End If
        Catch
            ' Assets fehlen → kein Crash
        End Try
    End Sub

    ''' <summary>
    ''' Case-insensitive, so ".PNG" passes; a file without an extension yields an empty string,
    ''' which never matches.
    ''' </summary>
    Private Shared Function IsValidExtension(ext As String) As Boolean
        For Each e In _validExtensions
            If String.Equals(e, ext, StringComparison.OrdinalIgnoreCase) Then Return True
        Next
        Return False
    End Function

    Public Shared ReadOnly Property Assets As IReadOnlyDictionary(Of String, ImageSource)
        Get
            SyncLock _assetCache
                ' Copies the cache under the lock, keeping the ignore-case comparer, so later
                ' loads do not change what the caller enumerates.
                Return New ReadOnlyDictionary(Of String, ImageSource)(New Dictionary(Of String, ImageSource)(_assetCache, _assetCache.Comparer))
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' A name without an extension such as "logo" is tried as logo.png, logo.jpg and so on through
    ''' logo.ico, and the first hit wins; only then is the bare "logo" tried. Nothing or a blank
    ''' name returns Nothing.
    ''' </summary>
    Public Shared ReadOnly Property Asset(name As String) As ImageSource
        Get
            If String.IsNullOrWhiteSpace(name) Then Return Nothing
            Dim n = name
            ' GetExtension returns empty for "logo" but ".x" for "my.x", so any dotted name skips
            ' the extension loop and goes straight to GetOrLoad.
            If Path.GetExtension(n) = String.Empty Then
                For Each ext In _validExtensions
                    Dim img = GetOrLoad(n & ext)
                    If img IsNot Nothing Then Return img
                Next
            End If
            Return GetOrLoad(n)
        End Get
    End Property

    Public Shared ReadOnly Property IconInfo As ImageSource
        Get
            ' Hints are tried in order, and the short "i" hint matches any cached key that
            ' contains that letter. A result of Nothing makes Show collapse the icon.
            Return FirstMatch(New String() {"info", "information", "i"})
        End Get
    End Property

    Public Shared ReadOnly Property IconWarning As ImageSource
        Get
            Return FirstMatch(New String() {"warn", "warning", "attention"})
        End Get
    End Property

    Public Shared ReadOnly Property IconError As ImageSource
        Get
            Return FirstMatch(New String() {"error", "err", "stop", "critical"})
        End Get
    End Property

    Public Shared ReadOnly Property IconQuestion As ImageSource
        Get
            Return FirstMatch(New String() {"question", "help", "?"})
        End Get
    End Property

    ' Alias
    Public Shared ReadOnly Property IconHelp As ImageSource
        Get
            ' Uses the same lookup as IconQuestion.
            Return IconQuestion
        End Get
    End Property

    ''' <summary>
    ''' For each hint in order, first searches the cached keys for a substring, lowercasing both
    ''' sides, so "warn" matches "MyWarning.png". Dictionary enumeration order is unspecified, so
    ''' when several keys contain the hint, which one wins is not defined.
    ''' </summary>
    Private Shared Function FirstMatch(hints As IEnumerable(Of String)) As ImageSource
        For Each hint In hints
            Dim key = hint.ToLowerInvariant()
            SyncLock _assetCache
                For Each kvp As KeyValuePair(Of String, ImageSource) In _assetCache
                    If kvp.Key.ToLowerInvariant().Contains(key) Then
                        Return kvp.Value
                    End If
                Next
            End SyncLock
            ' Runs after the lock is released; GetOrLoad may load "warn.png" and similar names
            ' from disk or pack resources and add them to the cache.
            Dim byConvention = Asset(hint)
            If byConvention IsNot Nothing Then Return byConvention
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Checks the cache first by exact key, ignoring case. On a miss it tries
    ''' BaseDirectory\Assets\fileName, then pack resources under "Assets/". The lock covers only the
    ''' dictionary reads and writes, so two threads can load the same file and the last write stays
    ''' cached. Failed loads are not cached, so each lookup of a missing name tries the disk and the
    ''' packs again.
    ''' </summary>
    Private Shared Function GetOrLoad(fileName As String) As ImageSource
        SyncLock _assetCache
            Dim cachedImg As ImageSource = Nothing
            If _assetCache.TryGetValue(fileName, cachedImg) Then
                Return cachedImg
            End If
        End SyncLock

        Dim fullPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Assets", fileName)
        Dim img As ImageSource = Nothing
        If File.Exists(fullPath) Then
            img = TryLoadFromFile(fullPath)
        End If
        If img Is Nothing Then
            img = TryLoadFromPack("Assets/" & fileName)
        End If

        If img IsNot Nothing Then
            img.Freeze()
            SyncLock _assetCache
                _assetCache(fileName) = img
            End SyncLock
        End If
        Return img
    End Function

    ''' <summary>
    ''' Returns Nothing instead of throwing. A .ico goes through IconBitmapDecoder and yields only
    ''' its first frame, and an icon with zero frames falls through to the final Return Nothing.
    ''' Other formats load through BitmapImage.
    ''' </summary>
    Private Shared Function TryLoadFromFile(filePath As String) As ImageSource
        Try
            Dim ext = Path.GetExtension(filePath)
            If StringComparer.OrdinalIgnoreCase.Equals(ext, ".ico") Then
                Using fs = File.OpenRead(filePath)
                    Dim dec = New IconBitmapDecoder(fs, BitmapCreateOptions.PreservePixelFormat, BitmapCacheOption.OnLoad)
                    If dec.Frames.Count > 0 Then Return dec.Frames(0)
                End Using
            Else
                Dim bmp = New BitmapImage()
                Using fs = File.OpenRead(filePath)
                    bmp.BeginInit()
                    ' OnLoad decodes the whole image during EndInit, so disposing the stream right
                    ' after does not leave the image empty or the file locked.
                    bmp.CacheOption = BitmapCacheOption.OnLoad
                    bmp.StreamSource = fs
                    bmp.EndInit()
                End Using
                Return bmp
            End If
        Catch
            Return Nothing
        End Try
        Return Nothing
    End Function

    Private Shared Function TryLoadFromPack(relativePath As String) As ImageSource
        Dim currentAsm = GetType(CustomMessageBox).Assembly.GetName().Name
        Dim img As ImageSource = Nothing

        img = TryCreatePackImage($"pack://application:,,,/{relativePath}")
        If img IsNot Nothing Then Return img

        img = TryCreatePackImage($"pack://application:,,,/{currentAsm};component/{relativePath}")
        If img IsNot Nothing Then Return img

        Try
            ' GetEntryAssembly can return Nothing, for example when the process was started from
            ' unmanaged code; the third attempt is then skipped.
            Dim entryAsm = Assembly.GetEntryAssembly()
            If entryAsm IsNot Nothing Then
                Dim entryAsmName = entryAsm.GetName().Name
                img = TryCreatePackImage($"pack://application:,,,/{entryAsmName};component/{relativePath}")
                If img IsNot Nothing Then Return img
            End If
        Catch
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' With BitmapCacheOption.OnLoad, a missing or undecodable resource throws during construction
    ''' or EndInit inside this Try, so the caller simply gets Nothing.
    ''' </summary>
    Private Shared Function TryCreatePackImage(uriString As String) As ImageSource
        Try
            Dim packUri = New Uri(uriString, UriKind.Absolute)
            ' Taken from AbsolutePath, so "/Lib;component/Assets/a.ico" yields ".ico" and selects
            ' the icon decoder.
            Dim ext = Path.GetExtension(packUri.AbsolutePath)
            If StringComparer.OrdinalIgnoreCase.Equals(ext, ".ico") Then
                Dim dec = New IconBitmapDecoder(packUri, BitmapCreateOptions.PreservePixelFormat, BitmapCacheOption.OnLoad)
                If dec.Frames.Count > 0 Then Return dec.Frames(0)
            Else
                Dim bmp = New BitmapImage()
                bmp.BeginInit()
                bmp.CacheOption = BitmapCacheOption.OnLoad
                bmp.UriSource = packUri
                bmp.EndInit()
                Return bmp
            End If
        Catch
            Return Nothing
        End Try
        Return Nothing
    End Function
#End Region

#End Region

#End Region

    ''' <summary>
    ''' The native style changes need an HWND, which exists only once SourceInitialized fires, so
    ''' that work is deferred to the handler.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Me.SourceInitialized, AddressOf OnWindowSourceInitialized
    End Sub

    ''' <summary>
    ''' Runs after the HWND is created and before the window first appears, so the changed frame is
    ''' already in place when it is shown.
    ''' </summary>
    Private Sub OnWindowSourceInitialized(sender As Object, e As EventArgs)
        Dim hwnd = New WindowInteropHelper(Me).Handle

        ' 1) Optisch: Rahmenbuttons aus Stil entfernen
        Dim style = GetWindowLongPtr(hwnd, GWL_STYLE)
        ' Widened to Int64 so the same masks work in 32-bit and 64-bit processes. Not
        ' WS_MINIMIZEBOX is an Integer with every bit set except &H20000, and widening keeps its
        ' sign bits, so only that one bit is cleared.
        Dim styleValue = style.ToInt64()
        styleValue = styleValue And (Not WS_MINIMIZEBOX)
        styleValue = styleValue And (Not WS_MAXIMIZEBOX)
        Dim newStyle As New IntPtr(styleValue)
        SetWindowLongPtr(hwnd, GWL_STYLE, newStyle)

        ' Changing the style alone does not redraw the frame. SWP_FRAMECHANGED makes Windows
        ' recompute the non-client area, while NOMOVE, NOSIZE and NOZORDER keep position, size and
        ' Z order, which is why the zero arguments are ignored.
        SetWindowPos(hwnd, IntPtr.Zero, 0, 0, 0, 0,
                 SWP_NOMOVE Or SWP_NOSIZE Or SWP_NOZORDER Or SWP_FRAMECHANGED)

        ' The hook sees messages before WPF handles them, and setting handled to True stops them
        ' there.
        Dim src = HwndSource.FromHwnd(hwnd)
        If src IsNot Nothing Then
            src.AddHook(AddressOf WndProc)
        End If
    End Sub

#Region "Native: Drag-Area"

    ' Native-Import
    <StructLayout(LayoutKind.Sequential)>
    Private Structure NativePoint
        ''' <summary>
        ''' Sequential layout matches the Win32 POINT structure that GetCursorPos fills.
        ''' </summary>
        Public X As Integer
        Public Y As Integer
    End Structure

    Private Declare Function GetCursorPos Lib "user32.dll" (ByRef lpPoint As NativePoint) As Boolean
    Private Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Private Declare Function SendMessage Lib "user32.dll" (hWnd As IntPtr, msg As Integer,
                                                       wParam As IntPtr, lParam As IntPtr) As IntPtr
    ''' <summary>
    ''' Returning HTCAPTION from WM_NCHITTEST tells Windows the point lies on the title bar, so a
    ''' press there starts the native move loop.
    ''' </summary>
    Private Const WM_NCHITTEST As Integer = &H84
    Private Const HTCAPTION As Integer = 2
    Private Const SC_MOVE As Integer = &HF010

    ' Verschiebbar machen
    Private Function WndProc(hwnd As IntPtr, msg As Integer,
                         wParam As IntPtr, lParam As IntPtr,
                         ByRef handled As Boolean) As IntPtr

        ' Block Alt+Space (System-Menü per Tastatur)
        If msg = WM_SYSCOMMAND AndAlso (wParam.ToInt32() And &HFFF0) = SC_KEYMENU Then
            ' Windows uses the low four bits of wParam internally, so they are masked off with
            ' &HFFF0 before comparing; swallowing SC_KEYMENU keeps Alt+Space from opening the
            ' system menu.
            handled = True
            Return IntPtr.Zero
        End If

        ' Optional: Titelleiste anklickbar machen
        If msg = WM_NCHITTEST AndAlso Me.TopBar IsNot Nothing Then
            ' Reads the current cursor position and converts it to window units with
            ' PointFromScreen, so WPF handles DPI. It is then compared with TopBar's bounds in the
            ' same space: a 300x32 bar at the window's top gives the rectangle (0,0)-(300,32), and
            ' a cursor at (120,10) lies inside it, so HTCAPTION is returned.
            Dim pt As NativePoint
            If GetCursorPos(pt) Then
                Dim pLocal = Me.PointFromScreen(New Point(pt.X, pt.Y))
                Dim rel = Me.TopBar.TranslatePoint(New Point(0, 0), Me)
                Dim hitRect As New Rect(rel, New Size(Me.TopBar.ActualWidth, Me.TopBar.ActualHeight))
                If hitRect.Contains(pLocal) Then
                    handled = True
                    Return New IntPtr(HTCAPTION)
                End If
            End If
        End If
        ' handled is still False here, so WPF processes every other message normally.
        Return IntPtr.Zero
    End Function

    ' Verschiebbar machen
    Private Sub StartSystemDrag()
        ' Acts only while the left button is still down. It releases WPF's mouse capture so the
        ' system move loop can take the mouse, then sends WM_SYSCOMMAND with SC_MOVE. Exceptions
        ' are swallowed so a failed drag never breaks the click.
        Try
            If Mouse.LeftButton = MouseButtonState.Pressed Then
                Dim hwnd = New WindowInteropHelper(Me).Handle
                ReleaseCapture()
                SendMessage(hwnd, WM_SYSCOMMAND, New IntPtr(SC_MOVE Or 2), IntPtr.Zero)
            End If
        Catch : End Try
    End Sub

#End Region

#Region "Public Properties"
    Public Property Message As String
        Get
            ' Accesses PART_Message directly, so it works only once InitializeComponent in the
            ' constructor has created the named parts.
            Return Me.PART_Message.Text
        End Get
        Set(ByVal value As String)
            Me.PART_Message.Text = value
        End Set
    End Property

#End Region

    Public Property ForeBrush As Brush
        Get
            ' Child elements inherit Foreground unless they set their own.
            Return Me.Foreground
        End Get
        Set(ByVal value As Brush)
            Me.Foreground = value
        End Set
    End Property

    Public Property BackBrush As Brush
        Get
            ' Takes effect only when the window's root Content is a Border; otherwise the getter
            ' returns Nothing and the setter does nothing.
            Dim contentBorder As Border = TryCast(Me.Content, Border)
            If contentBorder IsNot Nothing Then
                Return contentBorder.Background
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Brush)
            Dim contentBorder As Border = TryCast(Me.Content, Border)
            If contentBorder IsNot Nothing Then
                contentBorder.Background = value
            End If
        End Set
    End Property

    Private _Scale As Double = 1.0
    Public Property Scale As Double
        Get
            Return _Scale
        End Get
        Set(value As Double)
            _Scale = value
        End Set
    End Property

    Public Sub OnWindowKeyDown(sender As Object, e As KeyEventArgs)
        ' Cancels only while the Cancel button is visible, that is for OKCancel and YesNoCancel;
        ' with OK or YesNo, Escape leaves the dialog open.
        If e.Key = Key.Escape AndAlso Me.PART_Cancel IsNot Nothing AndAlso Me.PART_Cancel.IsVisible Then
            _result = MessageBoxResult.Cancel
            e.Handled = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Passes Nothing as owner, so the main window is used if it is loaded. The default captions
    ''' are German, and the leading underscore marks the access key, so "_Ja" reacts to Alt+J.
    ''' </summary>
    Public Shared Function Show(message As String, title As String, buttons As MessageBoxButton,
                                Optional iconMessage As ImageSource = Nothing,
                                Optional brushForeground As Brush = Nothing,
                                Optional brushBackground As Brush = Nothing,
                                Optional textOK As String = "_OK",
                                Optional textCancel As String = "_Abbrechen",
                                Optional textYes As String = "_Ja",
                                Optional textNo As String = "_Nein",
                                Optional iconWindow As ImageSource = Nothing,
                                Optional scale As Double = 1.0) As MessageBoxResult
        Return Show(Nothing, message, title, buttons, iconMessage, brushForeground, brushBackground,
                    textOK, textCancel, textYes, textNo, iconWindow, scale)
    End Function

    Public Shared Function Show(owner As Window, message As String, title As String, buttons As MessageBoxButton,
                                Optional icon As ImageSource = Nothing,
                                Optional fore As Brush = Nothing,
                                Optional back As Brush = Nothing,
                                Optional textOK As String = "_OK",
                                Optional textCancel As String = "_Abbrechen",
                                Optional textYes As String = "_Ja",
                                Optional textNo As String = "_Nein",
                                Optional windowIcon As ImageSource = Nothing,
                                Optional scale As Double = 1.0) As MessageBoxResult
        Dim msgWindow As New CustomMessageBox
        ' A zero or negative scale is replaced with 1.0.
        If scale <= 0.0 Then msgWindow.Scale = 1.0 Else msgWindow.Scale = scale

        Dim ownerLike As Window = owner
        ' A missing or unloaded owner is replaced by Application.Current.MainWindow only if that
        ' window is loaded; otherwise ownerLike stays as it was and the dialog is centered on the
        ' screen.
        If ownerLike Is Nothing OrElse Not ownerLike.IsLoaded Then
            If Application.Current IsNot Nothing AndAlso
           Application.Current.MainWindow IsNot Nothing AndAlso
           Application.Current.MainWindow.IsLoaded Then
                ownerLike = Application.Current.MainWindow
            End If
        End If
        msgWindow.Title = title
        msgWindow.Message = message
        If fore IsNot Nothing Then msgWindow.ForeBrush = fore
        If back IsNot Nothing Then msgWindow.BackBrush = back
        If windowIcon IsNot Nothing Then msgWindow.Icon = windowIcon

        ' Without an icon, PART_Icon is collapsed so it takes no layout space.
        If icon IsNot Nothing Then
            msgWindow.PART_Icon.Source = icon
            msgWindow.PART_Icon.Visibility = Windows.Visibility.Visible
        Else
            msgWindow.PART_Icon.Visibility = Windows.Visibility.Collapsed
        End If

        msgWindow.PART_OK.Content = textOK
        msgWindow.PART_Cancel.Content = textCancel
        msgWindow.PART_Yes.Content = textYes
        msgWindow.PART_No.Content = textNo

        ' All four buttons are collapsed first and only those of the requested set are shown
        ' again; a value outside the four cases leaves none visible, and Show then returns None.
        msgWindow.PART_OK.Visibility = Windows.Visibility.Collapsed
        msgWindow.PART_Cancel.Visibility = Windows.Visibility.Collapsed
        msgWindow.PART_Yes.Visibility = Windows.Visibility.Collapsed
        msgWindow.PART_No.Visibility = Windows.Visibility.Collapsed

        Select Case buttons
            Case MessageBoxButton.OK
                msgWindow.PART_OK.Visibility = Windows.Visibility.Visible
                ' IsDefault lets Enter trigger OK or Yes; Escape is mapped in OnWindowKeyDown
                ' instead.
                msgWindow.PART_OK.IsDefault = True
            Case MessageBoxButton.OKCancel
                msgWindow.PART_OK.Visibility = Windows.Visibility.Visible
                msgWindow.PART_Cancel.Visibility = Windows.Visibility.Visible
                msgWindow.PART_OK.IsDefault = True
            Case MessageBoxButton.YesNo
                msgWindow.PART_Yes.Visibility = Windows.Visibility.Visible
                msgWindow.PART_No.Visibility = Windows.Visibility.Visible
                msgWindow.PART_Yes.IsDefault = True
            Case MessageBoxButton.YesNoCancel
                msgWindow.PART_Yes.Visibility = Windows.Visibility.Visible
                msgWindow.PART_No.Visibility = Windows.Visibility.Visible
                msgWindow.PART_Cancel.Visibility = Windows.Visibility.Visible
                msgWindow.PART_Yes.IsDefault = True
        End Select

        ' Measuring the content with unlimited space gives its natural size before the window is
        ' shown. MinWidth and MinHeight are used when the content is not a FrameworkElement or
        ' reports a zero size.
        Dim desiredW As Double = msgWindow.MinWidth
        Dim desiredH As Double = msgWindow.MinHeight
        Dim fe = TryCast(msgWindow.Content, FrameworkElement)
        If fe IsNot Nothing Then
            fe.Measure(New Size(Double.PositiveInfinity, Double.PositiveInfinity))
            Dim desiredSize = fe.DesiredSize
            If desiredSize.Width > 0 Then desiredW = desiredSize.Width
            If desiredSize.Height > 0 Then desiredH = desiredSize.Height
        End If

        Dim needCenterOnScreen As Boolean = True
        If ownerLike IsNot Nothing AndAlso ownerLike.IsLoaded Then
            ' Centers on the screen when the dialog is at least as wide or as tall as the owner. A
            ' 500-wide dialog over a 480-wide owner goes to the screen center, while a 300x150
            ' dialog over an 800x600 owner is centered on, and owned by, that owner.
            needCenterOnScreen = (desiredW >= ownerLike.ActualWidth OrElse desiredH >= ownerLike.ActualHeight)
        End If

        ' Owner is set only in the owner-centered case, which also hides the taskbar entry; a
        ' screen-centered dialog gets its own taskbar button.
        If Not needCenterOnScreen AndAlso ownerLike IsNot Nothing Then
            msgWindow.Owner = ownerLike
            msgWindow.WindowStartupLocation = WindowStartupLocation.CenterOwner
            msgWindow.ShowInTaskbar = False
        Else
            msgWindow.WindowStartupLocation = WindowStartupLocation.CenterScreen
            msgWindow.ShowInTaskbar = True
        End If

        ' Each handler sets _result before Close, so the chosen value is in place when ShowDialog
        ' returns.
        AddHandler msgWindow.PART_OK.Click, Sub()
                                                msgWindow._result = MessageBoxResult.OK
                                                msgWindow.Close()
                                            End Sub
        AddHandler msgWindow.PART_Cancel.Click, Sub()
                                                    msgWindow._result = MessageBoxResult.Cancel
                                                    msgWindow.Close()
                                                End Sub
        AddHandler msgWindow.PART_Yes.Click, Sub()
                                                 msgWindow._result = MessageBoxResult.Yes
                                                 msgWindow.Close()
                                             End Sub
        AddHandler msgWindow.PART_No.Click, Sub()
                                                msgWindow._result = MessageBoxResult.No
                                                msgWindow.Close()
                                            End Sub

        ' Blocks until the window closes, after which _result holds the outcome.
        msgWindow.ShowDialog()
        Return msgWindow._result
    End Function

    ''' <summary>
    ''' Skips presses that started inside a Button, walking up the visual tree from OriginalSource
    ''' so that clicks on a button's inner text count too. DragMove throws when the left button is
    ''' no longer pressed; StartSystemDrag then checks the button state itself.
    ''' </summary>
    Private Sub OnDrag(sender As Object, e As MouseButtonEventArgs)
        If e.ChangedButton <> MouseButton.Left Then Return
        Dim cur As DependencyObject = TryCast(e.OriginalSource, DependencyObject)
        While cur IsNot Nothing
            If TypeOf cur Is Button Then Return
            cur = VisualTreeHelper.GetParent(cur)
        End While
        Try
            Me.DragMove()
        Catch
            StartSystemDrag()
        End Try
    End Sub

    Protected Overrides Sub OnMouseLeftButtonDown(ByVal e As System.Windows.Input.MouseButtonEventArgs)
        ' Applies the same Button check and drag fallback to every left press that reaches the
        ' window. Presses on TopBar are reported to Windows as caption hits by WndProc, so they
        ' arrive as non-client input and do not reach this handler.
        MyBase.OnMouseLeftButtonDown(e)
        If e.ButtonState = MouseButtonState.Pressed Then
            Dim cur As DependencyObject = TryCast(e.OriginalSource, DependencyObject)
            While cur IsNot Nothing
                If TypeOf cur Is Button Then Return
                cur = VisualTreeHelper.GetParent(cur)
            End While

            Try
                Me.DragMove()
            Catch
                StartSystemDrag()
            End Try
        End If
    End Sub

End Class
