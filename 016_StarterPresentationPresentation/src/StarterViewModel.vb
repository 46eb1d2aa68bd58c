' Backs the starter windows with one view model. It loads the settings, the list of PCDVersion
' entries and a stored background color, then exposes them together with commands for launching,
' switching language, picking a color and editing, reordering, saving and loading the version
' list. The constructor must run in a fixed order, because culture, Localize, the version list and
' the selection all build on the Settings object read first. Most window actions are requested
' through WeakReferenceMessenger.Default, and some results are read back from the message object
' after Send returns. PCDVersions holds the models and PCDVersionViewList holds their wrappers in
' the same order, and PCDVersionListCollectionView is built over that very list instance.
Imports Common.MTObservableCollection
Imports Common.PCDConnect
Imports Common.Presentation
Imports Microsoft.Win32
Imports Ookii.Dialogs.Wpf
Imports StarterDataAccess
Imports StarterPresentation.Presentation.Messages
Imports StarterPresentation.Presentation.Messages.SetupStarterWindow
Imports StarterPresentation.Presentation.Messages.StarterWindow
Imports StarterPresentation.Presentation.Messages.WaitForLaunchWindow
Imports StarterPresentation.Presentation.Messages.WartenAufPCDFenster
Imports StarterPresentation.Presentation.Presenter
Imports StarterPresentation.PresentationHelper
Imports Starter.Common
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.DateTime
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Security.Principal
Imports System.Threading
Imports System.Windows
Imports System.Windows.Data
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.Windows.Media.Imaging
Imports StarterPresentation
Imports CommunityToolkit.Mvvm.Messaging

''' <summary>
''' Several messages carry Me, so the windows they create can bind to this same instance.
''' SelectedColor, SelectedColorName, BackgroundBrush and ForegroundBrush form a chain in which each
''' setter updates the next. SelectedPCDVersionView drives SelectedPCDVersion and the index stored
''' in Settings.
''' </summary>
Public Class StarterViewModel
    Inherits ViewModelBase

