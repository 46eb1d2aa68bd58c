' Wraps one Starter.Common.PCDVersion record for a WPF editing view. Each public path property
' reads and writes straight through to the model. Every setter then goes through the overridden
' SetProperty into ValidateProperty, which combines DataAnnotations attributes with file and
' folder existence checks and publishes the results through INotifyDataErrorInfo. RelayCommands
' let the user pick an executable, a command file or folders in dialogs; each accepted choice is
' assigned through the same validating setters, and the whole PCDVersions list of the owning
' StarterViewModel is then written to XML. Other commands open files or folders in the shell and
' start a settings editor with elevation. StarterViewModel must be set before any setter runs,
' because validation messages come from its Localize object.
Imports System.IO
Imports System.ComponentModel
Imports System.Collections
Imports System.ComponentModel.DataAnnotations
Imports System.Runtime.CompilerServices
Imports System.Windows

Imports Common.Presentation
Imports Common.PCDInfo
Imports StarterDataAccess.XMLFile
Imports StarterPresentation.Localization.Localize
Imports StarterPresentation.PresentationHelper


''' <summary>
''' Holds no copies of the path values itself; the PCDVersion object is the single store, so edits
''' made here land directly in that shared model instance.
''' </summary>
Public Class PCDVersionView

    Inherits ViewModelBase
    Implements INotifyDataErrorInfo

#Region "Properties"
    ''' <summary>
    ''' Owner view model: it supplies Localize for messages, the PCDVersions collection that the
    ''' commands serialize, and CloseDialog, which runs after the settings editor is started.
    ''' </summary>
    Public Property StarterViewModel As StarterViewModel
    Public Property PCDVersion As Starter.Common.PCDVersion
    ''' <summary>
    ''' Built once in the constructor from the InstallDir value at that moment; later changes to
    ''' InstallDir do not rebuild it.
    ''' </summary>
    Public Property PCDInfo As ClsPCDInfo

    ''' <summary>
    ''' Created in the two-argument constructor; the command handlers use it to persist the full
    ''' version list after each accepted dialog.
    ''' </summary>
    Public Property VersionWriter As XMLVersionWriter

    ''' <summary>
    ''' Gets or sets the name of the version.
    ''' </summary>
    ''' <value>
    ''' The name of the version.
    ''' </value>

    <Required()>
    Public Property VersionName As String
        Get
            Return PCDVersion.VersionsName
        End Get
        Set(value As String)
            ' The model is written first so that the getter and the validation triggered inside
            ' SetProperty already see the new value.
            PCDVersion.VersionsName = value
            ' The name passed here must equal the wrapper property's name. ValidateProperty uses
            ' it both as the ValidationContext member, to find the Required attribute, and as the
            ' key in the error dictionary.
            SetProperty(PCDVersion.VersionsName, value, "VersionName")
            OnPropertyChanged("VersionName")
            OnPropertyChanged(NameOf(VersionName))
        End Set
    End Property

    <Required()>
    Public Property InstallDir As String
        Get
            Return PCDVersion.InstallDir
        End Get
        Set(value As String)
            PCDVersion.InstallDir = value
            ' Validation treats this value as a file path and reports an error unless that file
            ' exists; see the InstallDir cases in ValidateProperty.
            SetProperty(PCDVersion.InstallDir, value, "InstallDir")
            OnPropertyChanged(NameOf(InstallDir))
        End Set
    End Property
    
    ''' <summary>
    ''' Gets or sets the pp dir.
    ''' </summary>
    ''' <value>
    ''' The pp dir.
    ''' </value>
    <LocRequired(True, NameOf(PPDir))>
    Public Property PPDir As String
        Get
            Return PCDVersion.PPDir
        End Get
        Set(value As String)
            PCDVersion.PPDir = value
            ' LocRequired is built with AllowEmptyStrings True, so an empty string passes the
            ' attribute and the folder rules then accept it; only a null value fails the
            ' attribute.
            SetProperty(PCDVersion.PPDir, value, "PPDir")
            OnPropertyChanged(NameOf(PPDir))
        End Set
    End Property

    ''' <summary>
    ''' ProbeDir, SubProgDir and SettingsDir carry no attribute, so their validation rests only on
    ''' the folder checks in ValidateProperty.
    ''' </summary>
    Public Property ProbeDir As String
        Get
            Return PCDVersion.ProbeDir
        End Get
        Set(value As String)
            PCDVersion.ProbeDir = value
            SetProperty(PCDVersion.ProbeDir, value, "ProbeDir")
            OnPropertyChanged(NameOf(ProbeDir))
        End Set
    End Property
    
    Public Property SubProgDir As String
        Get
            Return PCDVersion.SubProgDir
        End Get
        Set(value As String)
            PCDVersion.SubProgDir = value
            SetProperty(PCDVersion.SubProgDir, value, "SubProgDir")
            OnPropertyChanged(NameOf(SubProgDir))
        End Set
    End Property
    
    Public Property SettingsDir As String
        Get
            Return PCDVersion.SettingsDir
        End Get
        Set(value As String)
            PCDVersion.SettingsDir = value
            SetProperty(PCDVersion.SettingsDir, value, "SettingsDir")
            OnPropertyChanged(NameOf(SettingsDir))
        End Set
    End Property
    
    ''' <summary>
    ''' This Required attribute is applied only while IsCommandFileEnabled is True, because
    ''' ValidateProperty skips the attribute check for CommandFile otherwise.
    ''' </summary>
    <Required()>
    Public Property CommandFile As String
        Get
            ' The model member is spelled ComandFile; the wrapper name CommandFile is the one that
            ' validation and bindings use.
            Return PCDVersion.ComandFile
        End Get
        Set(value As String)
            PCDVersion.ComandFile = value
            SetProperty(PCDVersion.ComandFile, value, "CommandFile")
            OnPropertyChanged(NameOf(CommandFile))
        End Set
    End Property
    
    Public Property IsCommandFileEnabled As Boolean
        Get
            Return PCDVersion.IsCommandFileEnabled
        End Get
        Set(value As Boolean)
            PCDVersion.IsCommandFileEnabled = value
            ' Reassigning the current value to itself re-runs validation under the new flag.
            ' Enabling with an empty or missing file adds an error; disabling removes any
            ' CommandFile error, because that case then adds nothing.
            CommandFile = PCDVersion.ComandFile
            OnPropertyChanged(NameOf(IsCommandFileEnabled))
            ' Raised so bindings re-read the command file and its error state after the flag
            ' change.
            OnPropertyChanged(NameOf(CommandFile))
        End Set
    End Property

    Public ReadOnly Property Localize As StarterPresentation.Localization.Localize
        Get
            ' Throws if StarterViewModel is Nothing. ValidateProperty reads this property, which
            ' is why the constructor assigns StarterViewModel before the first validating setter.
            Return StarterViewModel.Localize
        End Get
    End Property

