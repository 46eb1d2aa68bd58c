' Wraps one PCDLRN probe COM object for WPF binding and implements the PCDLRN probe interface.
' Most interface members forward to the wrapped object, but the name, paths, connection count and
' wrist-map flag are copied at construction so they stay readable after that object is released.
' The tip wrapper collection set by GetWrappedTips feeds views that are rebuilt on every read:
' calibrated, uncalibrated and selected tips, plus the shank tips whose wID is a calibrated tip's
' wID with its tip number raised by 5. The calibrate-shank command opens the probe dialog through
' the linked ClsLoadCommandWrapper and runs a BackgroundWorker that computes each shank tip from
' its partner, saves the probe file when anything changed and releases the COM objects. The
' completion handler then closes the dialog and refreshes the bound lists through PropertyChanged.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data
Imports Common.BasisKlassen
Imports Common.CommonEnumerations
Imports Common.Helper
Imports Common.Helper.nRelayCommand

Public Class ClsProbeWrapper
    Implements PCDLRN.probe, INotifyPropertyChanged

#Region "ClsProbeWrapper Constructor"
    ''' <summary>
    ''' Progress reporter handed in by GetWrappedTips and passed on to the ClsTipsWrapper it builds.
    ''' </summary>
    Private StatusBarInfo As ClsStatusBarInfo
    ''' <summary>
    ''' Copies the plain values out of the COM probe right away, so Name, FullName, Path,
    ''' ConnectionCount, UseWristMap and ToString keep working after the worker releases Probe and
    ''' sets it to Nothing. Any COM failure is shown in a message box instead of being thrown, which
    ''' can leave the object partly filled.
    ''' </summary>
    Public Sub New(ByRef _Probe As PCDLRN.probe)
        Dim METHODNAME As String = String.Format(CultureInfo.CurrentCulture, "{0} - {1}", "ClsProbeWrapper", "Sub New()")
        Try
            Probe = _Probe
            ' The probe's parent collection is kept because saving goes through Probes.SaveChanges
            ' and the part program is reached through Probes.Parent.
            Probes = _Probe.Parent
            _Name = Probe.Name
            _FullName = Probe.FullName
            _Path = Probe.Path
            _ConnectionCount = Probe.ConnectionCount
            _UseWristMap = Probe.UseWristMap

        Catch ex As Exception
            MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

    End Sub
    ''' <summary>
    ''' Same as the first constructor, but it also links this wrapper and the load command both ways
    ''' before reading the probe. If _wLoadCommand is Nothing, the assignment on the next line
    ''' throws, the message box is shown, and no probe fields are filled.
    ''' </summary>
    Public Sub New(ByRef _Probe As PCDLRN.probe, _wLoadCommand As ClsLoadCommandWrapper)
        Dim METHODNAME As String = String.Format(CultureInfo.CurrentCulture, "{0} - {1}", "ClsProbeWrapper", "Sub New()")
        Try
            wLoadCommand = _wLoadCommand
            ' The load command gets a back reference to this wrapper, so code holding the load
            ' command can reach the probe wrapper.
            wLoadCommand.wProbe = Me
            Probe = _Probe
            Probes = _Probe.Parent
            _Name = Probe.Name
            _FullName = Probe.FullName
            _Path = Probe.Path
            _ConnectionCount = Probe.ConnectionCount
            _UseWristMap = Probe.UseWristMap

        Catch ex As Exception
            MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

    End Sub

#End Region

#Region "Public Property "