#Region "Constructors"
    ''' <summary>
    ''' design mode constructor
    ''' </summary>
    Public Sub New()
        Const ConstMethodName As String = "Sub New()"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)

        Try
            ' Outside the designer this constructor does nothing, and every field keeps its
            ' initializer value. Inside the designer it loads only what the design surface shows:
            ' a title, the stored color and the version list. No log writer, Localize or settings
            ' writer is created.
            If ComponentModel.DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then
                Title = "Starter DesignData"
                'In design mode, always load the settingsReader
                SettingsReader = New XMLFile.XMLSettingsReader
                Settings = SettingsReader.GetSettings
                ' SelectedColor aus Settings laden
                Dim loadedColor As Color
                ' A stored color is applied only when the hex text is non-blank and parses;
                ' otherwise the LightGoldenrodYellow defaults stay. BackgroundBrush is assigned
                ' explicitly, because the SelectedColor setter leaves the brush alone when the
                ' color name it derives equals the current name.
                If Not String.IsNullOrWhiteSpace(Settings.SelectedColorHex) AndAlso
                    TryParseColor(Settings.SelectedColorHex, loadedColor) Then
                    SelectedColor = loadedColor
                    BackgroundBrush = New SolidColorBrush(SelectedColor)
                End If
                Dim xmlVersionReader As New XMLFile.XMLVersionReader(SettingsReader)
                PCDVersions = xmlVersionReader.GetPcdmisVersions
                ' GetPCDVersionViewList iterates PCDVersions, so PCDVersions must be assigned
                ' before the wrapper list and its collection view are built.
                PCDVersionViewList = GetPCDVersionViewList()
                PCDVersionListCollectionView = New ListCollectionView(PCDVersionViewList)
            End If
        Catch ex As Exception
            ' Any failure stops the rest of the designer setup. It is shown as a message box
            ' titled with the class and method name instead of propagating into the designer.
            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' standard constructor 
    ''' </summary>
    Public Sub New(ByVal dataReader As IVersionReader)

        Const ConstMethodName As String = "Sub New()"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)

        Try

            ' Steps run in a fixed order. Settings come first, because color, culture and the
            ' selection index all come from it. The thread cultures are set before Localize and
            ' the title text, and the version list is built before the selection. An exception at
            ' any step skips the steps after it, which stay unassigned, and is reported only by a
            ' message box.
            LogfileWriter = New XMLFile.LogfileWriter()
            SettingsReader = New XMLFile.XMLSettingsReader()
            Settings = SettingsReader.GetSettings()

            ' SelectedColor aus Settings laden
            Dim loadedColor As Color
            ' This is the same color loading as the designer path. Example: "#FF4682B4" parses
            ' through ColorConverter, SelectedColor becomes that color and its derived name
            ' becomes SteelBlue. The explicit BackgroundBrush assignment then chooses black or
            ' white text through GetIdealForegroundBrushFromBackground.
            If Not String.IsNullOrWhiteSpace(Settings.SelectedColorHex) AndAlso
               TryParseColor(Settings.SelectedColorHex, loadedColor) Then
                SelectedColor = loadedColor
                BackgroundBrush = New SolidColorBrush(SelectedColor)
            End If

            ' CultureInfo names use a hyphen, so a stored "en_US" is rewritten to "en-US" in
            ' memory before the CultureInfo is built. The corrected name reaches storage only when
            ' Settings is next handed to SaveSettings.
            If String.Equals(Settings.CultureInfoName, "en_US") Then
                Settings.CultureInfoName = "en-US"
                MessageBox.Show($"CultureInfoName = {Settings.CultureInfoName}")
            End If
            ' Any other unknown or malformed name makes the CultureInfo constructor throw, and the
            ' catch then ends construction.
            SelectedCultureInfo = New CultureInfo(Settings.CultureInfoName)

            ' Both the formatting culture and the UI culture of the constructing thread are set
            ' before Localize is created and before Title reads Localize.Title.MainWindow.
            Thread.CurrentThread.CurrentCulture = SelectedCultureInfo
            Thread.CurrentThread.CurrentUICulture = SelectedCultureInfo
            Trace.WriteLine($"{ConstFullMethodName} Thread.CurrentThread.CurrentUICulture = {Thread.CurrentThread.CurrentUICulture.Name }")
            Localize = New Localization.Localize()
            DataReader = dataReader

            ' The SelectedPCDVersion setter writes PCDVersions.IndexOf(value) into
            ' Settings.IndexLastUsedRadiobutton, so Settings and PCDVersions must both be assigned
            ' before this line.
            PCDVersions = DataReader.GetPcdmisVersions
            SelectedPCDVersion = DataReader.GetSelectedVersion(Settings, PCDVersions)

            PCDVersionViewList = GetPCDVersionViewList()
            PCDVersionListCollectionView = New ListCollectionView(PCDVersionViewList)
            ' GetPCDVersionViewList wraps PCDVersions one to one in the same order, so a model's
            ' index in PCDVersions is also its wrapper's index in the view list. Example: a
            ' selected model at index 2 picks PCDVersionViewList(2). That wrapper is also stored
            ' as the selection CommandSetupVersionsOk restores.
            If Not SelectedPCDVersion Is Nothing Then
                SelectedPCDVersionView = PCDVersionViewList(PCDVersions.IndexOf(SelectedPCDVersion))
                SeletectedPCDVersionStorage = SelectedPCDVersionView
            End If
            ' The two wait view models receive Me. ValidateStandardVersionsFile and the Title line
            ' read Localize, so they must come after it was created above.
            SettingsWriter = New XMLFile.XMLSettingsWriter()
            WartenAufPCDFensterPresenter = New WartenAufPCDFensterViewModel(Me)
            WaitForLaunchOfPCDViewModel = New WaitForLaunchOfPCDViewModel(Me)
            ValidateStandardVersionsFile()
            Title = $"{Localize.Title.MainWindow} {Environment.UserName}"
            ' The handler is attached to the static display-settings event, so
            ' SystemEvents_DisplaySettingsChanged runs whenever the display configuration changes.
            AddHandler Microsoft.Win32.SystemEvents.DisplaySettingsChanged, AddressOf SystemEvents_DisplaySettingsChanged
            ' The pack URI refers to the ColorPicker.png resource inside the
            ' StarterPresentation.Presentation assembly, under its Images folder.
            MenuItemSelectColorIconImage = New BitmapImage(New Uri("pack://application:,,,/StarterPresentation.Presentation;component/Images/ColorPicker.png", UriKind.Absolute))
        Catch ex As Exception
            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Supplies the version list and the initial selection to the runtime constructor.
    ''' RefreshVersions reads from it again, and DataReaderType reports its runtime type.
    ''' </summary>
    Protected DataReader As IVersionReader
    Protected SettingsReader As ISettingsReader
    Protected SettingsWriter As ISettingsWriter
    ''' <summary>
    ''' Holds the selection saved when the setup window opens; CommandSetupVersionsOk puts it back
    ''' as the selection. The runtime constructor also fills it with the initial selection.
    ''' </summary>
    Private SeletectedPCDVersionStorage As PCDVersionView
    ''' <summary>
    ''' Keeps only a reference to the copied wrapper. The data is cloned when it is pasted, so edits
    ''' made to that entry between copy and paste are included in the paste.
    ''' </summary>
    Private CutOrCopiedPCDVersionStorage As PCDVersionView
    ''' <summary>
    ''' Holds the DialogResult read back from the OK and Cancel messages of the color window.
    ''' Command_SelectColor checks it right after its own message returns to decide whether to
    ''' restore the previous color. The value is kept between openings of that window.
    ''' </summary>
    Private DialogResultSelectColorWindow As Boolean?

    Private Const ConstClassName As String = "StarterViewModel"

    Private _TopMost As Boolean = True

    Property TopMost As Boolean
        Get
            Return _TopMost
        End Get
        Set(value As Boolean)
            _TopMost = value
            OnPropertyChanged("TopMost")
        End Set
    End Property

    ''' <summary>
    ''' Set to a new XMLFile.LogfileWriter only by the runtime constructor. Through ILogfileReader
    ''' it closes the open log stream, opens the log file and opens its folder. SwitchLanguage uses
    ''' ?. on it.
    ''' </summary>
    Private _LogfileWriter As ILogfileReader
    Property LogfileWriter As ILogfileReader
        Get
            Return _LogfileWriter
        End Get
        Set(value As ILogfileReader)
            _LogfileWriter = value
        End Set
    End Property

    ''' <summary>
    ''' Loaded once at construction and then changed in place by many setters and commands. Changes
    ''' are passed on to SettingsWriter.SaveSettings at chosen points, not on every assignment.
    ''' </summary>
    Private _Settings As Settings
    Property Settings As Settings
        Get
            Return _Settings
        End Get
        Set(value As Settings)
            _Settings = value
        End Set
    End Property

    ''' <summary>
    ''' Raises no change notification, so an assignment made after a view has bound to it will not
    ''' update that view.
    ''' </summary>
    Private _Title As String
    Property Title As String
        Get
            Return _Title
        End Get
        Set(value As String)
            _Title = value
        End Set
    End Property

    Private _Localize As Localization.Localize
    Property Localize As Localization.Localize
        Get
            Return _Localize
        End Get
        Set(value As Localization.Localize)
            _Localize = value
        End Set
    End Property

    Private _SelectedCultureInfo As CultureInfo
    Property SelectedCultureInfo As CultureInfo
        Get
            Return _SelectedCultureInfo
        End Get
        Set(value As CultureInfo)
            _SelectedCultureInfo = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the wrappers the windows display. VersionenAnzeigen refills this same instance instead
    ''' of replacing it, because PCDVersionListCollectionView was created over it.
    ''' </summary>
    Private _PCDVersionViewList As ObservableCollection(Of PCDVersionView)
    Property PCDVersionViewList As ObservableCollection(Of PCDVersionView)
        Get
            Return _PCDVersionViewList
        End Get
        Set(value As ObservableCollection(Of PCDVersionView))
            _PCDVersionViewList = value
        End Set
    End Property
    Private _PCDVersionsView As PCDVersionView
    Property PCDVersionsView As PCDVersionView
        Get
            Return _PCDVersionsView
        End Get
        Set(value As PCDVersionView)
            _PCDVersionsView = value
        End Set
    End Property

    ''' <summary>
    ''' Created once over PCDVersionViewList. The commands that move, insert, remove or paste
    ''' entries call Refresh on it after changing the list.
    ''' </summary>
    Private _PCDVersionListCollectionView As ListCollectionView
    Property PCDVersionListCollectionView As ListCollectionView
        Get
            Return _PCDVersionListCollectionView
        End Get
        Set(value As ListCollectionView)
            _PCDVersionListCollectionView = value
        End Set
    End Property

    ReadOnly Property BuildNumber As String
        Get
            If My.Application IsNot Nothing Then
                With My.Application.Info.Version
                    Return String.Format("{0}.{1}.{2}", .Major.ToString, .Minor.ToString, .Build.ToString)
                End With
            End If
            Return String.Empty
        End Get
    End Property

    Private _WaitForLaunchOfPCDViewModel As WaitForLaunchOfPCDViewModel
    Property WaitForLaunchOfPCDViewModel As WaitForLaunchOfPCDViewModel
        Get
            Return _WaitForLaunchOfPCDViewModel
        End Get
        Set(value As WaitForLaunchOfPCDViewModel)
            _WaitForLaunchOfPCDViewModel = value
        End Set
    End Property

    Private _WartenAufPCDFensterPresenter As WartenAufPCDFensterViewModel
    Property WartenAufPCDFensterPresenter As WartenAufPCDFensterViewModel
        Get
            Return _WartenAufPCDFensterPresenter
        End Get
        Set(value As WartenAufPCDFensterViewModel)
            _WartenAufPCDFensterPresenter = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the current Windows identity on every access, so the answer is never cached. It is
    ''' True when that identity's principal is in the built-in Administrators role, and each read
    ''' also writes a trace line.
    ''' </summary>
    ReadOnly Property IsUserInAdminRole As Boolean
        Get
            Dim whoami As WindowsIdentity = WindowsIdentity.GetCurrent()
            Dim principal As WindowsPrincipal = New WindowsPrincipal(whoami)
            IsUserInAdminRole = principal.IsInRole(WindowsBuiltInRole.Administrator)
            Trace.WriteLine($"IsUserInAdminRole = {IsUserInAdminRole}")
            Return IsUserInAdminRole
        End Get
    End Property

    ''' <summary>
    ''' Set by ValidateStandardVersionsFile: True when a standard versions file is configured and
    ''' exists on disk, False otherwise.
    ''' </summary>
    Private _IsValidStandarVersionsdFileAssigned As Boolean = False
    Property IsValidStandarVersionsdFileAssigned As Boolean
        Get
            Return _IsValidStandarVersionsdFileAssigned
        End Get
        Set(value As Boolean)
            _IsValidStandarVersionsdFileAssigned = value
            OnPropertyChanged("IsValidStandarVersionsdFileAssigned")
        End Set
    End Property

    Private _StandardVersionsFile As String
    Property StandardVersionsFile As String
        Get
            Return _StandardVersionsFile
        End Get
        Set(value As String)
            _StandardVersionsFile = value
            OnPropertyChanged("StandardVersionsFile")
        End Set
    End Property

    ''' <summary>
    ''' Has no backing field and passes straight through to Settings. Setting it saves Settings at
    ''' once and then reloads the displayed versions, so a bound menu check takes effect
    ''' immediately. The flag is saved before a new XMLVersionReader is built from SettingsReader,
    ''' and VersionenAnzeigen then loads from that reader's FilePath. Assigning an unchanged value
    ''' still saves and reloads.
    ''' </summary>
    Property IsReadFromStandardVersionsFile As Boolean
        Get
            Return Settings.IsReadFromStandardVersionsFile
        End Get
        Set(value As Boolean)
            Settings.IsReadFromStandardVersionsFile = value
            SettingsWriter.SaveSettings(Settings)

            Dim xmlVersionReader As XMLFile.XMLVersionReader = New XMLFile.XMLVersionReader(SettingsReader)
            VersionenAnzeigen(xmlVersionReader.FilePath)

            OnPropertyChanged("IsReadFromStandardVersionsFile")
        End Set
    End Property

    ''' <summary>
    ''' Menu header text. ValidateStandardVersionsFile resets it to the localized base text and
    ''' appends the file name in parentheses when the standard file exists.
    ''' </summary>
    Private _LocalizedMenuItemHeaderUseStandardVersionsFile As String

    Property LocalizedMenuItemHeaderUseStandardVersionsFile As String
        Get
            Return _LocalizedMenuItemHeaderUseStandardVersionsFile
        End Get
        Set(value As String)
            _LocalizedMenuItemHeaderUseStandardVersionsFile = value
            OnPropertyChanged("LocalizedMenuItemHeaderUseStandardVersionsFile")
        End Set
    End Property

    ''' <summary>
    ''' Last FileInfo built for the configured standard file. CommandAssignStandardVersionsFile
    ''' opens its file dialog in this file's folder when the file exists.
    ''' </summary>
    Private _FileInfoStandardVersionsFile As FileInfo
    Property FileInfoStandardVersionsFile As FileInfo
        Get
            Return _FileInfoStandardVersionsFile
        End Get
        Set(value As FileInfo)
            _FileInfoStandardVersionsFile = value
        End Set
    End Property

    ''' <summary>
    ''' The model list. Replacing it raises a notification, but the wrappers are rebuilt from it
    ''' only by the constructor and VersionenAnzeigen. In the other direction,
    ''' CommandSetupVersionsOk rebuilds this list from the wrappers.
    ''' </summary>
    Private _PCDVersions As PCDVersions
    Property PCDVersions As PCDVersions
        Get
            Return _PCDVersions
        End Get
        Set(value As PCDVersions)
            _PCDVersions = value
            OnPropertyChanged("PCDVersions")
        End Set
    End Property

    Private _SelectedPCDVersion As PCDVersion
    Property SelectedPCDVersion As PCDVersion
        Get
            Return _SelectedPCDVersion
        End Get
        Set(value As PCDVersion)
            _SelectedPCDVersion = value
            ' Stores the model's position in PCDVersions. When the SelectedPCDVersionView setter
            ' calls this, it overwrites the value right afterwards with the wrapper's position in
            ' PCDVersionViewList, and that second value is the one that stays.
            Settings.IndexLastUsedRadiobutton = PCDVersions.IndexOf(value)
            OnPropertyChanged("SelectedPCDVersion")
        End Set
    End Property

    Private _SelectedPCDVersionView As PCDVersionView
    Property SelectedPCDVersionView As PCDVersionView
        Get
            Return _SelectedPCDVersionView
        End Get
        Set(value As PCDVersionView)
            ' Moving the ErrorsChanged handler from the old wrapper to the new one means only the
            ' selected entry's validation changes reach RaiseCanExecuteChanged. Without
            ' RemoveHandler, earlier selections would keep calling it and stay referenced by this
            ' view model.
            If Not _SelectedPCDVersionView Is Nothing Then
                RemoveHandler _SelectedPCDVersionView.ErrorsChanged, AddressOf RaiseCanExecuteChanged
            End If

            _SelectedPCDVersionView = value
            ' Assigning Nothing clears only the wrapper selection. SelectedPCDVersion and
            ' Settings.IndexLastUsedRadiobutton keep their last values.
            If Not value Is Nothing Then
                SelectedPCDVersion = value.PCDVersion
                ' Example: selecting the third wrapper in the list stores 2.
                Settings.IndexLastUsedRadiobutton = PCDVersionViewList.IndexOf(value)
                AddHandler value.ErrorsChanged, AddressOf RaiseCanExecuteChanged
            End If
            OnPropertyChanged("SelectedPCDVersionView")
        End Set
    End Property

    ''' <summary>
    ''' Cached validity of the entry being edited, returned by CanExecute of CommandSetupVersionsOk
    ''' and recomputed when that check receives a PCDVersionView. It starts True, becomes False
    ''' after a new entry is added and True after a removal.
    ''' </summary>
    Private _IsValidPCDVersionView As Boolean = True
    Property IsValidPCDVersionView As Boolean
        Get
            Return _IsValidPCDVersionView
        End Get
        Set(value As Boolean)
            _IsValidPCDVersionView = value
            OnPropertyChanged("IsValidPCDVersionView")
        End Set
    End Property

    ''' <summary>
    ''' Set to True by CommandVersionKopieren; no code in this class sets it back to False.
    ''' </summary>
    Private _IsPastePCDVersionViewAvailable As Boolean = False

    Property IsPastePCDVersionViewAvailable As Boolean
        Get
            Return _IsPastePCDVersionViewAvailable
        End Get
        Set(value As Boolean)
            _IsPastePCDVersionViewAvailable = value
            OnPropertyChanged("IsPastePCDVersionViewAvailable")
        End Set
    End Property

    Private _MenuItemSelectColorIconImage As ImageSource
    Public Property MenuItemSelectColorIconImage As ImageSource
        Get
            Return _MenuItemSelectColorIconImage
        End Get
        Set(value As ImageSource)
            _MenuItemSelectColorIconImage = value
            OnPropertyChanged("MenuItemSelectColorIconImage")
        End Set
    End Property


    ''' <summary>
    ''' This default matches _SelectedColorName and _BackgroundBrush, so color, name and background
    ''' agree before any setting is loaded.
    ''' </summary>
    Private _SelectedColor As Color = System.Windows.Media.Colors.LightGoldenrodYellow
    Public Property SelectedColor As Color
        Get
            Return _SelectedColor
        End Get
        Set(value As Color)
            _SelectedColor = value
            ' The name is derived after the notification. The name setter parses that name back
            ' into the same color, so no second SelectedColor notification follows, and then
            ' rebuilds BackgroundBrush. If the derived name equals the current one, the name
            ' setter exits early and the brush is left as it was.
            OnPropertyChanged("SelectedColor")
            ' Namen aktualisieren
            SelectedColorName = GetColorNameOrHex(value)
        End Set
    End Property

    Private _SelectedColorName As String = "LightGoldenrodYellow"
    Public Property SelectedColorName As String
        Get
            Return _SelectedColorName
        End Get
        Set(value As String)
            ' An equal name returns before any notification or brush rebuild. This is the case the
            ' constructor and Command_SelectColor cover by setting BackgroundBrush themselves.
            If String.Equals(_SelectedColorName, value) Then Exit Property

            _SelectedColorName = value
            OnPropertyChanged("SelectedColorName")

            ' Versuche, die Color aus der Bezeichnung zu parsen
            Dim parsedColor As Color
            ' Writes the field, not the SelectedColor property, so the name is not derived again
            ' from the color. Example: a list bound to StandardColorNames sets "Red", which parses
            ' to opaque red; SelectedColor is notified and the brush is rebuilt. A name that does
            ' not parse is still stored and notified, and the brush is rebuilt from the unchanged
            ' color.
            If TryParseColor(value, parsedColor) Then
                If Not _SelectedColor.Equals(parsedColor) Then
                    _SelectedColor = parsedColor
                    OnPropertyChanged("SelectedColor")
                End If
            End If

            ' BackgroundBrush aus Color ableiten
            BackgroundBrush = New SolidColorBrush(SelectedColor)
        End Set
    End Property

    Private _BackgroundBrush As Brush = System.Windows.Media.Brushes.LightGoldenrodYellow
    Public Property BackgroundBrush As Brush
        Get
            Return _BackgroundBrush
        End Get
        Set(value As Brush)
            _BackgroundBrush = value
            OnPropertyChanged("BackgroundBrush")
            ' Each background assignment recomputes the text brush. A brush that is not a
            ' SolidColorBrush gets black text.
            ForegroundBrush = GetIdealForegroundBrushFromBackground(value)
        End Set
    End Property

    Private _ForegroundBrush As Brush = System.Windows.Media.Brushes.LightGoldenrodYellow
    Public Property ForegroundBrush As Brush
        Get
            Return _ForegroundBrush
        End Get
        Set(value As Brush)
            _ForegroundBrush = value
            OnPropertyChanged("ForegroundBrush")
        End Set
    End Property

    ''' <summary>
    ''' Mirrors MainWindow.Top after Command_WindowSizeChanged moves the window, and notifies so
    ''' that bindings on Top follow.
    ''' </summary>
    Private _Top As Double = 10000
    Property Top As Double
        Get
            Return _Top
        End Get
        Set(value As Double)
            _Top = value
            OnPropertyChanged("Top")
        End Set
    End Property

    Private _StandardColorNames As List(Of String)

    ' in der ViewModel oder direkt irgendwo zugänglich
    Public ReadOnly Property StandardColorNames As List(Of String)
        Get
            ' Built on first read and then cached: the names of all public static Color properties
            ' of Colors, sorted alphabetically, starting AliceBlue, AntiqueWhite, Aqua. Names that
            ' share one value, such as Aqua and Cyan, both appear.
            If _StandardColorNames Is Nothing Then
                _StandardColorNames =
                    GetType(System.Windows.Media.Colors).
                       GetProperties(BindingFlags.Public Or BindingFlags.Static).
                       Where(Function(p) p.PropertyType Is GetType(Color)).
                       Select(Function(p) p.Name).
                       OrderBy(Function(n) n).
                       ToList()
            End If
            Return _StandardColorNames
        End Get
    End Property

    ''' <summary>
    ''' Chooses white or black text by comparing contrast ratios (lighter + 0.05) / (darker + 0.05)
    ''' against white (luminance 1) and black (luminance 0). White wins when 1.05 / (L + 0.05) &gt;=
    ''' (L + 0.05) / 0.05, which holds when L is at most about 0.179. Example: a black background
    ''' scores 21 against 1, so the text is white; grey 128,128,128 has L of about 0.216, so the
    ''' text is black.
    ''' </summary>
    Private Function GetIdealForegroundBrushFromBackground(bg As Brush) As Brush
        ' Extrahiere die SolidColorBrush (wenn es eine andere Brush-Instanz ist, Fallback)
        Dim scb = TryCast(bg, SolidColorBrush)
        If scb Is Nothing Then Return System.Windows.Media.Brushes.Black

        ' 1) Relative Leuchtkraft berechnen
        Dim L1 As Double = GetRelativeLuminance(scb.Color)
        Dim LWhite As Double = 1.05 / (L1 + 0.05)
        Dim LBlack As Double = (L1 + 0.05) / 0.05

        ' 2) Weiß oder Schwarz wählen
        Dim fgColor As Color = If(LWhite >= LBlack, System.Windows.Media.Colors.White, System.Windows.Media.Colors.Black)
        Return New SolidColorBrush(fgColor)
    End Function

    ''' <summary>
    ''' Computes relative luminance from the RGB channels and ignores alpha. Each 0–255 channel is
    ''' scaled to 0–1 and linearized: divided by 12.92 up to 0.03928, otherwise ((v + 0.055) /
    ''' 1.055) raised to 2.4. The results are then weighted 0.2126, 0.7152 and 0.0722. Example: 255
    ''' linearizes to 1.0, so white yields 1.0; 128 linearizes to about 0.216.
    ''' </summary>
    Private Function GetRelativeLuminance(c As Color) As Double
        Dim rsRGB As Double = c.R / 255.0
        Dim gsRGB As Double = c.G / 255.0
        Dim bsRGB As Double = c.B / 255.0

        Dim r As Double = If(rsRGB <= 0.03928, rsRGB / 12.92, Math.Pow((rsRGB + 0.055) / 1.055, 2.4))
        Dim g As Double = If(gsRGB <= 0.03928, gsRGB / 12.92, Math.Pow((gsRGB + 0.055) / 1.055, 2.4))
        Dim b As Double = If(bsRGB <= 0.03928, bsRGB / 12.92, Math.Pow((bsRGB + 0.055) / 1.055, 2.4))

        Return 0.2126 * r + 0.7152 * g + 0.0722 * b
    End Function

    ''' <summary>
    ''' Tries two ways. First ColorConverter.ConvertFromString, which accepts color names and # hex
    ''' forms and throws on bad input. Then a case-insensitive search of the Colors property names.
    ''' Exceptions from both attempts are swallowed. Blank input, or failure of both attempts,
    ''' returns False and leaves result unchanged.
    ''' </summary>
    Private Function TryParseColor(nameOrHex As String, ByRef result As Color) As Boolean
        If String.IsNullOrWhiteSpace(nameOrHex) Then Return False
        Try
            Dim c = ColorConverter.ConvertFromString(nameOrHex)
            If c IsNot Nothing Then
                result = CType(c, Color)
                Return True
            End If
        Catch
        End Try
        Try
            Dim prop = GetType(System.Windows.Media.Colors).GetProperties() _
                 .FirstOrDefault(Function(p) String.Equals(p.Name, nameOrHex, StringComparison.OrdinalIgnoreCase))
            If prop IsNot Nothing Then
                result = CType(prop.GetValue(Nothing), Color)
                Return True
            End If
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Reverse lookup: returns the name of the first Colors property equal to c, otherwise
    ''' #AARRGGBB in upper-case hex. Example: opaque red returns "Red"; the same RGB with alpha 128
    ''' returns "#80FF0000". For colors that share a value, the name is whichever matching property
    ''' reflection returns first.
    ''' </summary>
    Private Function GetColorNameOrHex(c As Color) As String
        Dim props = GetType(System.Windows.Media.Colors).GetProperties()
        For Each p In props
            Dim sc = CType(p.GetValue(Nothing), Color)
            If sc.Equals(c) Then
                Return p.Name
            End If
        Next
        Return $"#{c.A:X2}{c.R:X2}{c.G:X2}{c.B:X2}"
    End Function