#End Region 'Properties

#Region "Methods"
    ''' <summary>
    ''' Creates an instance with no model, owner or writer attached; every wrapper property
    ''' dereferences PCDVersion, so a model must be assigned before use.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal _pcdVersion As Starter.Common.PCDVersion, _StarterViewModel As StarterViewModel)
        MyBase.New()
        ' Caption for the warning box, so that a failure names the class and the member; the
        ' handlers below build theirs the same way.
        Dim mName As String = String.Format("{0} - {1}", GetType(PCDVersionView).Name, "Sub New(1)")
        Try
            PCDVersion = _pcdVersion
            ' Must come before the InstallDir assignment below, since that setter validates, and
            ' validation reads Localize through StarterViewModel.
            Me.StarterViewModel = _StarterViewModel
            VersionWriter = New XMLVersionWriter
            ' Assigns the model's own value back through the setter only to run validation, so
            ' existence errors are recorded from the start.
            InstallDir = PCDVersion.InstallDir

            ' CommandFile is validated here only when enabled; when disabled, no entry for it
            ' exists, which matches what validation would report.
            If PCDVersion.IsCommandFileEnabled = True Then
                CommandFile = PCDVersion.ComandFile
            End If

            PCDInfo = New ClsPCDInfo(InstallDir)

        Catch ex As Exception
            ' Any failure is shown and swallowed, so the object may be left partly initialised,
            ' for example with PCDInfo still Nothing.
            MessageBox.Show(ex.Message, mName, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub
    
    ''' <summary>
    ''' Shows a warning when the given path is not an existing file; it returns nothing and changes
    ''' no state, reporting only through the message box.
    ''' </summary>
    Private Sub ValidateFilename(_Input As String)
        Dim mName As String = String.Format("{0} - {1}", GetType(PCDVersionView).Name, NameOf(ValidateFilename))

        Try
            Dim mFi As New FileInfo(_Input)
            Dim mMsg As String = Localize.Validation.DateiNichtVorhanden

            If mFi.Exists = False Then Throw New ArgumentException(mMsg)
        Catch ex As Exception
            MessageBox.Show(ex.Message, mName, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub
    
#Region "Overridables"

    Public Overrides Function ToString() As String
        ' PadRight aligns names in lists: a name of "V1" becomes V1 followed by 38 spaces, then "
        ' - " and the base class's ToString.
        Return String.Format("{0} - {1}", PCDVersion.VersionsName.PadRight(40), MyBase.ToString)
    End Function

#End Region 'Overridables
#End Region 'Methods

#Region "RelayCommands"

#Region "RelayCommands - Declarations"

    ''' <summary>
    ''' Backing fields for the command properties below; each stays Nothing until its property is
    ''' first read.
    ''' </summary>
    Protected _CommandAssignExecutableFile As RelayCommand
    Protected _CommandAssignProbeFolder As RelayCommand
    Protected _CommandAssignMessprogrammFolder As RelayCommand
    Protected _CommandAssignUnterprogrammFolder As RelayCommand
    Protected _CommandAssignUserFilesFolder As RelayCommand
    Protected _CommandAssignCommandFile As RelayCommand
    Protected _CommandOpenCommandFile As RelayCommand
    Protected _CommandOpenFolder As RelayCommand
    Protected _CommandStartPCDSettingsEditor As RelayCommand

#End Region 'RelayCommands - Declarations

#Region "RelayCommands - Properties"

    Public ReadOnly Property CommandAssignExecutableFile As RelayCommand
        Get
            ' Created on first access and then cached, so every binding gets the same RelayCommand
            ' wired to the matching _Executed and _CanExecute methods; the other command
            ' properties follow the same pattern.
            If _CommandAssignExecutableFile Is Nothing Then
                _CommandAssignExecutableFile = New RelayCommand(AddressOf CommandAssignExecutableFile_Executed, AddressOf CommandAssignExecutableFile_CanExecute)
            End If
            Return _CommandAssignExecutableFile
        End Get
    End Property

    Public ReadOnly Property CommandAssignProbeFolder As RelayCommand
        Get
            If _CommandAssignProbeFolder Is Nothing Then
                _CommandAssignProbeFolder = New RelayCommand(AddressOf CommandAssignProbeFolder_Executed, AddressOf CommandAssignProbeFolder_CanExecute)
            End If
            Return _CommandAssignProbeFolder
        End Get
    End Property

    Public ReadOnly Property CommandAssignMessprogrammFolder As RelayCommand
        Get
            If _CommandAssignMessprogrammFolder Is Nothing Then
                _CommandAssignMessprogrammFolder = New RelayCommand(AddressOf CommandAssignMessprogrammFolder_Executed, AddressOf CommandAssignMessprogrammFolder_CanExecute)
            End If
            Return _CommandAssignMessprogrammFolder
        End Get
    End Property

    Public ReadOnly Property CommandAssignUnterprogrammFolder As RelayCommand
        Get
            If _CommandAssignUnterprogrammFolder Is Nothing Then
                _CommandAssignUnterprogrammFolder = New RelayCommand(AddressOf CommandAssignUnterprogrammFolder_Executed, AddressOf CommandAssignUnterprogrammFolder_CanExecute)
            End If
            Return _CommandAssignUnterprogrammFolder
        End Get
    End Property

    Public ReadOnly Property CommandAssignUserFilesFolder As RelayCommand
        Get
            If _CommandAssignUserFilesFolder Is Nothing Then
                _CommandAssignUserFilesFolder = New RelayCommand(AddressOf CommandAssignUserFilesFolder_Executed, AddressOf CommandAssignUserFilesFolder_CanExecute)
            End If
            Return _CommandAssignUserFilesFolder
        End Get
    End Property

    Public ReadOnly Property CommandAssignCommandFile As RelayCommand
        Get
            If _CommandAssignCommandFile Is Nothing Then
                _CommandAssignCommandFile = New RelayCommand(AddressOf CommandAssignCommandFile_Executed, AddressOf CommandAssignCommandFile_CanExecute)
            End If
            Return _CommandAssignCommandFile
        End Get
    End Property

    Public ReadOnly Property CommandOpenCommandFile As RelayCommand
        Get
            If _CommandOpenCommandFile Is Nothing Then
                _CommandOpenCommandFile = New RelayCommand(AddressOf CommandOpenCommandFile_Executed, AddressOf CommandOpenCommandFile_CanExecute)
            End If
            Return _CommandOpenCommandFile
        End Get
    End Property

    Public ReadOnly Property CommandOpenFolder As RelayCommand
        Get
            If _CommandOpenFolder Is Nothing Then
                _CommandOpenFolder = New RelayCommand(AddressOf CommandOpenFolder_Executed, AddressOf CommandOpenFolder_CanExecute)
            End If
            Return _CommandOpenFolder
        End Get
    End Property

    Public ReadOnly Property CommandStartPCDSettingsEditor As RelayCommand
        Get
            If _CommandStartPCDSettingsEditor Is Nothing Then
                _CommandStartPCDSettingsEditor = New RelayCommand(AddressOf CommandStartPCDSettingsEditor_Executed, AddressOf CommandStartPCDSettingsEditor_CanExecute)
            End If
            Return _CommandStartPCDSettingsEditor
        End Get
    End Property

#End Region 'RelayCommands - Properties

#End Region 'RelayCommands

#Region "INotifyDataErrorInfo"

    ''' <summary>
    ''' Maps a wrapper property name to the messages from its last validation; a key exists only
    ''' while that property has at least one error.
    ''' </summary>
    Private _errors As New Dictionary(Of String, List(Of String))
    Public Event ErrorsChanged As EventHandler(Of DataErrorsChangedEventArgs) Implements INotifyDataErrorInfo.ErrorsChanged

    Public Function GetErrors(propertyName As String) As IEnumerable Implements INotifyDataErrorInfo.GetErrors
        ' A null name, or a name with no stored errors, yields Nothing.
        If (propertyName IsNot Nothing AndAlso _errors.ContainsKey(propertyName)) Then
            Return _errors(propertyName)
        Else
            Return Nothing
        End If
    End Function

    Public ReadOnly Property HasErrors As Boolean Implements INotifyDataErrorInfo.HasErrors
        Get
            ' True while any property has an entry; the dictionary never holds empty lists,
            ' because ValidateProperty removes the key instead.
            Return _errors.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' Every wrapper setter passes an explicit name, so CallerMemberName only matters for callers
    ''' that omit it; validation runs after the base update, on the value passed in.
    ''' </summary>
    Protected Overrides Sub SetProperty(Of T)(ByRef member As T, val As T, <CallerMemberName> Optional propertyName As String = Nothing)
        MyBase.SetProperty(member, val, propertyName)
        ValidateProperty(propertyName, val)
    End Sub

    Private Sub ValidateProperty(Of T)(propertyName As String, value As T)
        ' Validator reads the DataAnnotations attributes of the property named by MemberName on
        ' this instance, so propertyName must name a property of this class.
        Dim mValidationContext As New ValidationContext(Me) With {
            .MemberName = propertyName
        }
        Dim mResults As New List(Of ValidationResult)()
        Dim mValidationResult As ValidationResult

        Select Case propertyName
            ' The Required check on CommandFile is skipped while the command file is disabled,
            ' which leaves mResults empty.
            Case "CommandFile"
                If IsCommandFileEnabled = True Then
                    Validator.TryValidateProperty(value, mValidationContext, mResults)
                End If
            Case Else
                Validator.TryValidateProperty(value, mValidationContext, mResults)
        End Select

        ' Only the first attribute failure gets its wording adjusted; all results are still stored
        ' at the end.
        mValidationResult = mResults.FirstOrDefault

        'Korrigiere die Fehlermeldung falls die Eigenschaft (InstallDir, CommandFile) leer ist, damit z.B Rot markiert wird
        If (mValidationResult Is Nothing = False) Then
            Select Case propertyName
                Case "InstallDir"
                    If value Is Nothing Then Exit Select
                    If String.IsNullOrEmpty(value.ToString) = False Then Exit Select
                    If Localize Is Nothing Then Exit Select
                    ' For an empty string, the default Required message contains the member name,
                    ' e.g. InstallDir, which is replaced by the localized label. A null value, or
                    ' a missing Localize, keeps the original wording.
                    mValidationResult.ErrorMessage = mValidationResult.ErrorMessage.Replace(propertyName, Localize.Text.InstallDir)
                Case "CommandFile"
                    If value Is Nothing Then Exit Select
                    If String.IsNullOrEmpty(value.ToString) = False Then Exit Select
                    If Localize Is Nothing Then Exit Select
                    ' The same rewording, using the localized command-file label.
                    mValidationResult.ErrorMessage = mValidationResult.ErrorMessage.Replace(propertyName, Localize.Text.Befehlszeilendatei)
            End Select
        Else
            Select Case propertyName
                Case "InstallDir"
                    ' An empty value is reported with the quoted current InstallDir, which already
                    ' equals value, because the setter updated the model first.
                    If String.IsNullOrEmpty(value.ToString) Then
                        Dim mMsgErrorInstallDir As String = $"""{InstallDir}"" - {Localize.Validation.DateiNichtVorhanden}"
                        mResults.Add(New ValidationResult(mMsgErrorInstallDir))
                        Exit Select
                    End If

                    ' InstallDir is checked as a file, not a folder: a path to an existing
                    ' directory still produces the not-found message.
                    Dim mFi As New FileInfo(value.ToString)

                    If mFi.Exists = False Then
                        Dim mMsgErrorInstallDir As String = $"""{value.ToString}"" - {Localize.Validation.DateiNichtVorhanden}"
                        mResults.Add(New ValidationResult(mMsgErrorInstallDir))
                    End If
                Case "CommandFile"
                    ' Disabled command file: no check is made, so any earlier error for it is
                    ' removed below.
                    If IsCommandFileEnabled = False Then Exit Select

                    If String.IsNullOrEmpty(value.ToString) Then
                        Dim mMsgErrorInstallDir As String = $"""{InstallDir}"" - {Localize.Validation.DateiNichtVorhanden}"
                        mResults.Add(New ValidationResult(mMsgErrorInstallDir))
                        Exit Select
                    End If

                    Dim mFi As New FileInfo(value.ToString)

                    If mFi.Exists = False Then
                        Dim mMsgErrorInstallDir As String = $"""{value.ToString}"" - {Localize.Validation.DateiNichtVorhanden}"
                        mResults.Add(New ValidationResult(mMsgErrorInstallDir))
                    End If
                ' The four folder properties share one rule set: empty means not configured and is
                ' accepted, whitespace-only is rejected, and anything else must be an existing
                ' directory.
                Case "PPDir", "ProbeDir", "SubProgDir", "SettingsDir"
                    If String.IsNullOrEmpty(value.ToString) Then
                        'Wird nicht als Fehler gewertet!
                        mResults.Clear()
                        Exit Select
                    End If

                    ' Example: "   " passes the empty test above but fails here, giving the
                    ' folder-not-found message with the spaces quoted.
                    If String.IsNullOrWhiteSpace(value.ToString) Then
                        Dim mMsgErrorInstallDir As String = $"""{value.ToString}"" - {Localize.Validation.OrdnerNichtVorhanden}"
                        mResults.Add(New ValidationResult(mMsgErrorInstallDir))
                        Exit Select
                    End If

                    ' DirectoryInfo.Exists is False for a path that names a file, so such a value
                    ' is reported as a missing folder.
                    Dim mDi As New DirectoryInfo(value.ToString)

                    If mDi.Exists = False Then
                        Dim mMsgErrorInstallDir As String = $"""{value.ToString}"" - {Localize.Validation.OrdnerNichtVorhanden}"
                        mResults.Add(New ValidationResult(mMsgErrorInstallDir))
                    End If
            End Select

        End If

        ' Replaces the property's previous messages entirely; with no results, the key is removed
        ' so HasErrors can turn False.
        If mResults.Any Then
            _errors(propertyName) = mResults.Select(Function(c) c.ErrorMessage).ToList()
        Else
            _errors.Remove(propertyName)
        End If
        ' Raised after every validation, even when the error set did not change, so bound controls
        ' re-query GetErrors each time.
        RaiseEvent ErrorsChanged(Me, New DataErrorsChangedEventArgs(propertyName))
    End Sub
#End Region

#Region "CommandFunctions"

#Region "Do"

    Private Sub CommandAssignExecutableFile_Executed(param As Object)
        Dim mName As String = String.Format("{0} - {1}", GetType(PCDVersionView).Name, NameOf(CommandAssignExecutableFile))
        Try
            Dim mDlg As New Microsoft.Win32.OpenFileDialog()
            Dim mLocExecutableFile As String = Localize.FileDialog.FilterExecutableFiles
            Dim mLocExecutable As String = Localize.FileDialog.FilterExecutable
            Dim mFi As FileInfo
            Dim mSuccess As Boolean?

            With mDlg
                .Title = Localize.FileDialog.TitleSelectExecutableFile
                'In Ordner Aktuelles Installationsverzeichnis wechseln, wenn dort eine Datei mit der gleichen Applikation existiert
                If File.Exists(PCDVersion.InstallDir) Then
                    mFi = New FileInfo(PCDVersion.InstallDir)
                    .InitialDirectory = mFi.DirectoryName
                End If
                .CheckFileExists = True
                .CheckPathExists = True
                .DefaultExt = "*.exe"
                ' Both filter entries match *.exe and differ only in their localized label.
                .Filter = $"{mLocExecutable} (*.exe)|*.exe|{mLocExecutableFile} (*.exe)|*.exe"
                mSuccess = .ShowDialog()
                ' ShowDialog returns True on OK. Inverting it makes the next line leave on False
                ' (cancel), so neither the model nor the XML file changes.
                mSuccess = Not mSuccess
                If mSuccess Then Exit Sub

                ' Assigned through the property so the path is validated before it is saved; the
                ' value is the selected .exe file path, not its folder.
                InstallDir = .FileName
            End With
            
            ' Writes the owner's whole PCDVersions collection, not just this record, to the XML
            ' file; an exception here is shown like a dialog failure.
            VersionWriter.SerializePcdmisVersionsToXMLFile(StarterViewModel.PCDVersions)

        Catch ex As Exception
            MessageBox.Show(ex.Message, mName, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub

    Private Sub CommandAssignProbeFolder_Executed(param As Object)
        Dim mName As String = String.Format("{0} - {1}", GetType(PCDVersionView).Name, NameOf(CommandAssignProbeFolder))
        Try
            ' The folder handlers below differ only in their title, the property they preselect
            ' from and the property they assign.
            Dim mFbd As New Ookii.Dialogs.Wpf.VistaFolderBrowserDialog()
            Dim mMsg As String = Localize.FileDialog.TitleSelectProbeFolder
            Dim mDi As DirectoryInfo
            Dim mSuccess As Boolean?

            With mFbd
                .Description = mMsg
                .UseDescriptionForTitle = True

                ' Wenn ein Ordner schon vorher existiert, dann aufs den Dir gehen
                If String.IsNullOrEmpty(ProbeDir) = False Then
                    mDi = New DirectoryInfo(ProbeDir)
                    If mDi.Exists Then
                        .SelectedPath = mDi.FullName & "\"
                    End If
                End If

                mSuccess = .ShowDialog()
                mSuccess = Not mSuccess
                If mSuccess Then Exit Sub

                ' Assigning through ProbeDir validates the selected folder before the list is
                ' saved.
                ProbeDir = .SelectedPath
            End With
            
            VersionWriter.SerializePcdmisVersionsToXMLFile(StarterViewModel.PCDVersions)

        Catch ex As Exception
            MessageBox.Show(ex.Message, mName, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub

    Private Sub CommandAssignMessprogrammFolder_Executed(param As Object)
        Dim mName As String = String.Format("{0} - {1}", GetType(PCDVersionView).Name, NameOf(CommandAssignMessprogrammFolder))
        Try
            Dim mFbd As New Ookii.Dialogs.Wpf.VistaFolderBrowserDialog()
            Dim mMsg As String = Localize.FileDialog.TitleSelectMessprogrammFolder
            Dim mDi As DirectoryInfo
            Dim mSuccess As Boolean?

            With mFbd
                .Description = mMsg
                .UseDescriptionForTitle = True

                ' Wenn ein Ordner schon vorher existiert, dann aufs den Dir gehen
                If String.IsNullOrEmpty(PPDir) = False Then
                    mDi = New DirectoryInfo(PPDir)
                    If mDi.Exists Then
                        .SelectedPath = mDi.FullName & "\"
                    End If
                End If

                mSuccess = .ShowDialog()
                mSuccess = Not mSuccess
                If mSuccess Then Exit Sub

                ' Validated through PPDir, then persisted below like the other folders.
                PPDir = .SelectedPath
            End With

            VersionWriter.SerializePcdmisVersionsToXMLFile(StarterViewModel.PCDVersions)

        Catch ex As Exception
            MessageBox.Show(ex.Message, mName, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub

    Private Sub CommandAssignUnterprogrammFolder_Executed(param As Object)
        Dim mName As String = String.Format("{0} - {1}", GetType(PCDVersionView).Name, NameOf(CommandAssignUnterprogrammFolder))
        Try
            Dim mFbd As New Ookii.Dialogs.Wpf.VistaFolderBrowserDialog()
            Dim mMsg As String = Localize.FileDialog.TitleSelectUnterprogrammFolder
            Dim mDi As DirectoryInfo
            Dim mSuccess As Boolean?

            With mFbd
                .Description = mMsg
                .UseDescriptionForTitle = True

                ' Wenn ein Ordner schon vorher existiert, dann aufs den Dir gehen
                If String.IsNullOrEmpty(SubProgDir) = False Then
                    mDi = New DirectoryInfo(SubProgDir)
                    If mDi.Exists Then
                        .SelectedPath = mDi.FullName & "\"
                    End If
                End If

                mSuccess = .ShowDialog()
                mSuccess = Not mSuccess
                If mSuccess Then Exit Sub

                ' Validated through SubProgDir, then persisted below.
                SubProgDir = .SelectedPath
            End With

            VersionWriter.SerializePcdmisVersionsToXMLFile(StarterViewModel.PCDVersions)

        Catch ex As Exception
            MessageBox.Show(ex.Message, mName, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub

    Private Sub CommandAssignUserFilesFolder_Executed(param As Object)
        Dim mName As String = String.Format("{0} - {1}", GetType(PCDVersionView).Name, NameOf(CommandAssignUserFilesFolder))
        Try
            Dim mFbd As New Ookii.Dialogs.Wpf.VistaFolderBrowserDialog()
            Dim mMsg As String = Localize.FileDialog.TitleSelectEinstellungenFolder
            Dim mDi As DirectoryInfo
            Dim mSuccess As Boolean?

            With mFbd
                .Description = mMsg
                .UseDescriptionForTitle = True

                ' Wenn ein Ordner schon vorher existiert, dann aufs den Dir gehen
                If String.IsNullOrEmpty(SettingsDir) = False Then
                    mDi = New DirectoryInfo(SettingsDir)
                    If mDi.Exists Then
                        .SelectedPath = mDi.FullName & "\"
                    End If
                End If

                mSuccess = .ShowDialog()
                mSuccess = Not mSuccess
                If mSuccess Then Exit Sub

                ' Validated through SettingsDir, then persisted below.
                SettingsDir = .SelectedPath
            End With

            VersionWriter.SerializePcdmisVersionsToXMLFile(StarterViewModel.PCDVersions)

        Catch ex As Exception
            MessageBox.Show(ex.Message, mName, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub

    Private Sub CommandAssignCommandFile_Executed(param As Object)
        Dim mName As String = String.Format("{0} - {1}", GetType(PCDVersionView).Name, NameOf(CommandAssignCommandFile))
        Try
            Dim mDlg As New Microsoft.Win32.OpenFileDialog()
            Dim mLocShellCommandFile As String = Localize.FileDialog.FilterShellCommandFile
            Dim mLocAllFiles As String = Localize.FileDialog.FilterAllFiles
            ' Read before the dialog so that its folder can serve as the starting directory while
            ' the file still exists.
            Dim mDlgFilename As String = CommandFile
            Dim mFi As FileInfo
            Dim mSuccess As Boolean?


            With mDlg
                .Title = Localize.FileDialog.TitleSelectShellCommandFile
                .CheckFileExists = True
                .CheckPathExists = True
                .DefaultExt = "*.txt"
                ' The first filter shows only .txt files; the second allows any file, so the
                ' command file need not be a .txt.
                .Filter = $"{mLocShellCommandFile} (*.txt)|*.txt|{mLocAllFiles} (*.*)|*.*"

                If File.Exists(mDlgFilename) Then
                    mFi = New FileInfo(mDlgFilename)
                    .InitialDirectory = mFi.DirectoryName
                End If

                mSuccess = .ShowDialog()
                mSuccess = Not mSuccess
                If mSuccess Then Exit Sub

                ' Set even while IsCommandFileEnabled is False; validation then reports nothing
                ' for it.
                CommandFile = .FileName
            End With
            
            VersionWriter.SerializePcdmisVersionsToXMLFile(StarterViewModel.PCDVersions)

        Catch ex As Exception
            MessageBox.Show(ex.Message, mName, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub

    Private Sub CommandOpenCommandFile_Executed(param As Object)
        Dim mName As String = String.Format("{0} - {1}", GetType(PCDVersionView).Name, NameOf(CommandOpenCommandFile))
        Try
            Trace.WriteLine(Starter.Common.DateHelper.GetTimeStampedString($"{NameOf(CommandOpenCommandFile)}"))

            ' ErrorDialog mit value true, falls Fehler beim Starten auftreten, können dann Probleme gemeldet werden
            ' UseShellExecute true, is default, aber ist in .Net5 umgedreht wegen Security Issues und muss daher gesetzt werden

            If String.IsNullOrEmpty(CommandFile) = False Then
                ' Opens the file with the program associated with its type. An empty CommandFile
                ' does nothing, and start failures surface in the Windows error dialog or the
                ' warning box.
                Process.Start(New ProcessStartInfo() With {.ErrorDialog = True, .UseShellExecute = True, .FileName = CommandFile})
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mName, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub
    Private Sub CommandOpenFolder_Executed(param As Object)
        Dim mName As String = String.Format("{0} - {1}", GetType(PCDVersionView).Name, NameOf(CommandOpenFolder))
        ' The folder path arrives as the command parameter from the binding and is converted to
        ' String implicitly.
        Dim mOrdnername As String = param
        Try
            Trace.WriteLine(Starter.Common.DateHelper.GetTimeStampedString($"{NameOf(CommandOpenFolder)}"))
            ' ErrorDialog mit value true, falls Fehler beim Starten auftreten, können dann Probleme gemeldet werden
            ' UseShellExecute true, is default, aber ist in .Net5 umgedreht wegen Security Issues und muss daher gesetzt werden

            If String.IsNullOrEmpty(mOrdnername) = False Then
                ' With shell execution, a folder path opens in the file manager; an empty
                ' parameter does nothing.
                Process.Start(New ProcessStartInfo() With {.ErrorDialog = True, .UseShellExecute = True, .FileName = mOrdnername})
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, mName, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub

    Private Sub CommandStartPCDSettingsEditor_Executed(param As Object)
        Dim mName As String = String.Format("{0} - {1}", GetType(PCDVersionView).Name, NameOf(CommandStartPCDSettingsEditor))
        ' The parameter is expected to be a folder containing SettingsEditor.exe; the path is
        ' built by plain concatenation with a backslash.
        Dim mOrdnername As String = param
        Try
            Dim mFilenamePCDLRN As String = $"{mOrdnername}\pcdlrn.exe"
            Dim mFilename As String = $"{mOrdnername}\SettingsEditor.exe"

            Trace.WriteLine(Starter.Common.DateHelper.GetTimeStampedString($"{NameOf(CommandStartPCDSettingsEditor)}"))

            ' ErrorDialog mit value true, falls Fehler beim Starten auftreten, können dann Probleme gemeldet werden
            ' UseShellExecute true, is default, aber ist in .Net5 umgedreht wegen Security Issues und muss daher gesetzt werden

            If String.IsNullOrEmpty(mOrdnername) = False Then
                ' The runas verb requests elevation. If the user declines, Process.Start throws,
                ' the warning box is shown and the dialog stays open; otherwise CloseDialog runs,
                ' even when the parameter was empty and nothing was started.
                Process.Start(New ProcessStartInfo() With {.ErrorDialog = True, .UseShellExecute = True, .FileName = mFilename, .Verb = "runas"})

            End If
            'Schließe das Fenster

            StarterViewModel.CloseDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, mName, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub

#End Region 'Do

#Region "CanDo"

    Private Function CommandAssignExecutableFile_CanExecute(param As Object) As Boolean

        ' The assign and open commands have no preconditions and are always enabled.
        Return True
    End Function

    ''' <summary>
    ''' Disabled while any process named pcdlrn is running; the process list is queried by name each
    ''' time the command's state is evaluated.
    ''' </summary>
    Private Function CommandStartPCDSettingsEditor_CanExecute(param As Object) As Boolean
        'If the PC-DMIS is already Running we do not want to start it again

        Dim mProcess As Process() = Process.GetProcessesByName("pcdlrn")
        'Only one instance of PCDMIS can be Running
        If mProcess IsNot Nothing AndAlso mProcess.Length > 0 Then
            Return False
        Else

            Return True
        End If
    End Function

    Private Function CommandAssignProbeFolder_CanExecute(param As Object) As Boolean
        Return True
    End Function

    Private Function CommandAssignMessprogrammFolder_CanExecute(param As Object) As Boolean
        Return True
    End Function

    Private Function CommandAssignUnterprogrammFolder_CanExecute(param As Object) As Boolean
        Return True
    End Function

    Private Function CommandAssignUserFilesFolder_CanExecute(param As Object) As Boolean
        Return True
    End Function

    Private Function CommandAssignCommandFile_CanExecute(param As Object) As Boolean
        Return True
    End Function

    Private Function CommandOpenCommandFile_CanExecute(param As Object) As Boolean
        Return True
    End Function

    Private Function CommandOpenFolder_CanExecute(param As Object) As Boolean
        Return True
    End Function

#End Region 'CanDo - Functions

#End Region 'CommandFunctions

#Region "Class LaocRequiredAttribute"

    '''https://learn.microsoft.com/en-us/dotnet/desktop/wpf/controls/how-to-display-localized-data-annotation-validation-messages?view=netframeworkdesktop-4.8
    '''https://learn.microsoft.com/en-us/previous-versions/aspnet/cc668224(v=vs.100)
    <AttributeUsage(AttributeTargets.Property)>
    Public Class LocRequiredAttribute
        Inherits RequiredAttribute

        ''' <param name="AllowEmptyStrings">Allows empty strings to pass when value=true</param>
        ''' This string not beeing localized? ErrorMessage
        Public Sub New(AllowEmptyStrings As Boolean, ErrorMessage As String)
            ' Stores AllowEmptyStrings on the base RequiredAttribute; with True, as on PPDir, the
            ' rest is skipped and the base class's default message is used.
            Me.AllowEmptyStrings = AllowEmptyStrings

            If Not AllowEmptyStrings Then
                Dim mLocalize As StarterPresentation.Localization.Localize = Nothing
                ' Localized texts are looked up in the application's resources under
                ' LocalizeResource; without a current Application, or if the resource is absent,
                ' mLocalize stays Nothing.
                If Application.Current IsNot Nothing Then
                    mLocalize = DirectCast(Application.Current.TryFindResource("LocalizeResource"), StarterPresentation.Localization.Localize)
                End If

                ' The ErrorMessage argument doubles as a key: InstallDir selects the localized
                ' file-not-found text, and other names are used literally as the message.
                Select Case ErrorMessage
                    Case "InstallDir"
                        ' Without a Localize object, InstallDir keeps the base class's default
                        ' message.
                        If mLocalize Is Nothing Then Exit Select
                        Me.ErrorMessage = mLocalize.Validation.DateiNichtVorhanden
                    Case "SettingsDir"
                        Debugger.Break()
                    Case Else
                        Me.ErrorMessage = ErrorMessage
                End Select
            End If
        End Sub
    End Class

#End Region

End Class
