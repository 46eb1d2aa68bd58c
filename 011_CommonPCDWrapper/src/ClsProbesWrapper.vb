' Wraps a part program's PCDLRN probe collection as an observable list of probe wrappers, one for
' each distinct load-probe command of the wrapped part program. The second constructor selects
' those commands. GetWrappedProbeList then walks them on a BackgroundWorker: it temporarily
' appends a command to open each probe file, wraps the probe and its tips, reports two progress
' displays, and then discards the changes and removes the added command. GetWrappedTipsList later
' repeats that open-and-discard cycle for the wrappers already in the collection to rebuild their
' tips. The IProbes members forward to the current Probes object, which is finally released as a
' COM object after every save or cancel and so must be fetched again from Pp before reuse.
Imports System.Collections.ObjectModel
Imports System.Windows
Imports PCDLRN
Imports Common.BasisKlassen

Partial Public Class ClsProbesWrapper
    Inherits ObservableCollection(Of ClsProbeWrapper)
    Implements IProbes
#Region " Declaration "
    ''' <summary>
    ''' Part program whose Commands list is edited and whose Probes are re-read in each loop pass.
    ''' It is set from the wrapped part program, or replaced by GetWrappedTipsList.
    ''' </summary>
    Private _Pp As PCDLRN.PartProgram
    ''' <summary>
    ''' Current COM probe collection behind every IProbes member. After SaveChanges or CancelChanges
    ''' it has been finally released but is still referenced here, so the loops reassign it from Pp
    ''' before using it again.
    ''' </summary>
    Private _Probes As PCDLRN.Probes
    Private _WrappedActivePp As ClsPPWrapper
    ''' <summary>
    ''' Assigned only by the second constructor, from GetWrappedProbeList, and holds the same
    ''' wrappers that are added to the collection itself. It stays Nothing after the first
    ''' constructor, or when the second one fails before that call.
    ''' </summary>
    Private ReadOnly _wProbeList As List(Of ClsProbeWrapper)
    ''' <summary>
    ''' One command per distinct, non-empty probe file name, kept in command order.
    ''' </summary>
    Private _wLoadProbeCommands As List(Of ClsCommandWrapper)
    ''' <summary>
    ''' The load wrappers of wLoadProbeCommands in the same order; their count sets the progress
    ''' maximum.
    ''' </summary>
    Private _wLoadProbes As List(Of ClsLoadCommandWrapper)

    Public Property Pp() As PCDLRN.PartProgram
        <DebuggerStepThrough>
        Get
            Return _Pp
        End Get
        Set(ByVal value As PCDLRN.PartProgram)
            _Pp = value
        End Set
    End Property
#End Region ' Declaration 
#Region " Constructors "
    ''' <summary>
    ''' Only wraps an existing probe collection; Pp and both load lists stay Nothing. Calling
    ''' GetWrappedProbeList on such an instance therefore ends in its error message box.
    ''' </summary>
    Sub New(ByRef _Probes As PCDLRN.Probes)
        Try
            Me.Probes = _Probes
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so the caller always gets an object,
            ' possibly only partly initialised.
            Dim msg As String = String.Format(Globalization.CultureInfo.CurrentCulture, "{0} - {1}", "ClsProbesWrapper", "Sub New()")
            MessageBox.Show(ex.Message, msg, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' The worker, the flag and the part program must be assigned before GetWrappedProbeList runs,
    ''' because that method reads AsyncWorker, IsUpdateTipsImmediately and Pp.
    ''' </summary>
    Sub New(ByRef _WrappedActivePp As ClsPPWrapper, ByVal _AsyncWorker As System.ComponentModel.BackgroundWorker, ByVal e As System.ComponentModel.DoWorkEventArgs, ByVal _IsUpdateTipsImmediately As Boolean)
        Try
            Me.AsyncWorker = _AsyncWorker
            Me.WrappedActivePp = _WrappedActivePp
            Me.Pp = _WrappedActivePp.PP
            Me.IsUpdateTipsImmediately = _IsUpdateTipsImmediately

            ' Find all ClsCommandsWrapper.ProbeFile of ClsCommandWrapper.WLoadProbe is not empty!
            Me.wLoadProbeCommands = WrappedActivePp.WrappedCommands.Where(Function(x) x.IsLoadProbe).GroupBy(Function(y) y.WLoadProbe.FileName).Select(Function(z) z.First).Where(Function(u) Not String.IsNullOrEmpty(u.WLoadProbe.FileName)).ToList
            Me.wLoadProbes = Me.wLoadProbeCommands.Select(Function(x) x.WLoadProbe).ToList
            Dim sProbes As List(Of String) = Me.wLoadProbes.Select(Function(x) x.FileName).ToList

            WrappedActivePp.CloseProbeDialog()
            Me._wProbeList = GetWrappedProbeList(sProbes, _AsyncWorker, e)
        Catch ex As Exception
            Dim msg As String = String.Format(Globalization.CultureInfo.CurrentCulture, "{0} - {1}", "ClsProbesWrapper", "Sub New()")
            MessageBox.Show(ex.Message, msg, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub
#End Region ' Constructors 
#Region " Interface Properties "
    Public Property Probes() As PCDLRN.Probes
        <DebuggerStepThrough>
        Get
            Return _Probes
        End Get
        Set(ByVal value As PCDLRN.Probes)
            _Probes = value
        End Set
    End Property
    Public Property WrappedActivePp() As ClsPPWrapper
        <DebuggerStepThrough>
        Get
            Return _WrappedActivePp
        End Get
        Set(ByVal value As ClsPPWrapper)
            _WrappedActivePp = value
        End Set
    End Property
    Public ReadOnly Property wProbeList() As List(Of ClsProbeWrapper)
        <DebuggerStepThrough>
        Get
            Return _wProbeList
        End Get
    End Property
    Public Property wLoadProbeCommands As List(Of ClsCommandWrapper)
        <DebuggerStepThrough>
        Get
            Return _wLoadProbeCommands
        End Get
        Set(value As List(Of ClsCommandWrapper))
            _wLoadProbeCommands = value
        End Set
    End Property
    Public Property wLoadProbes As List(Of ClsLoadCommandWrapper)
        <DebuggerStepThrough>
        Get
            Return _wLoadProbes
        End Get
        Set(value As List(Of ClsLoadCommandWrapper))
            _wLoadProbes = value
        End Set
    End Property

#End Region ' Interface Properties 
#Region " Interface Methods "
    ''' <summary>
    ''' Builds one wrapper for each load entry whose ToggleArmEnvironment is set; entries without it
    ''' only refresh and discard the probe collection and yield no wrapper. Each wrapper is added
    ''' both to this observable collection and to the returned list. Needs Pp, wLoadProbes and
    ''' AsyncWorker to be set. An error stops the loop, appears in a message box, and the list built
    ''' so far is returned.
    ''' </summary>
    Public Function GetWrappedProbeList(ByVal sProbes As List(Of String),
                                        ByVal _AsyncWorker As System.ComponentModel.BackgroundWorker,
                                        ByVal e As System.ComponentModel.DoWorkEventArgs) As List(Of ClsProbeWrapper)

        Dim _wProbeList As New List(Of ClsProbeWrapper)
        Dim msg As String = String.Format("{0} - {1}", "ClsProbesWrapper", "GetWrappedProbeList")
        Try
            ' Load probes from PP Commands
            'Load all probes from ActivePP Commands, if contained
            Dim cCommands As PCDLRN.Commands = Me.Pp.Commands

            'Search all xxx.prb tips and its' shanklinks
            Dim pStatusBarInfo As New ClsStatusBarInfo(AsyncWorker)
            ' Drives ProgressBarOne by value, and is also handed to GetWrappedTips for its own
            ' reporting.
            With pStatusBarInfo
                .PGBMaximum = wLoadProbes.Count
                .Value = 0
                .ForProgressbar = ClsStatusBarInfo.ENUM_PROGRESSBAR.ProgressBarOne
            End With
            ' A second object drives the status bar progress bar, with text such as "2 of 5".
            Dim pStatusBarInfoProgressBar As New ClsStatusBarInfo(AsyncWorker)
            With pStatusBarInfoProgressBar
                .ForProgressbar = ClsStatusBarInfo.ENUM_PROGRESSBAR.StatusBarProgressbar
                .ProgressbarOne.Maximum = wLoadProbes.Count
                .ProgressbarOne.Visibility = Visibility.Visible
            End With
            Dim ShankTipsLoadText As String = "Search Shank Tips for"
            If IsUpdateTipsImmediately Then
                ShankTipsLoadText = "Compute Shank Tips for"
            End If
            For Each wLoadProbeCommand In wLoadProbes
                ' Gives a 1-based position; the second of three entries gives 2, shown as "2 of
                ' 3". IndexOf finds the first equal element, so equal entries would report the
                ' earlier position.
                Dim iCnt As Integer = wLoadProbes.IndexOf(wLoadProbeCommand) + 1

                With pStatusBarInfo
                    .Value = iCnt
                    .AnyKindOfObject = wLoadProbeCommand.FileName
                End With
                AsyncWorker.ReportProgress(iCnt, pStatusBarInfo)

                With pStatusBarInfoProgressBar
                    .Message = $"{ShankTipsLoadText} {wLoadProbeCommand.FileName}..."
                    .ProgressbarOne.Text = $"{iCnt} of {wLoadProbes.Count}"
                    .ProgressbarOne.Value = iCnt
                    .AnyKindOfObject = wLoadProbeCommand.FileName
                End With
                AsyncWorker.ReportProgress(iCnt, pStatusBarInfoProgressBar)

                'Check and open probes of commands
                cCommands.InsertionPointAfter(wLoadProbeCommand.Command)
                ' The insertion point moves to the end and a new command is appended there with
                ' the probe file name, which makes the probe reachable through Pp.Probes by that
                ' name.
                If wLoadProbeCommand.ToggleArmEnvironment Then
                    cCommands.InsertionPointAfter(cCommands.LastCommand)
                    Dim cArm As PCDLRN.Command = cCommands.Add(CType(61, PCDLRN.OBTYPE), True)
                    cArm.LoadProbeCommand.FileName = wLoadProbeCommand.FileName
                    ' Must be re-read here because the previous pass's CancelChanges released the
                    ' old COM collection.
                    Me.Probes = Me.Pp.Probes
                    Dim probe As probe = Me.Pp.Probes.Item(wLoadProbeCommand.FileName)
                    Dim wProbe As New ClsProbeWrapper(probe, wLoadProbeCommand)
                    ' MyBase.Add raises the collection-changed notification for bound views.
                    MyBase.Add(wProbe)
                    _wProbeList.Add(wProbe)
                    wProbe.wTips = wProbe.GetWrappedTips(probe.Tips, pStatusBarInfo)
                    ' Shank tips are computed only when the flag is set and the wrapper reports
                    ' tips to update, and they run on the same worker.
                    If IsUpdateTipsImmediately AndAlso wProbe.IsPresentShankTipsToUpdate Then
                        wProbe.bwAsync_DoWork_ComputeShankTips(Me.AsyncWorker, e)
                    End If
                    ' The probe is released before the collection changes are discarded, and it
                    ' must not be used after this call.
                    ReleaseProbeObject(probe)

                    ' Discards the probe edits and releases Probes. Removing the appended command
                    ' afterwards returns the program's command list to its previous length.
                    Me.CancelChanges()
                    cArm.Remove()
                Else
                    ' Without the toggle, no command is added and no wrapper is produced; the
                    ' collection is still re-read and its changes discarded.
                    Me.Probes = Me.Pp.Probes
                    Me.CancelChanges()
                End If
            Next

            ' Hides the status bar progress bar after the last entry. Because it sits inside the
            ' Try, an exception skips this step.
            pStatusBarInfoProgressBar.ProgressBarAus(ClsStatusBarInfo.ENUM_PROGRESSBAR.StatusBarProgressbar)

        Catch ex As Exception
            MessageBox.Show(ex.Message, msg, MessageBoxButton.OK, MessageBoxImage.Warning)
        Finally
        End Try

        Return _wProbeList
    End Function
    ''' <summary>
    ''' Rebuilds tips for the wrappers already in this collection against the given part program,
    ''' which replaces Pp. Only wrappers whose load command toggles the arm environment are re-read
    ''' and returned; the others are skipped. Errors are shown in a message box, and the partial
    ''' list is returned.
    ''' </summary>
    Public Function GetWrappedTipsList(ByVal _PP As PCDLRN.PartProgram) As List(Of ClsProbeWrapper)
        Dim cWrappedTipList As New List(Of ClsProbeWrapper)
        Dim msg As String = String.Format("{0} - {1}", "ClsProbesWrapper", "GetWrappedTipsList")
        Try
            Me.Pp = _PP
            Dim cCommands As PCDLRN.Commands = Me.Pp.Commands
            Dim pStatusBarInfo As New ClsStatusBarInfo(AsyncWorker)
            Dim pStatusBarInfoBar As New ClsStatusBarInfo(AsyncWorker)
            For Each cWrappedProbes In Me
                Dim wLoadCommand As ClsLoadCommandWrapper = cWrappedProbes.wLoadCommand
                Dim iCnt As Integer = Me.IndexOf(cWrappedProbes) + 1
                With pStatusBarInfo
                    .PGBMaximum = wLoadProbes.Count
                    .Message = $"Create Tip list for {wLoadCommand.FileName} ..."
                    .Value = iCnt
                    .AnyKindOfObject = wLoadCommand.FileName
                    .ForProgressbar = ClsStatusBarInfo.ENUM_PROGRESSBAR.ProgressBarOne
                End With
                AsyncWorker.ReportProgress(iCnt, pStatusBarInfo)

                With pStatusBarInfoBar
                    .ForProgressbar = ClsStatusBarInfo.ENUM_PROGRESSBAR.StatusBarProgressbar
                    .ProgressbarOne.Visibility = Visibility.Visible
                    .ProgressbarOne.Maximum = MyBase.Count
                    .ProgressbarOne.Value = iCnt
                    .ProgressbarOne.Text = $"{iCnt} of {MyBase.Count}"
                    .Message = $"Create Tip list for {wLoadCommand.FileName} ..."
                End With
                ' Reports through the status object's own worker.
                pStatusBarInfoBar.AsyncWorker.ReportProgress(iCnt, pStatusBarInfoBar)

                'Check and open probes of commands
                cCommands.InsertionPointAfter(wLoadCommand.Command)
                If wLoadCommand.ToggleArmEnvironment Then
                    cCommands.InsertionPointAfter(cCommands.LastCommand)
                    Dim cArm As PCDLRN.Command = cCommands.Add(CType(61, PCDLRN.OBTYPE), True)
                    cArm.LoadProbeCommand.FileName = wLoadCommand.FileName
                    Me.Probes = Me.Pp.Probes
                    Dim probe As probe = Me.Pp.Probes.Item(wLoadCommand.FileName)
                    ' The tips are replaced on the existing wrapper, so both this collection and
                    ' the returned list see the new tips.
                    cWrappedProbes.wTips = cWrappedProbes.GetWrappedTips(probe.Tips, pStatusBarInfo)
                    cWrappedTipList.Add(cWrappedProbes)

                    ReleaseProbeObject(probe)

                    CancelChanges()
                    cArm.Remove()
                Else
                    Me.Probes = Me.Pp.Probes
                    CancelChanges()
                End If
            Next
            pStatusBarInfoBar.ProgressBarAus(ClsStatusBarInfo.ENUM_PROGRESSBAR.StatusBarProgressbar)
        Catch ex As Exception
            MessageBox.Show(ex.Message, msg, MessageBoxButton.OK, MessageBoxImage.Warning)
        Finally
        End Try
        Return cWrappedTipList
    End Function
    ''' <summary>
    ''' The Integer count is converted to text, for example "3". If Probes is Nothing or the COM
    ''' call fails, the base type's text is returned instead.
    ''' </summary>
    Public Overrides Function ToString() As String
        Try
            Return Me.Probes.Count
        Catch ex As Exception
            Return MyBase.ToString()
        End Try
    End Function

    ''' <summary>
    ''' Releases the current Probes COM object completely, then forces full generation-2 collections
    ''' and waits for finalizers so that released wrappers are cleaned up. Success is then checked
    ''' by reading Visible. Its getter returns False when the released object can no longer be read,
    ''' so only a still-readable, visible collection counts as failure. Returns False after showing
    ''' a message box whenever anything throws.
    ''' </summary>
    Function ReleaseProbesObject() As Boolean
        ReleaseProbesObject = False
        Dim strFunc As String = String.Format("{0} - {1}()", "ClsProbesWrapper", "ReleaseProbesObject")
        Try
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(Me.Probes)
            GC.Collect(2)
            GC.Collect(2, GCCollectionMode.Forced, True)
            GC.WaitForPendingFinalizers()
            If Me.Visible Then
                'Der Fehler wurde nicht behoben'
                Throw New Exception("Something went wrong.")
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, strFunc, MessageBoxButton.OK, MessageBoxImage.Warning)
        Finally
        End Try

    End Function
    ''' <summary>
    ''' Applies the same release and forced collection to a single probe. Returns True when these
    ''' steps finish, or False with a message box when they throw.
    ''' </summary>
    Public Function ReleaseProbeObject(ByRef _Probe As PCDLRN.probe) As Boolean
        ReleaseProbeObject = False
        Dim strFunc As String = String.Format("{0} - {1}()", "ClsProbesWrapper", "ReleaseProbeObject")
        Try
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(_Probe)
            GC.Collect(2)
            GC.Collect(2, GCCollectionMode.Forced, True)
            GC.WaitForPendingFinalizers()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, strFunc, MessageBoxButton.OK, MessageBoxImage.Warning)
        Finally
        End Try
    End Function

#End Region ' Interface Methods

#Region " Interface IProbes "
    ''' <summary>
    ''' Pass-through member; when Probes is Nothing, a NullReferenceException reaches the caller.
    ''' </summary>
    Public ReadOnly Property Application() As PCDLRN.Application Implements IProbes.Application
        <DebuggerStepThrough>
        Get
            Return Probes.Application
        End Get
    End Property
    Public ReadOnly Property Count() As Integer Implements IProbes.Count
        <DebuggerStepThrough>
        Get
            Return Probes.Count
        End Get
    End Property
    Public ReadOnly Property Parent() As PCDLRN.PartProgram Implements IProbes.Parent
        <DebuggerStepThrough>
        Get
            Return Probes.Parent
        End Get
    End Property
    Public Property NewEnum() As Object Implements IProbes.NewEnum
        <DebuggerStepThrough>
        Get
            Return Probes.NewEnum
        End Get
        Set(ByVal value As Object)
            Probes.NewEnum = value
        End Set
    End Property
    ''' <summary>
    ''' The getter and setter both swallow COM errors, and the getter then reports False, which
    ''' ReleaseProbesObject relies on.
    ''' </summary>
    Public Property Visible() As Boolean Implements IProbes.Visible
        <DebuggerStepThrough>
        Get
            Dim _RetVal As Boolean
            Try
                _RetVal = Probes.Visible
            Catch ex As Exception
                _RetVal = False
            End Try
            Return _RetVal
        End Get
        Set(ByVal value As Boolean)
            Try
                Probes.Visible = value
            Catch ex As Exception
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Passes the file name on and returns the Boolean given back by Probes.Add.
    ''' </summary>
    Public Function Add(ByVal FileName As String) As Boolean Implements IProbes.Add
        Return Probes.Add(FileName)
    End Function
    Public Function Item(ByVal NameorNum As Object) As PCDLRN.probe Implements IProbes.Item
        Return Probes.Item(NameorNum)
    End Function
    ''' <summary>
    ''' Does nothing when Probes is Nothing. Otherwise it commits the changes and releases the
    ''' collection, so Probes must be reassigned before its next use.
    ''' </summary>
    Public Sub SaveChanges() Implements IProbes.SaveChanges
        Dim strFunc As String = String.Format("{0} - {1}()", "ClsProbesWrapper", "SaveChanges")
        Try
            If Me.Probes Is Nothing Then Exit Sub
            Probes.SaveChanges()
            If Not ReleaseProbesObject() Then
                Throw New Exception("Something went wrong.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, strFunc, MessageBoxButton.OK, MessageBoxImage.Warning)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Same as SaveChanges but discards the changes; both list methods call it once per loop pass.
    ''' </summary>
    Public Sub CancelChanges() Implements IProbes.CancelChanges
        Dim strFunc As String = String.Format("{0} - {1}()", "ClsProbesWrapper", "CancelChanges")
        Try
            If Me.Probes Is Nothing Then Exit Sub
            Probes.CancelChanges()
            If Not ReleaseProbesObject() Then
                Throw New Exception("Something went wrong.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, strFunc, MessageBoxButton.OK, MessageBoxImage.Warning)
        Finally
        End Try
    End Sub
    ''' <summary>
    ''' Forwards to the hidden _Item member of the wrapped collection.
    ''' </summary>
    Public Function _Item(ByVal NameorNum As Object) As PCDLRN.probe Implements IProbes._Item
        Return Probes._Item(NameorNum)
    End Function
    Public Sub SaveChangesAndCloseDialog() Implements IProbes.SaveChangesAndCloseDialog
    End Sub
#End Region ' Interface IProbes
End Class