#Region "Property wLoadCommand"
    ''' <summary>
    ''' Load command that owns the probe dialog. The open and close commands and the worker
    ''' completion handler call through it, and Command_CalibrateShankAllTips replaces it with the
    ''' command parameter.
    ''' </summary>
    Public Property wLoadCommand() As ClsLoadCommandWrapper
        Get
            Return _wLoadCommand
        End Get
        Set(ByVal value As ClsLoadCommandWrapper)
            _wLoadCommand = value
        End Set
    End Property
    Private _wLoadCommand As ClsLoadCommandWrapper

#End Region

    Public Property Probe As PCDLRN.probe
        Get
            Return _Probe
        End Get
        Set(value As PCDLRN.probe)
            _Probe = value
        End Set
    End Property
    Private _Probe As PCDLRN.probe

    ''' <summary>
    ''' Probe collection of the part program; it is the object whose SaveChanges writes the probe
    ''' file.
    ''' </summary>
    Public Property Probes As PCDLRN.Probes
        Get
            Return _Probes
        End Get
        Set(value As PCDLRN.Probes)
            _Probes = value
        End Set
    End Property
    Private _Probes As PCDLRN.Probes

    ''' <summary>
    ''' Part program reached as the parent of Probes; it throws if Probes is Nothing.
    ''' </summary>
    Public ReadOnly Property Pp As PCDLRN.PartProgram
        Get
            Return Probes.Parent
        End Get
    End Property

    ''' <summary>
    ''' Command list of the part program, used by Command_SaveChanges to append a LOAD_PROBE command
    ''' and by the worker to inspect the current command.
    ''' </summary>
    Public ReadOnly Property Cmds As PCDLRN.Commands
        Get
            Return Pp.Commands
        End Get
    End Property
    ''' <summary>
    ''' One row per probe connection: the 1-based connection index with its connection and component
    ''' descriptions, as filled by GetTipComponentList.
    ''' </summary>
    Public Class TipComponent
        Public Property I() As Integer
        Public Property ConnectionDescription() As String
        Public Property ComponentDescription() As String
        Public Overrides Function ToString() As String
            Return String.Format("{0} - {1} - {2}", Me.I, Me.ConnectionDescription, Me.ComponentDescription)
        End Function
    End Class

    ''' <summary>
    ''' Always Collapsed, so any element bound to it stays hidden.
    ''' </summary>
    Public ReadOnly Property DebugOnlyVisibilty As System.Windows.Visibility
        Get
            Return Windows.Visibility.Collapsed
        End Get
    End Property
    ''' <summary>
    ''' Holds the uncalibrated tips and is overwritten each time UncalibratedTipsListCollectionView
    ''' is read.
    ''' </summary>
    Public Property UncalibratedTipList As New List(Of ClsTipWrapper)

    ''' <summary>
    ''' Holds the calibrated tips and is overwritten each time CalibratedTipsListCollectionView is
    ''' read, including the read made inside ShankTipsToUpdateListCollectionView.
    ''' </summary>
    Public Property CalibratedTipList As New List(Of ClsTipWrapper)

    ''' <summary>
    ''' Wrapped tips of the probe. Every tip view below reads from it, so it must be set (by
    ''' GetWrappedTips) before any of them is read.
    ''' </summary>
    Public Property wTips() As ClsTipsWrapper
        Get
            Return _wTips
        End Get
        Set(ByVal value As ClsTipsWrapper)
            _wTips = value
        End Set
    End Property
    Private _wTips As ClsTipsWrapper

    ''' <summary>
    ''' Setting True also moves StatusShankTipsToUpdate to PROBE_HAS_TIPS_TO_UPDATE. Setting False
    ''' leaves the status as it was, so a status of PROBE_UPDATE_DONE survives a later reset to
    ''' False.
    ''' </summary>
    Public Property IsPresentShankTipsToUpdate() As Boolean
        Get
            Return _IsPresentShankTipsToUpdate
        End Get
        Set(ByVal value As Boolean)
            _IsPresentShankTipsToUpdate = value
            If (value) Then _
                StatusShankTipsToUpdate = ENUM_PROBE_CALCSHANKTIP_STATUS.PROBE_HAS_TIPS_TO_UPDATE
            OnPropertyChanged("IsPresentShankTipsToUpdate")
        End Set
    End Property
    Private _IsPresentShankTipsToUpdate As Boolean

    ''' <summary>
    ''' Shank tip status shown to the UI. It starts as PROBE_UPDATE_NOT_DONE, becomes
    ''' PROBE_UPDATE_DONE when the worker completes, and becomes PROBE_HAS_TIPS_TO_UPDATE whenever
    ''' IsPresentShankTipsToUpdate is set True.
    ''' </summary>
    Public Property StatusShankTipsToUpdate() As ENUM_PROBE_CALCSHANKTIP_STATUS
        Get
            Return _StatusShankTipsToUpdate
        End Get
        Set(ByVal value As ENUM_PROBE_CALCSHANKTIP_STATUS)
            _StatusShankTipsToUpdate = value
            OnPropertyChanged("StatusShankTipsToUpdate")
        End Set
    End Property
    Private _StatusShankTipsToUpdate As ENUM_PROBE_CALCSHANKTIP_STATUS = ENUM_PROBE_CALCSHANKTIP_STATUS.PROBE_UPDATE_NOT_DONE

    ''' <summary>
    ''' Builds a new collection on each read. Enumerable.OrderBy is a stable sort, so the second
    ''' OrderBy sorts by wA and keeps ties in wTipNum order; for example, tips (wA 90, tip 2), (wA
    ''' 0, tip 5) and (wA 0, tip 1) come out as (0,1), (0,5), (90,2).
    ''' </summary>
    Public ReadOnly Property wTipListCollection() As ObservableCollection(Of ClsTipWrapper)
        Get
            Return New ObservableCollection(Of ClsTipWrapper)(wTips.WrappedTipList.OrderBy(Function(x) x.wTipNum).OrderBy(Function(x) x.wA).ToList())
        End Get
    End Property
    ''' <summary>
    ''' The getter re-sorts and re-filters UncalibratedTipList the same way as wTipListCollection.
    ''' The setter ignores its value and only raises the change notification, so a binding that
    ''' writes here just makes the view re-read the getter.
    ''' </summary>
    Public Property UncalibratedTipCollection() As ObservableCollection(Of ClsTipWrapper)
        Get
            Return New ObservableCollection(Of ClsTipWrapper) _
                                               (UncalibratedTipList.OrderBy(Function(x) x.wTipNum).OrderBy(Function(x) x.wA).Where(Function(x) x.IsCalibrated = False).ToList _
                                               ())
        End Get
        Set(ByVal value As ObservableCollection(Of ClsTipWrapper))
            OnPropertyChanged("UncalibratedTipCollection")
        End Set
    End Property

    ''' <summary>
    ''' Refreshes UncalibratedTipList from the full sorted tip list first, because
    ''' UncalibratedTipCollection reads that list. Each read returns a new view, so the current item
    ''' and any sort or filter set on an earlier view are not carried over.
    ''' </summary>
    Public ReadOnly Property UncalibratedTipsListCollectionView() As ListCollectionView
        Get
            UncalibratedTipList = wTipListCollection.Where(Function(x) x.IsCalibrated = False).ToList
            Return New ListCollectionView(UncalibratedTipCollection)
        End Get
    End Property
    ''' <summary>
    ''' Pairs each calibrated tip with the tip whose wID is the calibrated wID with the first
    ''' occurrence of its tip number text replaced by that number plus 5. For example, tip number 3
    ''' with a wID such as "T3A0B0" is paired with the wID "T8A0B0", and the pair tip is listed only
    ''' when IsUpdateNeccessary reports that it must be recomputed from the calibrated tip.
    ''' </summary>
    Public ReadOnly Property ShankTipsToUpdateListCollectionView() As ListCollectionView
        Get
            Dim _ListCollectionView As ListCollectionView = Nothing
            Dim METHODNAME As String = String.Format("{0} - {1}", "ClsProbeWrapper", "ShankTipsToUpdateListCollectionView")
            Try
                Dim ShankTipsToUpdateList As New List(Of ClsTipWrapper)
                ' Reading CalibratedTipsListCollectionView here also rewrites CalibratedTipList as
                ' a side effect.
                For Each Tip As ClsTipWrapper In Me.CalibratedTipsListCollectionView
                    ' The pattern is the tip number's decimal text, and Replace with a count of 1
                    ' changes only its first match in the wID, wherever that match falls.
                    Dim Regex_TipNum As New Text.RegularExpressions.Regex(Tip.wTipNum.ToString)
                    ' SingleOrDefault gives Nothing when no tip has the derived wID. It throws
                    ' when two or more tips share it, and then the catch shows a message and the
                    ' property returns Nothing.
                    Dim wTip1 As ClsTipWrapper = (From x In Me.wTipListCollection
                                                  Where x.wID = Regex_TipNum.Replace(Tip.wID, (Tip.wTipNum + 5).ToString, 1)).SingleOrDefault
                    If Not wTip1 Is Nothing _
                        AndAlso _
                        wTip1.IsUpdateNeccessary(Tip) = True Then _
                            ShankTipsToUpdateList.Add(wTip1)

                Next
                _ListCollectionView = New ListCollectionView(ShankTipsToUpdateList)
            Catch ex As Exception
                MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End Try
            ' Returns Nothing if anything above threw, so callers reading Count get an exception
            ' in that case.
            Return _ListCollectionView
        End Get
    End Property

    Private _CalibratedTipsListCollectionView As ListCollectionView
    ''' <summary>
    ''' Rebuilds CalibratedTipList from the current wrapped tips on each read and wraps it in a new
    ''' view.
    ''' </summary>
    Public ReadOnly Property CalibratedTipsListCollectionView() As ListCollectionView
        Get
            CalibratedTipList = wTipListCollection.Where(Function(x) x.IsCalibrated = True).ToList
            Return New ListCollectionView(CalibratedTipList)
        End Get
    End Property
    ''' <summary>
    ''' Tips that are both calibrated and marked IsSelected, in the same wA then wTipNum order.
    ''' </summary>
    Public ReadOnly Property SelectedCalibratedTipsListCollectionView() As ListCollectionView
        Get
            Dim wTipList As List(Of ClsTipWrapper) = _
                wTipListCollection.Where(Function(x) x.IsCalibrated = True AndAlso x.IsSelected = True).ToList
            Return New ListCollectionView(wTipList)
        End Get
    End Property
    ''' <summary>
    ''' All tips marked IsSelected, whether calibrated or not, in the same order as
    ''' wTipListCollection.
    ''' </summary>
    Public ReadOnly Property SelectedTipsListCollectionView() As ListCollectionView
        Get
            Dim wTipList As List(Of ClsTipWrapper) = wTipListCollection.Where(Function(x) x.IsSelected = True).ToList
            Return New ListCollectionView(wTipList)
        End Get
    End Property

    Public Event ShankTipsToUpdate_Event()
    Public Property IsSelected As Boolean
        Get
            Return _IsSelected
        End Get
        Set(value As Boolean)
            _IsSelected = value
            OnPropertyChanged("IsSelected")
        End Set
    End Property
    Private _IsSelected As Boolean

    ''' <summary>
    ''' Set True by the worker when CalcShankTip reports a change. It decides whether the worker and
    ''' completion handler save the probe file, and it is the CanExecute condition of
    ''' Command_SaveChanges.
    ''' </summary>
    Public Property ProbeFileHasChanges As Boolean = False
#End Region

#Region "Public Function"
    ''' <summary>
    ''' Tells bindings to re-read the four tip views, then recomputes the shank flag from a fresh
    ''' read of ShankTipsToUpdateListCollectionView. Resetting the flag to False first means it ends
    ''' True only when pairs still need updating, and in that case the status goes back to
    ''' PROBE_HAS_TIPS_TO_UPDATE even right after the worker set PROBE_UPDATE_DONE.
    ''' </summary>
    Public Sub UpdateUILists()
        Dim METHODNAME As String = String.Format("{0} - {1}", "ClsProbeWrapper", "UpdateUILists")
        Try
            OnPropertyChanged("UncalibratedTipsListCollectionView")
            OnPropertyChanged("CalibratedTipsListCollectionView")
            OnPropertyChanged("SelectedCalibratedTipsListCollectionView")
            OnPropertyChanged("ShankTipsToUpdateListCollectionView")
            IsPresentShankTipsToUpdate = False
            If (Me.ShankTipsToUpdateListCollectionView.Count > 0) Then _
                Me.IsPresentShankTipsToUpdate = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one TipComponent per connection, numbered from 1 up to ConnectionCount inclusive; a
    ''' count of 0 gives an empty list. A failure shows a message and returns the rows built so far.
    ''' </summary>
    Public Function GetTipComponentList() As List(Of TipComponent)
        Dim METHODNAME As String = String.Format("{0} - {1}", "ClsProbeWrapper", "GetTipComponentList")
        Dim TipComponentList As New List(Of TipComponent)
        Try
            For I = 1 To ConnectionCount
                TipComponentList.Add( _
                    New TipComponent With {.I = I, .ComponentDescription = ComponentDescription(I), .ConnectionDescription = ConnectionDescription(I)})
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
        Return TipComponentList
    End Function

    ''' <summary>
    ''' Wraps the PCDLRN tip collection, stores it in wTips and recomputes the shank flag from the
    ''' new tips. The caller's Tips object is then fully released, so the caller must not use it
    ''' afterwards. Returns Nothing if the wrapper constructor fails, or the wrapper if a later step
    ''' fails.
    ''' </summary>
    Public Function GetWrappedTips(ByRef _Tips As PCDLRN.Tips, _StatusBarInfo As ClsStatusBarInfo) As ClsTipsWrapper
        Dim METHODNAME As String = String.Format("{0} - {1}", "ClsProbeWrapper", "GetWrappedTips")
        Dim tmpTipsWrapper As ClsTipsWrapper = Nothing
        Try
            Me.StatusBarInfo = _StatusBarInfo

            tmpTipsWrapper = New ClsTipsWrapper(_Tips, StatusBarInfo)
            ' Hides every progress bar after the wrapper constructor has finished reporting on
            ' StatusBarInfo.
            StatusBarInfo.ProgressBarAus(ClsStatusBarInfo.ENUM_PROGRESSBAR.IProgressBarAll)

            ' 2015-04-24
            Me.IsPresentShankTipsToUpdate = False
            ' wTips must be set before the shank view is read, since that view and the views it
            ' uses all start from wTips.
            Me.wTips = tmpTipsWrapper
            If (Me.ShankTipsToUpdateListCollectionView.Count > 0) Then _
                Me.IsPresentShankTipsToUpdate = True

            ' FinalReleaseComObject drops every reference this runtime wrapper holds on the tips
            ' object. The forced, blocking generation 2 collections and the wait for finalizers
            ' then let any remaining COM wrappers be released right away.
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(_Tips)
            GC.Collect(2)
            GC.Collect(2, GCCollectionMode.Forced, True)
            System.GC.WaitForPendingFinalizers()
        Catch ex As Exception
            MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
        Return tmpTipsWrapper
    End Function

    ''' <summary>
    ''' Refreshes the part and saves the probe collection, returning True once SaveChanges has
    ''' returned. It then fully releases the Probes COM object, so Probes must not be used
    ''' afterwards. A failure in that release is still shown but does not change the True result,
    ''' and _FileName is only used for the lookup.
    ''' </summary>
    Public Function SaveChanges(_FileName As String) As Boolean
        Dim METHODNAME As String = String.Format("{0} - {1}", "ClsProbeWrapper", "SaveChanges")
        Dim tmp As Boolean = False
        Try

            ' Wichtig sonst speichert er die DRO.prb und nicht die Probe.prb Datei
            Dim P As PCDLRN.probe = Me.Probe.Parent.Item(Me.Name)
            Dim dd As PCDLRN.probe = Me.Probe.Parent.Item(_FileName)

            ' The part is refreshed before the probe collection is written.
            Me.Probes.Parent.RefreshPart()

            Me.Probes.SaveChanges()
            tmp = True

            ' FinalReleaseComObject returns the remaining reference count of the runtime wrapper;
            ' the collection and finalizer wait only run once it has reached 0.
            If (System.Runtime.InteropServices.Marshal.FinalReleaseComObject(Me.Probes) = 0) Then
                GC.Collect(2)
                System.GC.WaitForPendingFinalizers()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
        Return tmp
    End Function

    Private i_AsyncWorker As BackgroundWorker
    ''' <summary>
    ''' Runs the shank tip computation on a new BackgroundWorker and does not return until the
    ''' worker has finished. The handlers are attached before the start so that progress and
    ''' completion events are received.
    ''' </summary>
    Public Sub ComputeShankTips_FromBackgroundWorker()
        Dim METHODNAME As String = String.Format("{0} - {1}", "ClsProbeWrapper", "ComputeShankTips_FromBackgroundWorker")
        Try
            Me.i_AsyncWorker = New BackgroundWorker


            AddHandler Me.i_AsyncWorker.ProgressChanged, AddressOf Me.bwAsync_ProgressChanged_ComputeShankTips
            AddHandler Me.i_AsyncWorker.RunWorkerCompleted, AddressOf Me.bwAsync_RunWorkerCompleted_ComputeShankTips
            AddHandler Me.i_AsyncWorker.DoWork, AddressOf Me.bwAsync_DoWork_ComputeShankTips

            Me.i_AsyncWorker.WorkerReportsProgress = True
            Me.i_AsyncWorker.WorkerSupportsCancellation = True
            ' The worker was created just above, so IsBusy is False here and the worker is always
            ' started.
            If Me.i_AsyncWorker.IsBusy Then
                Me.i_AsyncWorker.CancelAsync()
            Else
                Me.i_AsyncWorker.RunWorkerAsync()
            End If

            ' Blocks the caller while still processing queued window messages through DoEvents.
            ' Because of the 10 ms sleep, the loop checks about 100 times a second whether the
            ' worker has finished.
            While (Me.i_AsyncWorker.IsBusy)
                System.Windows.Forms.Application.DoEvents()
                System.Threading.Thread.Sleep(10)
            End While
        Catch ex As Exception
            MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Worker body. For every shank tip that needs an update, it binds the live COM tips of that
    ''' tip and of its calibrated partner (the wID with the tip number lowered by 5, the reverse of
    ''' the +5 pairing) and calls CalcShankTip. It saves the probe collection once if any tip
    ''' changed, then releases the tips and the probe and sets Probe to Nothing. Exceptions are
    ''' shown and rethrown, so RunWorkerCompleted receives them in e.Error.
    ''' </summary>
    Public Sub bwAsync_DoWork_ComputeShankTips(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim METHODNAME As String = String.Format("{0} - {1}", "ClsProbeWrapper", "bwAsync_DoWork_ComputeShankTips")
        Try
            Trace.WriteLine(METHODNAME)

            Dim worker As ComponentModel.BackgroundWorker = TryCast(sender, BackgroundWorker)
            ' The list is copied once up front, so the computation does not see tips that change
            ' while the loop runs.
            Dim TipsToUpdateList As List(Of ClsTipWrapper) = Me.ShankTipsToUpdateListCollectionView.Cast(Of ClsTipWrapper).ToList

            ' Status object bound to this worker; each ReportProgress sends it along so the
            ' progress handler gets the message and bar values.
            Dim tmpStatusBarInfo As New ClsStatusBarInfo(worker)
            tmpStatusBarInfo.HasAllDefined = True
            tmpStatusBarInfo.Message = String.Format("Calc Shank Tips for probe {0}", Me.Name)
            tmpStatusBarInfo.ForProgressbar = ClsStatusBarInfo.ENUM_PROGRESSBAR.IProgressBarTwo
            tmpStatusBarInfo.ProgressbarTwo.Maximum = TipsToUpdateList.Count
            tmpStatusBarInfo.ProgressbarTwo.Visibility = Windows.Visibility.Visible

            For Each TipToUpdate As ClsTipWrapper In TipsToUpdateList
                ' 1-based position in the list, used both as the value of progress bar two and as
                ' the reported progress; with 4 tips the values run 1, 2, 3, 4 against a maximum
                ' of 4.
                Dim i As Integer = TipsToUpdateList.IndexOf(TipToUpdate) + 1
                tmpStatusBarInfo.ProgressbarTwo.Text = TipToUpdate.wID
                tmpStatusBarInfo.ProgressbarTwo.Value = i
                worker.ReportProgress(i, tmpStatusBarInfo)

                ' The wrapper's Tip is pointed at the live COM tip fetched by wID before
                ' CalcShankTip reads it, and that COM tip is fully released at the end of the
                ' pass.
                Dim CalibratedTip As PCDLRN.Tip = Me.Probe.Tips.item(TipToUpdate.wID)
                TipToUpdate.Tip = CalibratedTip

                Dim Regex_TipNum As New Text.RegularExpressions.Regex(TipToUpdate.wTipNum.ToString)
                Dim wTip1 As ClsTipWrapper = (From x In Me.wTips.WrappedTipList
                                              Where x.wID = Regex_TipNum.Replace(TipToUpdate.wID, (TipToUpdate.wTipNum - 5).ToString, 1)).SingleOrDefault
                If Not wTip1 Is Nothing Then
                    Dim Tip1 As PCDLRN.Tip = Me.Probe.Tips.item(wTip1.wID)
                    wTip1.Tip = Tip1

                    ' CalcShankTip returns True when it changed the shank tip, which marks the
                    ' probe file for saving; the partner's COM tip is released right after.
                    If TipToUpdate.CalcShankTip(wTip1, Me.UseWristMap) = True Then _
                        Me.ProbeFileHasChanges = True
                    System.Runtime.InteropServices.Marshal.FinalReleaseComObject(Tip1)
                End If
                System.Runtime.InteropServices.Marshal.FinalReleaseComObject(CalibratedTip)
            Next

            tmpStatusBarInfo.ProgressBarAus(ClsStatusBarInfo.ENUM_PROGRESSBAR.IProgressBarTwo)
            tmpStatusBarInfo.ForProgressbar = ClsStatusBarInfo.ENUM_PROGRESSBAR.IProgressBarOne
            Trace.WriteLine(String.Format("{0} - {1}={2}", METHODNAME, "ProbeFileHasChanges", Me.ProbeFileHasChanges))
            ' Saving happens here on the worker thread, and again in the completion handler while
            ' ProbeFileHasChanges is still True.
            If (Me.ProbeFileHasChanges = True) Then

                tmpStatusBarInfo.Message = String.Format("Save changes for probe {0}", Me.Name)
                worker.ReportProgress(0, tmpStatusBarInfo)
                Me.Probes.SaveChanges()
                Trace.WriteLine(String.Format("{0} - {1}", METHODNAME, "SaveChanges"))
                'debug>
                Dim tmpCmd As New ClsCommandWrapper(Me.Cmds.CurrentCommand)
                ' Removes the current command of the part program when the command wrapper reports
                ' it as an active-tip command.
                If tmpCmd.IsActiveTip Then Me.Cmds.CurrentCommand.Remove()
                'debug<
            End If
            tmpStatusBarInfo.Message = String.Format("FinalReleaseComObject tips for probe {0}", Me.Name)
            worker.ReportProgress(0, tmpStatusBarInfo)
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(Me.Probe.Tips)

            tmpStatusBarInfo.Message = String.Format("FinalReleaseComObject probe {0}", Me.Name)
            worker.ReportProgress(0, tmpStatusBarInfo)
            ' The probe is released last, after its tips, and then set to Nothing. From here on
            ' only the cached members of this wrapper work; forwarding members such as Qualify
            ' throw, and Tips returns Nothing.
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(Me.Probe)
            Me.Probe = Nothing

            GC.Collect(2)
            System.GC.WaitForPendingFinalizers()
        Catch ex As Exception
            MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs when the worker ends. An error from DoWork is shown here (after DoWork has already
    ''' shown it once), and a cancellation breaks into an attached debugger. On success it releases
    ''' the probe only if it is still set, saves again when changes were made, closes the probe
    ''' dialog, marks the status as done and refreshes the lists.
    ''' </summary>
    Private Sub bwAsync_RunWorkerCompleted_ComputeShankTips(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Dim METHODNAME = String.Format("{0} - {1}", "ClsProbeWrapper", "bwAsync_RunWorkerCompleted_ComputeShankTips")
        Try
            If e.Error IsNot Nothing Then
                MessageBox.Show(e.Error.Message)
            ElseIf e.Cancelled Then
                If Debugger.IsAttached Then Stop
            Else
                ' DoWork normally sets Probe to Nothing already, so this release is skipped in
                ' that case.
                If (Not Me.Probe Is Nothing) Then
                    System.Runtime.InteropServices.Marshal.FinalReleaseComObject(Me.Probe.Tips)
                    System.Runtime.InteropServices.Marshal.FinalReleaseComObject(Me.Probe)
                End If
                Trace.WriteLine(String.Format("{0} - {1}={2}", METHODNAME, "ProbeFileHasChanges", Me.ProbeFileHasChanges))
                If (Me.ProbeFileHasChanges = True) Then
                    Me.Probes.SaveChanges()
                    Trace.WriteLine(String.Format("{0} - {1}", METHODNAME, "SaveChanges"))
                End If

                Me.wLoadCommand.CloseProbeDialog()

                Me.StatusShankTipsToUpdate = ENUM_PROBE_CALCSHANKTIP_STATUS.PROBE_UPDATE_DONE

                ' UpdateUILists runs after the status is set to done and may set it back to
                ' PROBE_HAS_TIPS_TO_UPDATE if pairs still need updating.
                Me.UpdateUILists()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the reported progress and state and breaks into the debugger when one is attached; it
    ''' changes nothing else.
    ''' </summary>
    Private Sub bwAsync_ProgressChanged_ComputeShankTips(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        Dim METHODNAME As String = String.Format("{0} - {1}", "ClsProbeWrapper", "bwAsync_ProgressChanged_ComputeShankTips")
        Try
            Dim progressPercentage As Integer = e.ProgressPercentage
            Dim userState As Object = e.UserState
            If Debugger.IsAttached Then Debugger.Break()
        Catch ex As Exception
            MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub
#End Region

#Region "Command"

    Private _Command_OpenProbeDialog As RelayCommand
    ''' <summary>
    ''' Created on first read and then reused. It can run only while the load command is not in a
    ''' probe dialog open operation.
    ''' </summary>
    Public ReadOnly Property Command_OpenProbeDialog As RelayCommand
        Get
            If _Command_OpenProbeDialog Is Nothing Then
                _Command_OpenProbeDialog = New RelayCommand(Sub(parameter)
                                                                Dim METHODNAME As String = String.Format("{0} - {1}", "ClsProbeWrapper", "Command_OpenProbeDialog")
                                                                Try
                                                                    Me.wLoadCommand.OpenProbeDialog()
                                                                Catch ex As Exception
                                                                    MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                                End Try
                                                            End Sub, Function() Not Me.wLoadCommand.IsInProbeDialogOpenOperation)
            End If
            Return _Command_OpenProbeDialog
        End Get
    End Property

    Private _Command_CloseProbeDialog As RelayCommand
    ''' <summary>
    ''' Created on first read and then reused. It is the counterpart of the open command and can run
    ''' only while the load command is in a probe dialog open operation.
    ''' </summary>
    Public ReadOnly Property Command_CloseProbeDialog As RelayCommand
        Get
            If _Command_CloseProbeDialog Is Nothing Then
                _Command_CloseProbeDialog = New RelayCommand(Sub(parameter)
                                                                 Dim METHODNAME As String = String.Format("{0} - {1}", "ClsProbeWrapper", "Command_OpenProbeDialog")
                                                                 Try
                                                                     Me.wLoadCommand.CloseProbeDialog()
                                                                 Catch ex As Exception
                                                                     MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                                 End Try
                                                             End Sub, Function() Me.wLoadCommand.IsInProbeDialogOpenOperation)
            End If
            Return _Command_CloseProbeDialog
        End Get
    End Property

    Private _Command_CalibrateShankAllTips As RelayCommand
    ''' <summary>
    ''' Always executable. The parameter must be a ClsLoadCommandWrapper: Nothing makes the command
    ''' return silently, and any other type raises the exception below, which is shown as a message.
    ''' It opens the probe dialog, takes that dialog's probe collection, selects the probe named by
    ''' the load command's FileName, and then blocks in the worker run.
    ''' </summary>
    Public ReadOnly Property Command_CalibrateShankAllTips As RelayCommand
        Get
            If _Command_CalibrateShankAllTips Is Nothing Then
                _Command_CalibrateShankAllTips = New RelayCommand(Sub(parameter)
                                                                      Dim METHODNAME As String = _
                                                                  String.Format("{0} - {1}", "ClsProbeWrapper", "Command_CalibrateShankAllTips")
                                                                      Try
                                                                          If parameter Is Nothing Then _
                                                                              Exit Sub

                                                                          ' The parameter replaces the wrapper's current load
                                                                          ' command, so the completion handler closes the
                                                                          ' dialog on this new command.
                                                                          Me.wLoadCommand = TryCast(parameter, ClsLoadCommandWrapper)
                                                                          If Me.wLoadCommand Is Nothing Then _
                                                                              Throw New Exception("wLoadCommand Is Nothing")

                                                                          Me.wLoadCommand.OpenProbeDialog()
                                                                          Me.Probes = Me.wLoadCommand.Probes
                                                                          Dim dummyProbes As New ClsProbesWrapper(Me.Probes)
                                                                          ' Probe and Probes are replaced with the dialog's
                                                                          ' objects before the worker starts, because DoWork
                                                                          ' reads tips from Probe and saves through Probes.
                                                                          Me.Probe = Me.Probes.Item(Me.wLoadCommand.FileName)

                                                                          Me.ComputeShankTips_FromBackgroundWorker()
                                                                      Catch ex As Exception
                                                                          MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                                      End Try

                                                                  End Sub, Function() True)
            End If
            Return _Command_CalibrateShankAllTips
        End Get
    End Property

    Private _Command_SaveChanges As RelayCommand
    ''' <summary>
    ''' Enabled only while ProbeFileHasChanges is True, and it does nothing when the parameter is
    ''' Nothing. It appends a LOAD_PROBE command for this probe's cached name after the last command
    ''' of the part program, moves the insertion point past it, looks the probe up by name and saves
    ''' the probe collection.
    ''' </summary>
    Public ReadOnly Property Command_SaveChanges As RelayCommand
        Get
            If _Command_SaveChanges Is Nothing Then
                _Command_SaveChanges = New RelayCommand(Sub(parameter)
                                                            Dim METHODNAME As String = _
                                                                String.Format("{0} - {1}", "ClsProbeWrapper", "Command_SaveChanges")
                                                            Try
                                                                If parameter Is Nothing Then _
                                                                    Exit Sub
                                                                Dim LoadProbeFileName As String = parameter.ToString
                                                                ' The insertion point is moved before Add so the new
                                                                ' LOAD_PROBE command goes after the last existing
                                                                ' command.
                                                                Me.Cmds.InsertionPointAfter(Me.Cmds.LastCommand)
                                                                Dim LoadProbeCmd As PCDLRN.Command = Me.Cmds.Add(PCDLRN.OBTYPE.LOAD_PROBE, True)
                                                                LoadProbeCmd.LoadProbeCommand.FileName = Me._Name
                                                                ' ReDraw is called after the file name is set on the
                                                                ' new command.
                                                                LoadProbeCmd.ReDraw()
                                                                Me.Cmds.InsertionPointAfter(Me.Cmds.LastCommand)
                                                                Me.Probes.Item(Me.Name)
                                                                Me.Probes.SaveChanges()
                                                            Catch ex As Exception
                                                                MessageBox.Show(ex.Message, METHODNAME, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                                                            End Try
                                                        End Sub,
                                   Function() ProbeFileHasChanges)
            End If
            Return _Command_SaveChanges
        End Get
    End Property

#End Region

#Region "PropertyChanged"
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Raises PropertyChanged for one property name; UpdateUILists and the property setters use it
    ''' to make bindings re-read their values.
    ''' </summary>
    Protected Overridable Sub OnPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
#End Region

    ''' <summary>
    ''' Uses the name cached at construction, so it still works after Probe has been released.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _Name
    End Function

    Public Sub Qualify() Implements PCDLRN.IProbe.Qualify
        Probe.Qualify()
    End Sub

    Public Function Dialog() As Boolean Implements PCDLRN.IProbe.Dialog
        Return Probe.Dialog()
    End Function

    Public Function ConnectionDescription(Item As Integer) As String Implements PCDLRN.IProbe.ConnectionDescription
        Return Probe.ConnectionDescription(Item)
    End Function

    Public Function ComponentDescription(Item As Integer) As String Implements PCDLRN.IProbe.ComponentDescription
        Return Probe.ComponentDescription(Item)
    End Function

    Public Sub SelectAllTips() Implements PCDLRN.IProbe.SelectAllTips
        Probe.SelectAllTips()
    End Sub

    Public Sub ClearAllTips() Implements PCDLRN.IProbe.ClearAllTips
        Probe.ClearAllTips()
    End Sub

    Public Function Qualify2(Settings As PCDLRN.QualificationSettings) As Boolean Implements PCDLRN.IProbe.Qualify2
        Return Probe.Qualify2(Settings)
    End Function

    Public Sub ResetMeasToTheoForTips() Implements PCDLRN.IProbe.ResetMeasToTheoForTips
        Probe.ResetMeasToTheoForTips()
    End Sub


    Public ReadOnly Property Application As PCDLRN.Application Implements PCDLRN.IProbe.Application
        Get
            Return Probe.Application
        End Get
    End Property

    Private _FullName As String
    ''' <summary>
    ''' Cached at construction and not re-read from the probe.
    ''' </summary>
    Public ReadOnly Property FullName As String Implements PCDLRN.IProbe.FullName
        Get
            Return _FullName
        End Get
    End Property
    Private _Name As String
    Public ReadOnly Property Name As String Implements PCDLRN.IProbe.Name
        Get
            Return _Name
        End Get
    End Property
    ''' <summary>
    ''' Read live from Probe, unlike Probes, so it throws once Probe is Nothing.
    ''' </summary>
    Public ReadOnly Property Parent As PCDLRN.Probes Implements PCDLRN.IProbe.Parent
        Get
            Return Me.Probe.Parent
        End Get
    End Property

    Private _Path As String
    Public ReadOnly Property Path As String Implements PCDLRN.IProbe.Path
        Get
            Return _Path
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing instead of throwing once Probe has been released or was never set.
    ''' </summary>
    Public ReadOnly Property Tips As PCDLRN.Tips Implements PCDLRN.IProbe.Tips
        Get
            If (Not Me.Probe Is Nothing) Then
                Return Me.Probe.Tips
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Stored as a String and converted back to Integer by the getter.
    ''' </summary>
    Private _ConnectionCount As String
    Public ReadOnly Property ConnectionCount As Integer Implements PCDLRN.IProbe.ConnectionCount
        Get
            Return _ConnectionCount
        End Get
    End Property

    Public ReadOnly Property ComponentCount As Integer Implements PCDLRN.IProbe.ComponentCount
        Get
            Return Probe.ComponentCount
        End Get
    End Property

    Public Property ActiveComponent As Integer Implements PCDLRN.IProbe.ActiveComponent
        Get
            Return Probe.ActiveComponent
        End Get
        Set(value As Integer)
            Probe.ActiveComponent = value
        End Set
    End Property

    Public Property ActiveConnection As Integer Implements PCDLRN.IProbe.ActiveConnection
        Get
            Return Probe.ActiveConnection
        End Get
        Set(value As Integer)
            Probe.ActiveConnection = value
        End Set
    End Property

    Public ReadOnly Property QualificationSettings As PCDLRN.QualificationSettings Implements PCDLRN.IProbe.QualificationSettings
        Get
            Return Probe.QualificationSettings
        End Get
    End Property

    Private _UseWristMap As Boolean

    ''' <summary>
    ''' The get returns the cached value. The set updates the cache and, only while a probe is
    ''' attached, the live probe as well.
    ''' </summary>
    Public Property UseWristMap As Boolean Implements PCDLRN.IProbe.UseWristMap
        Get
            Return _UseWristMap
        End Get
        Set(value As Boolean)
            _UseWristMap = value
            If (Not Me.Probe Is Nothing) Then _
                Me.Probe.UseWristMap = value
        End Set
    End Property

    Public ReadOnly Property ProbeHeadType As Integer Implements PCDLRN.IProbe.ProbeHeadType
        Get
            Return Probe.ProbeHeadType
        End Get
    End Property

    Public Sub GetWristProbeInfo(ByRef minAAngle As Double, ByRef maxAAngle As Double, ByRef IncrementA As Double,
                                 ByRef minBAngle As Double, ByRef maxBAngle As Double, ByRef IncrementB As Double) Implements PCDLRN.IProbe.GetWristProbeInfo
        Probe.GetWristProbeInfo(minAAngle, maxAAngle, IncrementA, minBAngle, maxBAngle, IncrementB)
    End Sub


    Public Function FindClosestTipForFixedHead(vectorI As Double, vectorJ As Double, vectorK As Double, ballDiameter As Double, offsetX As Double, offsetY As Double, offsetZ As Double) As String Implements PCDLRN.IProbe.FindClosestTipForFixedHead
        Return Probe.FindClosestTipForFixedHead(vectorI, vectorJ, vectorK, ballDiameter, offsetX, offsetY, offsetZ)
    End Function

    ''' <summary>
    ''' The value always follows UseWristMap: Visible for wrist probes, Collapsed otherwise. A set
    ''' only raises the change notification so bindings re-read it.
    ''' </summary>
    Public Property ColumnVisibleOnlyForWrists As Windows.Visibility
        Get
            If Me.UseWristMap = True Then
                Return Windows.Visibility.Visible
            Else
                Return Windows.Visibility.Collapsed
            End If
        End Get
        Set(value As Windows.Visibility)
            _ColumnVisibleOnlyForWrists = value
            OnPropertyChanged("ColumnVisibleOnlyForWrists")
        End Set
    End Property
    Private _ColumnVisibleOnlyForWrists As Object = Windows.Visibility.Collapsed

    ''' <summary>
    ''' The inverse of ColumnVisibleOnlyForWrists, Collapsed for wrist probes and Visible otherwise,
    ''' and it raises no notification of its own.
    ''' </summary>
    Public ReadOnly Property ColumnNotVisibleForWrists As Windows.Visibility
        Get
            If Me.UseWristMap = True Then
                Return Windows.Visibility.Collapsed
            Else
                Return Windows.Visibility.Visible
            End If
        End Get
    End Property
End Class