#End Region

#Region "Methods"
    ''' <summary>
    ''' Runs on each display configuration change once the constructor has attached it. It writes a
    ''' trace line and breaks into the debugger only when one is attached; window position is not
    ''' changed here.
    ''' </summary>
    Private Sub SystemEvents_DisplaySettingsChanged()
        Const ConstMethodName As String = "SystemEvents_DisplaySettingsChanged"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
        Try
            Trace.WriteLine(ConstFullMethodName)
            If Debugger.IsAttached Then Debugger.Break()
        Catch ex As Exception
            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Handles ErrorsChanged of the selected wrapper. Calling CanExecute with the wrapper
    ''' recomputes IsValidPCDVersionView from its HasErrors, and that property's notification is
    ''' what updates the bindings. The first call also creates CommandSetupVersionsOk.
    ''' </summary>
    Private Sub RaiseCanExecuteChanged(ByVal sender As Object, ByVal e As EventArgs)
        CommandSetupVersionsOk.CanExecute(sender)
    End Sub

    ''' <summary>
    ''' Closes the open log stream, then stores the two-letter language and the full culture name
    ''' and saves them before broadcasting SwitchLanguageMessage. Example: pt-BR stores Language
    ''' "pt" and CultureInfoName "pt-BR". The thread cultures are not changed in this method.
    ''' </summary>
    Private Sub SwitchLanguage(ByVal _CultureInfo As CultureInfo)
        Const ConstMethodName As String = "SwitchLanguage"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
        Try
            LogfileWriter?.CloseOpenFileStream()
            Settings.Language = _CultureInfo.TwoLetterISOLanguageName
            Settings.CultureInfoName = _CultureInfo.Name
            SettingsWriter.SaveSettings(Settings)
            Dim languageMessage As New Messages.StarterWindow.SwitchLanguageMessage(_CultureInfo)
            WeakReferenceMessenger.Default.Send(languageMessage)
            Trace.WriteLine($"{ConstFullMethodName} Thread.CurrentThread.CurrentUICulture = {Thread.CurrentThread.CurrentUICulture.Name }")
        Catch ex As Exception
            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Every call starts from the unassigned state, so a standard file deleted since the last check
    ''' falls back to the plain header and False. Example: an existing std.verxml sets the flag and
    ''' gives the header "&lt;localized text&gt; (std.verxml)". An empty path or a missing file
    ''' leaves the base header and False.
    ''' </summary>
    Private Sub ValidateStandardVersionsFile()
        Const ConstMethodName As String = "ValidateStandardVersionsFile"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
        Try
            IsValidStandarVersionsdFileAssigned = False

            LocalizedMenuItemHeaderUseStandardVersionsFile = Localize.MenuItem.UseStandardFile
            If Settings Is Nothing OrElse String.IsNullOrEmpty(Settings.StandardVersionsFile) Then Exit Sub

            FileInfoStandardVersionsFile = New FileInfo(Settings.StandardVersionsFile)
            If FileInfoStandardVersionsFile.Exists Then
                IsValidStandarVersionsdFileAssigned = True
                LocalizedMenuItemHeaderUseStandardVersionsFile = $"{LocalizedMenuItemHeaderUseStandardVersionsFile} ({FileInfoStandardVersionsFile.Name})"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Replaces PCDVersions from DataReader. The wrappers in PCDVersionViewList and the selection
    ''' are rebuilt only by the constructor and VersionenAnzeigen, not here.
    ''' </summary>
    Public Sub RefreshVersions()
        PCDVersions = DataReader.GetPcdmisVersions
    End Sub

    ''' <summary>
    ''' Puts an empty model list in place of the current one. Like RefreshVersions, it leaves the
    ''' wrapper list as it is.
    ''' </summary>
    Public Sub ClearVersions()
        PCDVersions = New PCDVersions(New List(Of PCDVersion))
    End Sub

    Public ReadOnly Property DataReaderType As String
        Get
            Return DataReader.GetType.ToString()
        End Get
    End Property

    ''' <summary>
    ''' Executes Command_HideDialog directly, creating it on first use; that command sends
    ''' HideDialogMessage.
    ''' </summary>
    Public Sub Hide()
        Command_HideDialog.Execute(Nothing)
    End Sub

    ''' <summary>
    ''' Sends SwitchCursorMessage with the wait cursor. Nothing in this method switches the cursor
    ''' back.
    ''' </summary>
    Public Sub WaitCursor()
        Dim message As New Messages.StarterWindow.SwitchCursorMessage(Cursors.Wait)
        WeakReferenceMessenger.Default.Send(message)
    End Sub

    ''' <summary>
    ''' The two CloseDialogMessage types live in different namespaces, so they are different types.
    ''' The messenger delivers each one only to recipients registered for that type, and each window
    ''' receives only its own request.
    ''' </summary>
    Public Sub CloseDialog()
        Dim msgCloseSetupStarter As New Messages.SetupStarterWindow.CloseDialogMessage("")
        WeakReferenceMessenger.Default.Send(msgCloseSetupStarter)

        Dim msgCloseStarterWindow As New Messages.StarterWindow.CloseDialogMessage("")
        WeakReferenceMessenger.Default.Send(msgCloseStarterWindow)
    End Sub

    ''' <summary>
    ''' Loads a version file and swaps its entries into the existing lists while the wait cursor is
    ''' shown. The selection is cleared first, which detaches the old wrapper's ErrorsChanged
    ''' handler. The wrapper list is then refilled in place, and the first new entry becomes the
    ''' selection, or Nothing for an empty file.
    ''' </summary>
    Public Sub VersionenAnzeigen(ByVal dateiname As String)
        Const ConstMethodName As String = "VersionenAnzeigen"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
        ' Both cursor messages exist before the Try, so the catch and finally blocks can reuse
        ' setCursorDefault. The arrow cursor is sent on success and on failure.
        Dim setCursorBusy = New ChangeCursorMessage(Cursors.Wait)
        Dim setCursorDefault = New ChangeCursorMessage(Cursors.Arrow)
        Try
            WeakReferenceMessenger.Default.Send(setCursorBusy)
            PCDVersions.Clear()
            PCDVersions = PCDVersions.XmlDeserialize(dateiname)
            SelectedPCDVersionView = Nothing

            Dim newList As MTObservableCollection(Of PCDVersionView)
            newList = GetPCDVersionViewList()

            ' Clearing and re-adding keeps the same collection instance, so bindings and
            ' PCDVersionListCollectionView stay attached to it. Each Add raises its own
            ' collection-changed notification.
            PCDVersionViewList.Clear()

            ' One by one add the ViewModel objects to the observable collection:
            For Each versionView As PCDVersionView In newList
                PCDVersionViewList.Add(versionView)
            Next
            ' Selected once listed, so the stored index is its place in the list.
            SelectedPCDVersionView = newList.FirstOrDefault
            PCDVersionListCollectionView.Refresh()
            WeakReferenceMessenger.Default.Send(setCursorDefault)
        Catch ex As Exception
            WeakReferenceMessenger.Default.Send(setCursorDefault)
            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        Finally
            WeakReferenceMessenger.Default.Send(setCursorDefault)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the same two close messages as CloseDialog, then ends the WPF application through
    ''' Application.Current.Shutdown.
    ''' </summary>
    Public Sub CloseApplication()
        Dim msgCloseSetupStarter As New Messages.SetupStarterWindow.CloseDialogMessage("")
        WeakReferenceMessenger.Default.Send(msgCloseSetupStarter)

        Dim msgCloseStarterWindow As New Messages.StarterWindow.CloseDialogMessage("")
        WeakReferenceMessenger.Default.Send(msgCloseStarterWindow)

        Application.Current.Shutdown()
    End Sub

    ''' <summary>
    ''' Wraps each entry of PCDVersions, in order, in a PCDVersionView that also receives Me. The
    ''' constructor relies on this order when it turns a model index into a wrapper index. If the
    ''' iteration throws, the error is shown and the wrappers built so far are returned.
    ''' </summary>
    Function GetPCDVersionViewList() As MTObservableCollection(Of PCDVersionView)
        Dim PCDVersionViewList As New MTObservableCollection(Of PCDVersionView)

        Const ConstMethodName As String = "GetPCDVersionViewList"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)

        Try
            For Each pcdVersionItem In PCDVersions
                Dim versionView As New PCDVersionView(pcdVersionItem, Me)
                PCDVersionViewList.Add(versionView)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
        Return PCDVersionViewList
    End Function

#End Region

#Region "Commands"
    ''' <summary>
    ''' Each language command passes a fixed culture to SwitchLanguage and ignores its parameter.
    ''' The six cultures are de-DE, en-US, it-IT, es-ES, pt-BR and cs-CZ.
    ''' </summary>
    Public ReadOnly Property SelectGermanLanguageCommand As RelayCommand =
       New RelayCommand(Sub(ByVal param As Object)
                            SwitchLanguage(New CultureInfo("de-DE"))
                        End Sub)

    Public ReadOnly Property SelectEnglishLanguageCommand As RelayCommand =
       New RelayCommand(Sub(ByVal param As Object)
                            SwitchLanguage(New CultureInfo("en-US"))
                        End Sub)

    Public ReadOnly Property SelectItalianLanguageCommand As RelayCommand =
       New RelayCommand(Sub(ByVal param As Object)
                            SwitchLanguage(New CultureInfo("it-IT"))
                        End Sub)

    Public ReadOnly Property SelectSpanishLanguageCommand As RelayCommand =
       New RelayCommand(Sub(ByVal param As Object)
                            SwitchLanguage(New CultureInfo("es-ES"))
                        End Sub)

    Public ReadOnly Property SelectPortugueseLanguageCommand As RelayCommand =
       New RelayCommand(Sub(ByVal param As Object)
                            SwitchLanguage(New CultureInfo("pt-BR"))
                        End Sub)

    Public ReadOnly Property SelectCzechLanguageCommand As RelayCommand =
       New RelayCommand(Sub(ByVal param As Object)
                            SwitchLanguage(New CultureInfo("cs-CZ"))
                        End Sub)

    Protected _CommandLaunchPCDVersion As RelayCommand

    Public ReadOnly Property CommandLaunchPCDVersion As RelayCommand
        Get
            ' Created on first read and cached, so every binding gets the same instance; its
            ' CanExecute always returns True.
            If _CommandLaunchPCDVersion Is Nothing Then
                _CommandLaunchPCDVersion = New RelayCommand(Sub(obj)
                                                                Const ConstMethodName As String = "CommandLaunchPCDVersion"
                                                                Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                                                                Try
                                                                    Trace.WriteLine(ConstFullMethodName)

                                                                    ' Settings are saved before anything else, so the
                                                                    ' selection stored as IndexLastUsedRadiobutton is
                                                                    ' written before the launch begins.
                                                                    SettingsWriter.SaveSettings(Settings)
                                                                    ' Both wait windows are requested, each with Me,
                                                                    ' before LaunchPCD starts. LaunchPCD receives Me and
                                                                    ' an empty list of strings.
                                                                    Dim msgWaitForLaunch = New Messages.WaitForLaunchWindow.CreateWindowInstance(Me)
                                                                    WeakReferenceMessenger.Default.Send(msgWaitForLaunch)
                                                                    Dim msgWartenAufPCD = New Messages.WartenAufPCDFenster.CreateWindowInstance(Me)
                                                                    WeakReferenceMessenger.Default.Send(msgWartenAufPCD)
                                                                    Dim l As New LaunchPCD(Me)
                                                                    Dim liste As New List(Of String)
                                                                    l.LaunchPCDMIS_FromBackGroundWorker(liste)
                                                                Catch ex As Exception
                                                                    MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                                End Try
                                                            End Sub, Function() True)
            End If
            Return _CommandLaunchPCDVersion
        End Get
    End Property
    Protected _Command_HideDialog As RelayCommand
    Public ReadOnly Property Command_HideDialog As RelayCommand
        Get
            If _Command_HideDialog Is Nothing Then
                _Command_HideDialog = New RelayCommand(Sub(obj)
                                                           Const ConstMethodName As String = "Command_HideDialog"
                                                           Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                                                           Try
                                                               ' Hiding is requested only through
                                                               ' HideDialogMessage. The public Hide method reaches
                                                               ' this same code by executing the command.
                                                               Dim msg As New HideDialogMessage("HideDialog")
                                                               WeakReferenceMessenger.Default.Send(msg)
                                                               Trace.WriteLine(ConstFullMethodName)
                                                           Catch ex As Exception
                                                               MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                           End Try
                                                       End Sub, Function() True)
            End If
            Return _Command_HideDialog
        End Get
    End Property

    Protected _Command_OkInSelectColorWindow As RelayCommand
    Public ReadOnly Property Command_OkInSelectColorWindow As RelayCommand
        Get
            If _Command_OkInSelectColorWindow Is Nothing Then
                _Command_OkInSelectColorWindow = New RelayCommand(
                    Sub(obj)
                        Const ConstMethodName As String = "Command_OkInSelectColorWindow"
                        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                        Try
                            ' für das MessageReceived-Event des Views
                            Dim msg As New OkInSelectColorWindowMessage()
                            ' WeakReferenceMessenger.Send calls its recipients synchronously, so
                            ' the view can fill msg.DialogResult before the next line reads it.
                            ' When the result is True, the color is stored as #AARRGGBB (opaque
                            ' red gives "#FFFF0000"), saved, and BackgroundBrush is rebuilt. False
                            ' or Nothing stores nothing.
                            WeakReferenceMessenger.Default.Send(msg)
                            DialogResultSelectColorWindow = msg.DialogResult

                            If DialogResultSelectColorWindow Then
                                ' nach dem Schließen der SelectColorWindow das ViewModel updaten
                                Dim selectedColorHexstring As String = $"#{SelectedColor.A:X2}{SelectedColor.R:X2}{SelectedColor.G:X2}{SelectedColor.B:X2}"
                                Settings.SelectedColorHex = selectedColorHexstring
                                SettingsWriter.SaveSettings(Settings)
                                BackgroundBrush = New SolidColorBrush(SelectedColor)
                            End If
                            Trace.WriteLine(ConstFullMethodName)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                        End Try
                    End Sub,
                    Function() True
                )
            End If
            Return _Command_OkInSelectColorWindow
        End Get
    End Property

    Protected _Command_CancelInSelectColorWindow As RelayCommand
    Public ReadOnly Property Command_CancelInSelectColorWindow As RelayCommand
        Get
            If _Command_CancelInSelectColorWindow Is Nothing Then
                _Command_CancelInSelectColorWindow = New RelayCommand(
                    Sub(obj)
                        Const ConstMethodName As String = "Command_CancelInSelectColorWindow"
                        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                        Try
                            ' für das MessageReceived-Event des Views
                            Dim msg As New CancelInSelectColorWindowMessage()
                            ' Stores whatever DialogResult the view put into the cancel message.
                            ' Command_SelectColor restores the earlier color unless this value is
                            ' True.
                            WeakReferenceMessenger.Default.Send(msg)
                            DialogResultSelectColorWindow = msg.DialogResult
                            Trace.WriteLine(ConstFullMethodName)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                        End Try
                    End Sub,
                    Function() True
                )
            End If
            Return _Command_CancelInSelectColorWindow
        End Get
    End Property

    Protected _Command_SelectColor As RelayCommand
    Public ReadOnly Property Command_SelectColor As RelayCommand
        Get
            If _Command_SelectColor Is Nothing Then
                _Command_SelectColor = New RelayCommand(
                    Sub(obj)
                        Const ConstMethodName As String = "Command_SelectColor"
                        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                        Try
                            Trace.WriteLine(ConstFullMethodName)
                            ' The color is captured before SelectColorMessage is sent with Me.
                            ' Right after Send returns, a DialogResultSelectColorWindow other than
                            ' True restores originalColor. BackgroundBrush is set explicitly
                            ' because the SelectedColor setter skips the brush when the derived
                            ' name is unchanged.
                            Dim originalColor As Color = SelectedColor
                            Dim msgSelectColorWindow As New SelectColorMessage(Me, DialogResultSelectColorWindow)
                            WeakReferenceMessenger.Default.Send(msgSelectColorWindow) ' --> Öffnet AuswahlfarbeFenster
                            ' Wenn Abbruch oder Fenster geschlossen → Daß Original wiederherstellen
                            If Not DialogResultSelectColorWindow.GetValueOrDefault() Then
                                SelectedColor = originalColor
                                BackgroundBrush = New SolidColorBrush(SelectedColor)
                            End If
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                        End Try
                    End Sub,
                    Function() True
                )
            End If
            Return _Command_SelectColor
        End Get
    End Property

    Private _Command_WindowLoaded As RelayCommand(Of RoutedEventArgs)
    Public ReadOnly Property Command_WindowLoaded As RelayCommand(Of RoutedEventArgs)
        Get
            ' A new command object is built on every read of this property. On window load it
            ' sends SizeToContentMessage with SizeToContent.WidthAndHeight and Me.
            _Command_WindowLoaded = New RelayCommand(Of RoutedEventArgs)(
              Sub(param As RoutedEventArgs)
                  Const ConstMethodName As String = "Command_WindowLoaded"
                  Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                  Try
                      Trace.WriteLine(ConstFullMethodName)
                      Trace.WriteLine($"{ConstFullMethodName}  SizeToContent.WidthAndHeight :{SizeToContent.WidthAndHeight}")
                      Dim message As New SizeToContentMessage(SizeToContent.WidthAndHeight, Me)
                      Trace.WriteLine($"{ConstFullMethodName}  SizeToContentMessage :{message}")
                      WeakReferenceMessenger.Default.Send(message)
                      WeakReferenceMessenger.Default.Send(message)
                  Catch ex As Exception
                      MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                  End Try
              End Sub,
              Function(param As RoutedEventArgs)
                  Return True
              End Function
                                                                                                      )
            Return _Command_WindowLoaded
        End Get
    End Property

    Private _Command_WindowSizeChanged As RelayCommand(Of SizeChangedEventArgs)
    Public ReadOnly Property Command_WindowSizeChanged As RelayCommand(Of SizeChangedEventArgs)
        Get
            ' Keeps the main window on the left edge of the work area, with its bottom on the work
            ' area's height line. Example: a 1920 by 1040 work area at 0,0 and a new height of 300
            ' give Left 0 and Top 740. This view model's Top is updated to match.
            _Command_WindowSizeChanged = New RelayCommand(Of SizeChangedEventArgs)(
              Sub(param As SizeChangedEventArgs)
                  Const ConstMethodName As String = "Command_WindowSizeChanged"
                  Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                  Try
                      Trace.WriteLine(ConstFullMethodName)
                      Trace.WriteLine($"{ConstFullMethodName} {NameOf(SizeChangedEventArgs)}: e.NewSize.Width={param.NewSize.Width}, e.NewSize.Height={param.NewSize.Height}")
                      Dim ArbeitsBereich As Rect = SystemParameters.WorkArea
                      Dim MainWindow As Window = Application.Current.MainWindow
                      If MainWindow IsNot Nothing Then
                          MainWindow.Left = ArbeitsBereich.Left
                          MainWindow.Top = ArbeitsBereich.Height - param.NewSize.Height
                          Me.Top = MainWindow.Top
                          Trace.WriteLine($"{ConstFullMethodName} MainWindow.Top= ArbeitsBereich.Height({ArbeitsBereich.Height}) - e.NewSize.Height({param.NewSize.Height})")

                          ' A maximized window is instead placed over the whole work area and set
                          ' back to Normal, so it does not stay maximized once this handler runs.
                          If MainWindow.WindowState = WindowState.Maximized Then
                              MainWindow.Left = ArbeitsBereich.Left
                              MainWindow.Top = ArbeitsBereich.Top
                              MainWindow.Width = ArbeitsBereich.Width
                              MainWindow.Height = ArbeitsBereich.Height
                              MainWindow.WindowState = WindowState.Normal
                          End If
                      End If
                      ' The primary-screen working area from Windows Forms is used only in the
                      ' trace lines, next to the WPF work area.
                      Dim PrimaryScreen As System.Drawing.Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
                      Trace.WriteLine($"{ConstFullMethodName} {NameOf(ArbeitsBereich)}: Left={ArbeitsBereich.Left}, Top={ArbeitsBereich.Top}, Width={ArbeitsBereich.Width}, Height={ArbeitsBereich.Height}")
                      Trace.WriteLine($"{ConstFullMethodName} {NameOf(PrimaryScreen)}: Left={PrimaryScreen.Left}, Top={PrimaryScreen.Top}, Width={PrimaryScreen.Width}, Height={PrimaryScreen.Height}")
                      Trace.WriteLine($"{ConstFullMethodName} {NameOf(MainWindow)}: Left={MainWindow.Left}, Top={MainWindow.Top}, Width={MainWindow.Width}, Height={MainWindow.Height}")
                      Trace.WriteLine($"{ConstFullMethodName} StarterPresenter.Top:{Top}")

                  Catch ex As Exception
                      MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                  End Try
              End Sub,
              Function(param As SizeChangedEventArgs)
                  Return True
              End Function
                                                                                                      )
            Return _Command_WindowSizeChanged
        End Get
    End Property

    ''' <summary>
    ''' Created by the field initializer, so it exists before any binding reads it. Its handler only
    ''' writes a trace line.
    ''' </summary>
    Private _CommandWindowLoaded As RelayCommand(Of RoutedEventArgs) = New RelayCommand(Of RoutedEventArgs)(AddressOf OnCommandWindowLoaded)
    Public ReadOnly Property CommandWindowLoaded As RelayCommand(Of RoutedEventArgs)
        Get
            Return _CommandWindowLoaded
        End Get
    End Property

    Private Sub OnCommandWindowLoaded(ByVal e As RoutedEventArgs)
        Const ConstMethodName As String = "OnCommandWindowLoaded"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
        Try
            Trace.WriteLine(ConstFullMethodName)
        Catch ex As Exception

            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    Private _CommandWindowClosing As RelayCommand(Of CancelEventArgs) = New RelayCommand(Of CancelEventArgs)(AddressOf OnCommandWindowClosing)
    Public ReadOnly Property CommandWindowClosing As RelayCommand(Of CancelEventArgs)
        Get
            Return _CommandWindowClosing
        End Get
    End Property

    ''' <summary>
    ''' This is the command associated to the Window's Closing event
    ''' </summary>
    ''' <param name="e">Contains information about the Window's Closing event</param>
    Private Sub OnCommandWindowClosing(ByVal e As CancelEventArgs)
        Const ConstMethodName As String = "OnCommandWindowClosing"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
        Try
            Trace.WriteLine(ConstFullMethodName)
            ' Leaving Cancel False lets the window close.
            e.Cancel = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    Private ReadOnly _CommandWindowContentRendered As RelayCommand(Of EventArgs) = New RelayCommand(Of EventArgs)(AddressOf OnCommandWindowContentRendered)
    Public ReadOnly Property CommandWindowContentRendered As RelayCommand(Of EventArgs)
        Get
            Return _CommandWindowContentRendered
        End Get
    End Property

    ''' <summary>
    ''' This is the command associated to the Window's ContentRendered event
    ''' </summary>
    ''' <param name="e">Contains information about the Window's ContentRendered event</param>
    Private Sub OnCommandWindowContentRendered(ByVal e As EventArgs)
        Const ConstMethodName As String = "OnCommandWindowContentRendered"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
        Try
            Trace.WriteLine(ConstFullMethodName)
            Dim objResource As Object = Nothing
            e.ToString()
            ' TryFindResource returns Nothing instead of throwing when the key is missing.
            If Not Application.Current Is Nothing Then
                objResource = Application.Current.TryFindResource("LocalizeResource")
                If Not objResource Is Nothing Then
                Else
                    ' handle object not found case
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    Protected _CommandCloseDialog As RelayCommand

    Public ReadOnly Property CommandCloseDialog As RelayCommand
        Get
            If _CommandCloseDialog Is Nothing Then
                _CommandCloseDialog = New RelayCommand(Sub(obj)
                                                           Const ConstMethodName As String = "CommandCloseDialog"
                                                           Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                                                           Try
                                                               ' Settings are saved before the close messages for
                                                               ' the setup window and the starter window are sent.
                                                               SettingsWriter.SaveSettings(Settings)
                                                               CloseDialog()
                                                               Trace.WriteLine(ConstFullMethodName)
                                                           Catch ex As Exception
                                                               MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                           End Try
                                                       End Sub, Function() True)
            End If
            Return _CommandCloseDialog
        End Get
    End Property

    Protected _Command_OpenLogfile As RelayCommand

    Public ReadOnly Property Command_OpenLogfile As RelayCommand
        Get
            If _Command_OpenLogfile Is Nothing Then
                _Command_OpenLogfile = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "Command_OpenLogfile"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        Trace.WriteLine($"{ConstFullMethodName}")
                        LogfileWriter.OpenLogfile()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _Command_OpenLogfile
        End Get
    End Property

    Protected _CommandSetupVersions As RelayCommand

    Public ReadOnly Property CommandSetupVersions As RelayCommand
        Get
            If _CommandSetupVersions Is Nothing Then
                _CommandSetupVersions = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "CommandSetupVersions"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        ' Saves the current selection before the setup window opens, so
                        ' CommandSetupVersionsOk can restore it even if other entries were
                        ' selected while editing.
                        SeletectedPCDVersionStorage = SelectedPCDVersionView
                        Dim msg = New Messages.StarterWindow.ShowInstanceOfSetupVersionsWindow(Me)
                        WeakReferenceMessenger.Default.Send(msg)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _CommandSetupVersions
        End Get
    End Property

    Protected _CommandSetupVersionsOk As RelayCommand

    Public ReadOnly Property CommandSetupVersionsOk As RelayCommand
        Get
            If _CommandSetupVersionsOk Is Nothing Then
                _CommandSetupVersionsOk = New RelayCommand(
                    Sub(obj)
                        Const ConstMethodName As String = "CommandSetupVersionsOk"
                        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                        Try
                            ' Rebuilds the model list from the wrappers in their current order, so
                            ' moves, inserts, removals and pastes become the saved order.
                            ' XMLVersionWriter then writes that list.
                            PCDVersions = New PCDVersions(PCDVersionViewList.Select(Function(x) x.PCDVersion).ToList)
                            Dim xmlVersionWriter As XMLFile.XMLVersionWriter = New XMLFile.XMLVersionWriter
                            xmlVersionWriter.SerializePcdmisVersionsToXMLFile(PCDVersions)
                            ' Restoring the stored wrapper also rewrites
                            ' Settings.IndexLastUsedRadiobutton with its current position in the
                            ' wrapper list.
                            If Not SeletectedPCDVersionStorage Is Nothing Then
                                SelectedPCDVersionView = SeletectedPCDVersionStorage
                            End If
                            ' Closes the setup window first, then asks the starter window to show
                            ' again.
                            Dim msgCloseSettings = New Messages.SetupStarterWindow.CloseDialogMessage("Close")
                            WeakReferenceMessenger.Default.Send(msgCloseSettings)
                            Dim msg = New Messages.StarterWindow.ShowDialogMessage("")
                            WeakReferenceMessenger.Default.Send(msg)
                        Catch ex As Exception
                            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                        End Try
                    End Sub,
                    Function(obj)
                        ' When called with a PCDVersionView, as RaiseCanExecuteChanged does, the
                        ' check recomputes IsValidPCDVersionView from HasErrors and returns it.
                        ' Called with anything else, including Nothing, it returns the cached
                        ' value unchanged.
                        Dim x As PCDVersionView = TryCast(obj, PCDVersionView)
                        If x Is Nothing Then
                            Return IsValidPCDVersionView
                        Else
                            If Not x Is Nothing Then
                                If x.HasErrors Then
                                    IsValidPCDVersionView = False
                                Else
                                    IsValidPCDVersionView = True
                                End If
                            End If
                            Return IsValidPCDVersionView
                        End If
                    End Function
                )
            End If
            Return _CommandSetupVersionsOk
        End Get
    End Property

    Protected _CommandVersionenSpeichern As RelayCommand

    Public ReadOnly Property CommandVersionenSpeichern As RelayCommand
        Get
            If _CommandVersionenSpeichern Is Nothing Then
                _CommandVersionenSpeichern = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "CommandVersionenSpeichern"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        Dim allFiles As String = Localize.FileDialog.AllFiles
                        Dim filter As String = Localize.FileDialog.Filter
                        Dim msg As New SaveFileDialog
                        With msg
                            .RestoreDirectory = True
                            .CheckPathExists = True
                            .DefaultExt = "*.verxml"
                            ' The filter has two entries, .verxml files and all files, with
                            ' localized labels. For example, the labels "Versions" and "All" give
                            ' "Versions (*.verxml)|*.verxml|All (*.*)|*.*".
                            .Filter = filter & " (*.verxml)|*.verxml|" & allFiles & " (*.*)|*.*"
                        End With
                        If Not msg.ShowDialog = True Then Exit Sub
                        ' Writes PCDVersions, not the wrappers. Reordering done in the setup
                        ' window is included only after CommandSetupVersionsOk has rebuilt
                        ' PCDVersions.
                        PCDVersions.XMLSerialize(msg.FileName)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _CommandVersionenSpeichern
        End Get
    End Property

    Protected _CommandVersionenLaden As RelayCommand
    Public ReadOnly Property CommandVersionenLaden As RelayCommand
        Get
            If _CommandVersionenLaden Is Nothing Then
                _CommandVersionenLaden = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "CommandVersionenLaden"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        Dim allFiles As String = Localize.FileDialog.AllFiles
                        Dim filter = Localize.FileDialog.Filter
                        Dim fileDialog As New OpenFileDialog()
                        With fileDialog
                            .RestoreDirectory = True
                            .CheckFileExists = True
                            .CheckPathExists = True
                            .DefaultExt = "*.verxml"
                            .Filter = $"{filter} (*.verxml)|*.verxml|{allFiles} (*.*)|*.*"
                        End With
                        ' Only a confirmed dialog loads the file; VersionenAnzeigen then replaces
                        ' both lists and selects the first entry.
                        If Not fileDialog.ShowDialog = True Then Exit Sub
                        VersionenAnzeigen(fileDialog.FileName)
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _CommandVersionenLaden
        End Get
    End Property

    Protected _CommandNachLinks As RelayCommand
    Public ReadOnly Property CommandNachLinks As RelayCommand
        Get
            If _CommandNachLinks Is Nothing Then
                _CommandNachLinks = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "CommandNachLinks"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        ' Moves the selected wrapper one place left. The first entry (index 0) and
                        ' no selection (index -1) stay where they are. Example: a selection at
                        ' index 3 moves to 2 and stays selected, because Move keeps the same
                        ' object.
                        Dim index As Integer = PCDVersionViewList.IndexOf(SelectedPCDVersionView)
                        If index > 0 Then
                            PCDVersionViewList.Move(index, index - 1)
                            PCDVersionListCollectionView.Refresh()
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _CommandNachLinks
        End Get
    End Property

    Protected _CommandNachRechts As RelayCommand
    Public ReadOnly Property CommandNachRechts As RelayCommand
        Get
            If _CommandNachRechts Is Nothing Then
                _CommandNachRechts = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "CommandNachRechts"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        ' Moves the selection one place right unless it is already last. Example:
                        ' in a list of four, index 3 stays put and index 1 moves to 2.
                        Dim index As Integer = PCDVersionViewList.IndexOf(SelectedPCDVersionView)
                        If index < PCDVersionViewList.Count - 1 Then
                            PCDVersionViewList.Move(index, index + 1)
                            PCDVersionListCollectionView.Refresh()
                        End If
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _CommandNachRechts
        End Get
    End Property

    Protected _CommandNeueVersionHinzufügen As RelayCommand
    Public ReadOnly Property CommandNeueVersionHinzufügen As RelayCommand
        Get
            If _CommandNeueVersionHinzufügen Is Nothing Then
                _CommandNeueVersionHinzufügen = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "CommandNeueVersionHinzufügen"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        ' A new entry labelled "*New" is created, selected and inserted right
                        ' after the previous selection; with no selection the index is -1 and it
                        ' goes to the front. IsValidPCDVersionView is then set False, so the OK
                        ' command stays unavailable until the new entry's ErrorsChanged runs
                        ' CanExecute again.
                        Dim newVersion As PCDVersion = New PCDVersion("*New", "", " ", "", "", "", "", "")
                        Dim index As Integer = PCDVersionViewList.IndexOf(SelectedPCDVersionView)
                        SelectedPCDVersionView = New PCDVersionView(newVersion, Me)
                        PCDVersionViewList.Insert(index + 1, SelectedPCDVersionView)
                        PCDVersionListCollectionView.Refresh()
                        IsValidPCDVersionView = False
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _CommandNeueVersionHinzufügen
        End Get
    End Property

    Protected _CommandVersionEntfernen As RelayCommand
    Public ReadOnly Property CommandVersionEntfernen As RelayCommand
        Get
            If _CommandVersionEntfernen Is Nothing Then
                _CommandVersionEntfernen = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "CommandVersionEntfernen"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        ' The index is taken before removal so the neighbour can be picked
                        ' afterwards. With no selection the index is -1, nothing is removed and
                        ' the selection stays Nothing.
                        Dim index As Integer = PCDVersionViewList.IndexOf(SelectedPCDVersionView)
                        PCDVersionViewList.Remove(SelectedPCDVersionView)
                        ' The entry before the removed one becomes selected, or the new first
                        ' entry (Nothing in an empty list) when the first was removed.
                        If index > 0 Then
                            SelectedPCDVersionView = PCDVersionViewList(index - 1)
                        ElseIf index = 0 Then
                            SelectedPCDVersionView = PCDVersionViewList.FirstOrDefault
                        End If
                        PCDVersionListCollectionView.Refresh()
                        IsValidPCDVersionView = True
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _CommandVersionEntfernen
        End Get
    End Property

    Protected _CommandVersionKopieren As RelayCommand
    Public ReadOnly Property CommandVersionKopieren As RelayCommand
        Get
            If _CommandVersionKopieren Is Nothing Then
                _CommandVersionKopieren = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "CommandVersionKopieren"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        CutOrCopiedPCDVersionStorage = SelectedPCDVersionView
                        IsPastePCDVersionViewAvailable = True
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _CommandVersionKopieren
        End Get
    End Property

    Protected _CommandVersionEinfügen As RelayCommand
    Public ReadOnly Property CommandVersionEinfügen As RelayCommand
        Get
            If _CommandVersionEinfügen Is Nothing Then
                _CommandVersionEinfügen = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "CommandVersionEinfügen"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        ' Cloning at paste time gives each paste its own PCDVersion, so pasting
                        ' twice yields two independent entries. The copy goes right after the
                        ' current selection (index 0 when nothing is selected) and becomes the
                        ' selection.
                        Dim pcdVersionData = CutOrCopiedPCDVersionStorage.PCDVersion.Clone
                        Dim newPCDVersionView As New PCDVersionView(pcdVersionData, Me)
                        Dim index As Integer = PCDVersionViewList.IndexOf(SelectedPCDVersionView)

                        PCDVersionViewList.Insert(index + 1, newPCDVersionView)
                        SelectedPCDVersionView = PCDVersionViewList(index + 1)
                        PCDVersionListCollectionView.Refresh()


                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _CommandVersionEinfügen
        End Get
    End Property

    Private _ClosingSetupVersionsWindowCommand As RelayCommand(Of CancelEventArgs) = New RelayCommand(Of CancelEventArgs)(AddressOf OnClosingCommand)
    Public ReadOnly Property ClosingSetupVersionsWindowCommand As RelayCommand(Of CancelEventArgs)
        Get
            Return _ClosingSetupVersionsWindowCommand
        End Get
    End Property

    Private Sub OnClosingCommand(ByVal param As CancelEventArgs)
        Try
            ' Leaving Cancel False lets the setup window close.
            param.Cancel = False
        Catch ex As Exception
            MessageBox.Show(ex.Message, "OnClosingCommand", MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    Private _CommandSetupVersionsWindowSizeChanged As RelayCommand(Of SizeChangedEventArgs) = New RelayCommand(Of SizeChangedEventArgs)(AddressOf OnCommandSetupVersionsWindowSizeChanged)
    Public ReadOnly Property CommandSetupVersionsWindowSizeChanged As RelayCommand(Of SizeChangedEventArgs)
        Get
            Return _CommandSetupVersionsWindowSizeChanged
        End Get
    End Property

    Private Sub OnCommandSetupVersionsWindowSizeChanged(ByVal e As SizeChangedEventArgs)
        Const ConstMethodName As String = "OnCommandSetupVersionsWindowSizeChanged"
        Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
        Try
            Dim newSize As Size = e.NewSize
            Dim previousSize As Size = e.PreviousSize
            ' A size-change event whose new and previous sizes are equal is dropped. Any other is
            ' forwarded as SizeChangedMessage with the original event arguments.
            If newSize.Equals(previousSize) Then Exit Sub
            Dim message As New Messages.SetupStarterWindow.SizeChangedMessage(e)
            WeakReferenceMessenger.Default.Send(message)
        Catch ex As Exception
            MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    Protected _CommandAssignStandardVersionsFile As RelayCommand

    Public ReadOnly Property CommandAssignStandardVersionsFile As RelayCommand
        Get
            If _CommandAssignStandardVersionsFile Is Nothing Then
                _CommandAssignStandardVersionsFile = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "CommandAssignStandardVersionsFile"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        Dim StandardVersionsFileOpenFileDialog = New OpenFileDialog
                        Dim fileDialog As New OpenFileDialog()
                        Dim allFiles As String = Localize.FileDialog.AllFiles
                        Dim filter As String = Localize.FileDialog.Filter

                        ' When the current standard file exists, the dialog opens in its folder;
                        ' otherwise the dialog keeps its own starting folder.
                        If Not FileInfoStandardVersionsFile Is Nothing AndAlso FileInfoStandardVersionsFile.Exists Then
                            fileDialog.InitialDirectory = FileInfoStandardVersionsFile.DirectoryName
                        End If

                        With fileDialog
                            .CheckFileExists = True
                            .CheckPathExists = True
                            .DefaultExt = "*.xml"
                            .Filter = filter & " (*.verxml)|*.verxml|" & allFiles & " (*.*)|*.*"
                        End With
                        If Not fileDialog.ShowDialog = True Then Exit Sub
                        ' The chosen path is saved at once, and ValidateStandardVersionsFile then
                        ' refreshes the flag and the menu header with the new file name.
                        Settings.StandardVersionsFile = fileDialog.FileName
                        SettingsWriter.SaveSettings(Settings)
                        ValidateStandardVersionsFile()

                        ' If versions are not yet read from the standard file, the user is asked
                        ' first; answering Yes sets IsReadFromStandardVersionsFile, whose setter
                        ' saves and reloads. If they already are, the new file is loaded directly
                        ' with VersionenAnzeigen. Settings are saved once more afterwards in both
                        ' cases.
                        If Not IsReadFromStandardVersionsFile Then
                            If MessageBox.Show(Localize.Message.MessageBenutzeStandardDatei, My.Application.Info.ProductName, MessageBoxButton.YesNo, MessageBoxImage.Asterisk) = MessageBoxResult.Yes Then
                                IsReadFromStandardVersionsFile = True
                            End If
                        Else
                            VersionenAnzeigen(fileDialog.FileName)
                        End If
                        SettingsWriter.SaveSettings(Settings)

                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _CommandAssignStandardVersionsFile
        End Get
    End Property

    Protected _Command_OpenLogfileFolder As RelayCommand

    Public ReadOnly Property Command_OpenLogfileFolder As RelayCommand
        Get
            If _Command_OpenLogfileFolder Is Nothing Then
                _Command_OpenLogfileFolder = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "Command_OpenLogfileFolder"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        LogfileWriter.OpenLogfileFolder()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _Command_OpenLogfileFolder
        End Get
    End Property

    Protected _CommandTest As RelayCommand

    Public ReadOnly Property CommandTest As RelayCommand
        Get
            If _CommandTest Is Nothing Then
                _CommandTest = New RelayCommand(
                Sub(obj)
                    Const ConstMethodName As String = "CommandTest"
                    Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                    Try
                        ' Performs the same action as Command_OpenLogfileFolder.
                        LogfileWriter.OpenLogfileFolder()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                    End Try
                End Sub,
                Function() True
            )
            End If
            Return _CommandTest
        End Get
    End Property

    Private _Command_ClosingEvent As RelayCommand(Of CancelEventArgs)
    Public ReadOnly Property Command_ClosingEvent As RelayCommand(Of CancelEventArgs)
        Get
            If _Command_ClosingEvent Is Nothing Then
                _Command_ClosingEvent = New RelayCommand(Of CancelEventArgs)(
            Sub(param As CancelEventArgs)
                Const ConstMethodName As String = "Command_ClosingEvent"
                Dim ConstFullMethodName As String = String.Format("{0} - {1}", ConstClassName, ConstMethodName)
                Try
                    ' Cancels each Closing event it receives from the window bound to it; the
                    ' trace in Finally runs every time.
                    param.Cancel = True
                Catch ex As Exception
                    MessageBox.Show(ex.Message, ConstFullMethodName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Finally
                    Trace.WriteLine($"{ConstFullMethodName} Finally")
                End Try
            End Sub,
            Function(param As CancelEventArgs)
                Return True
            End Function
        )
            End If
            Return _Command_ClosingEvent
        End Get
    End Property
#End Region

End Class
