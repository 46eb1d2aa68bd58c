' Wraps the native vertex collection of one polyline as an ObservableCollection of point wrappers.
' The constructor picks a thread count, splits the native index range into read areas, and starts
' a BackgroundWorker. Its DoWork handler launches one thread per area, and each thread wraps its
' native points into CADPointList. The handler then joins the threads and rethrows the first
' thread exception, and the completion handler copies the list into the collection. The
' constructor pumps messages until the worker is no longer busy, and Count and Item forward to the
' native collection.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports System.Windows
Imports Datensatzbeschreibung

Imports PCDLRN
Imports Common.Helper

Imports System.Windows.Controls

Imports System.Collections.ObjectModel
Imports CommunityToolkit.Mvvm.ComponentModel
Imports CommunityToolkit.Mvvm.Input
Imports System.Diagnostics

''' <summary>
''' Dieser Wrapper ersetzt die CadPointsOnSurface-Klasse der nativen API
''' </summary>

Public Class ClsWrapperCadPointsOnSurface
    Inherits ObservableCollection(Of ClsWrapperCadPointOnSurface)
    Implements CadPointsOnSurface
#Region "Declarations"
    Private Const ConstClassName As String = "ClsWrapperCadPointsOnSurface"
    ''' <summary>
    ''' Default thread count; the constructor may overwrite this ReadOnly field and finally sets it
    ''' to 1.
    ''' </summary>
    Private ReadOnly NumThreads As Integer = 32


    ''' <summary>
    ''' Threads started by DoWork, kept so that all of them can be joined.
    ''' </summary>
    Private ThreadsList As List(Of Thread)
    ''' <summary>
    ''' One index range per thread; thread i reads the area at position i - 1.
    ''' </summary>
    Private ReadAreas As List(Of ClsReadArea)

    ''' <summary>
    ''' Counts wrapped points across the threads; it is reset at the start of DoWork.
    ''' </summary>
    Private iCount As Integer
    ''' <summary>
    ''' First exception any worker thread hit; it is set with CompareExchange so later exceptions do
    ''' not overwrite it, and DoWork rethrows it after all joins.
    ''' </summary>
    Private ThreadException As Exception
    ''' <summary>
    ''' ID of the owning polyline and prefix of every point ID.
    ''' </summary>
    Private PolyLineID As String
    ''' <summary>
    ''' Handed to each thread work object; it is separate from the event args the worker passes to
    ''' DoWork.
    ''' </summary>
    Dim _DoWorkEventArgs As New DoWorkEventArgs(Me)


    Private AsyncWorker As BackgroundWorker
    Private IsMultiThreadingEnabled As Boolean
#End Region
    ''' <summary>
    ''' Interne Instanz von CadPointsOnSurface
    ''' </summary>
    Private _CadPointsOnSurface As CadPointsOnSurface
    Public Property CadPointsOnSurface() As CadPointsOnSurface
        Get
            Return _CadPointsOnSurface
        End Get
        Set(ByVal value As CadPointsOnSurface)
            _CadPointsOnSurface = value
        End Set
    End Property
#Region "Constructor"
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Create a observable Collection from Type cadPointsOnSurface
    ''' </summary>
    ''' <remarks>
    ''' In this constructor we do multi-threading !
    ''' </remarks>
    Public Sub New(ByVal _CadPointsOnSurface As CadPointsOnSurface, _PolyLineID As String)
        Dim msg = $"{ConstClassName} - Sub New()"
        Try
            Dim dtStart As DateTime = Now

            ' Must be set before Count is read below, because Count forwards to this native
            ' collection.
            Me.CadPointsOnSurface = _CadPointsOnSurface
            Me.PolyLineID = _PolyLineID
            '//
            '// Check if multi-threading should be enabled
            '//
            Me.IsMultiThreadingEnabled = IIf(System.Windows.Application.Current.TryFindResource("IsMultiThreadingEnabled") IsNot Nothing, System.Windows.Application.Current.Resources("IsMultiThreadingEnabled"), False)


            '//
            '// Get number threads from the App.xaml file resource
            '//
            Me.NumThreads = IIf(System.Windows.Application.Current.TryFindResource("NumberOfThreads") IsNot Nothing, System.Windows.Application.Current.Resources("NumberOfThreads"), 32)

            ' With multithreading off there is one thread; with it on, there is one thread when
            ' there are fewer points than threads, e.g. 20 points with 32 threads.
            If Me.IsMultiThreadingEnabled = False Then
                Me.NumThreads = 1
            Else
                Me.NumThreads = If(Me.Count < Me.NumThreads, 1, Me.NumThreads)
            End If
            ' This final assignment gives one thread in every case, so ReadAreas gets a single
            ' area and DoWork starts a single thread.
            Me.NumThreads = 1
            Dim DT02 = Now

            '//
            '// Set PCD member fields
            '//
            ThreadsList = New List(Of Thread)
            ' Splits the native Count among the threads; each thread later wraps the inclusive
            ' range from StartIndex to EndIndex of its area.
            Me.ReadAreas = ClsReadArea.CreateReadAreas(Me.Count, Me.NumThreads)
            ' The handlers are attached before RunWorkerAsync so that none of the worker's events
            ' can be missed.
            AsyncWorker = New BackgroundWorker

            AddHandler AsyncWorker.ProgressChanged, AddressOf BwAsync_ProgressChanged_WrappCADPoints
            AddHandler AsyncWorker.RunWorkerCompleted, AddressOf BwAsync_RunWorkerCompleted_WrappCADPoints
            AddHandler AsyncWorker.DoWork, AddressOf BwAsync_DoWork_WrappCADPoints

            AsyncWorker.WorkerReportsProgress = True
            AsyncWorker.WorkerSupportsCancellation = True
            ' The worker was just created, so IsBusy is False here and the RunWorkerAsync branch
            ' is the one taken.
            If AsyncWorker.IsBusy Then
                AsyncWorker.CancelAsync()
            Else
                AsyncWorker.RunWorkerAsync()
            End If


            'Fertig
            'Im Hauptthread warten, bis BW fertig ist
            Do While AsyncWorker.IsBusy = True
                ' Pumps pending messages so the UI thread stays responsive and the worker's posted
                ' events can run; the loop ends once IsBusy is False.
                System.Windows.Forms.Application.DoEvents()
            Loop
            ' Count here is the native point count, not the number of wrappers added.
            Trace.WriteLine($"{msg} : Time it takes to wrapp {Me.Count} CAD points on {Me.NumThreads} threads = {BasisKlassen.DateHelper.GetFormattedTimeSpan(dtStart)}")


        Catch ex As Exception
            ' Failures are shown, not rethrown, so the polyline wrapper still receives this
            ' collection, possibly empty.
            MessageBox.Show(ex.Message, msg, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try
    End Sub

#End Region
#Region "Public Functions"

    ''' <summary>
    ''' Collects the wrappers built by the worker threads; they enter the observable collection only
    ''' in the completion handler.
    ''' </summary>
    Private CADPointList As New List(Of ClsWrapperCadPointOnSurface)

    ''' <summary>
    ''' Thread body: wraps every native index from StartIndex to EndIndex inclusive, e.g. an area of
    ''' 1 to 4 gives four points with IDs PL_2_1 to PL_2_4 for polyline PL_2. An exception stops
    ''' this thread's loop and is stored in ThreadException.
    ''' </summary>
    Public Sub ThreadWorkCreatedWrappedPoints(_ThreadWorkObject As Common.PCDWrapper.ClsCommandsWrapper.ClsThreadWorkObject)
        Dim ra = 0
        Dim rz = 0
        ra = _ThreadWorkObject.ReadArea.StartIndex
        rz = _ThreadWorkObject.ReadArea.EndIndex
        Try
            For j = ra To rz
                iCount += 1
                Dim nativPoint As CadPointOnSurface = Me.Item(j)
                Dim point = New ClsWrapperCadPointOnSurface(nativPoint) With {
                        .ID = $"{PolyLineID}_{j}",
                        .CadPolyLineOnSurfaceID = PolyLineID
                    }
                CADPointList.Add(point)
            Next
        Catch ex As Exception
            ' Keeps only the first exception; points already wrapped by this thread stay in
            ' CADPointList.
            Interlocked.CompareExchange(ThreadException, ex, Nothing)
        End Try


    End Sub
#End Region
#Region "Background Worker"

#Region "Background Worker - BwAsync_DoWork"
    ''' <summary>
    ''' Starts one thread per read area, waits for all of them with Join, then rethrows a stored
    ''' thread exception so the catch below reports it.
    ''' </summary>
    Private Sub BwAsync_DoWork_WrappCADPoints(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Dim DT1 As DateTime = Now
        Dim msg As String = $"{ConstClassName} - {NameOf(BwAsync_RunWorkerCompleted_WrappCADPoints)}"
        Try
            iCount = 0
            For i = 1 To Me.NumThreads
                '//
                '// Start treads
                '//
                Dim _Thread As New Thread(AddressOf ThreadWorkCreatedWrappedPoints)
                ' Thread i gets area i - 1 because the loop counts from 1 while ReadAreas is
                ' indexed from 0.
                Dim _ThreadWorkObject = New ClsCommandsWrapper.ClsThreadWorkObject(_Thread, i, ReadAreas(i - 1), AsyncWorker, _DoWorkEventArgs)
                ThreadsList.Add(_Thread)
                _Thread.Start(_ThreadWorkObject)
            Next
            Console.WriteLine($"Main thread: Call Join(), to wait until all threads in {NameOf(ThreadWorkCreatedWrappedPoints)} ends.")
            For Each _Thread In ThreadsList
                _Thread.Join()
            Next
            If ThreadException IsNot Nothing Then
                ' ExceptionDispatchInfo keeps the thread's original stack trace when the exception
                ' is rethrown here.
                System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ThreadException).Throw()
            End If

        Catch ex As System.Exception
            MessageBox.Show(ex.Message, msg, MessageBoxButton.OK, MessageBoxImage.Warning)
        Finally
            Trace.WriteLine($"{msg} - The time to process {NameOf(BwAsync_DoWork_WrappCADPoints)}  =     {BasisKlassen.DateHelper.GetFormattedTimeSpan(DT1)}")
        End Try
    End Sub
#End Region
#Region "Background Worker - BwAsync_RunWorkerCompleted"
    ''' <summary>
    ''' Copies CADPointList into the collection in list order, which with one thread is native index
    ''' order.
    ''' </summary>
    Private Sub BwAsync_RunWorkerCompleted_WrappCADPoints(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' This event is raised on the main thread. It is safe to access the UI from here.
        Dim DT1 As DateTime = Now
        Dim msg As String = $"{ConstClassName} - {NameOf(BwAsync_RunWorkerCompleted_WrappCADPoints)}"
        Try
            ' First, handle the case where an exception was thrown.
            If (e.Error IsNot Nothing) Then
                MessageBox.Show(e.Error.Message)
                Exit Sub
            End If
            ' Adding here rather than in the worker threads means CollectionChanged and bound
            ' views are notified on the thread that started the worker.
            For Each point In CADPointList
                Me.Add(point)
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, msg, MessageBoxButton.OK, MessageBoxImage.Error)
        Finally
            Trace.WriteLine($"{msg} - The time to process {NameOf(BwAsync_RunWorkerCompleted_WrappCADPoints)}  =     {BasisKlassen.DateHelper.GetFormattedTimeSpan(DT1)}")
            Trace.WriteLine(BasisKlassen.DateHelper.GetFormattedTime)
        End Try
    End Sub

#End Region
#Region "Background Worker - BwAsync_ProgressChanged_WrappCADPoints"
    ''' <summary>
    ''' Only pumps pending messages whenever progress is reported.
    ''' </summary>
    Private Sub BwAsync_ProgressChanged_WrappCADPoints(sender As Object, e As ProgressChangedEventArgs)
        Dim msg As String = $"{ConstClassName} - {NameOf(BwAsync_ProgressChanged_WrappCADPoints)}"
        Try
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            MessageBox.Show(ex.Message, msg, MessageBoxButton.OK, MessageBoxImage.Error)
        End Try
    End Sub
#End Region

#End Region

#Region "Override"
    Public Overrides Function ToString() As String
        Return $"{NameOf(Count)}={Count}"
    End Function
#End Region

#Region "Interface CadPointsOnSurface"
    ''' <summary>
    ''' Native lookup that the worker threads call with the indices from their read areas.
    ''' </summary>
    Public Function Item(Num As Integer) As CadPointOnSurface Implements CadPointsOnSurface.Item
        Return CadPointsOnSurface.Item(Num)
    End Function

    Public Function _Item(Num As Integer) As CadPointOnSurface Implements CadPointsOnSurface._Item
        Return CadPointsOnSurface._Item(Num)
    End Function

    ReadOnly Property Application As PCDLRN.Application Implements CadPointsOnSurface.Application
        Get
            Return CadPointsOnSurface.Application
        End Get
    End Property
    ''' <summary>
    ''' Overloads hides the ObservableCollection Count inside this class, so Me.Count is the native
    ''' number of points even before any wrapper is added; ToString reports the same value.
    ''' </summary>
    Public Overloads ReadOnly Property Count As Integer Implements CadPointsOnSurface.Count
        Get
            Return CadPointsOnSurface.Count
        End Get
    End Property

    Public Property NewEnum() As Object Implements CadPointsOnSurface.NewEnum
        Get
            Return CadPointsOnSurface.NewEnum
        End Get
        Set(value As Object)
            CadPointsOnSurface.NewEnum = value
        End Set
    End Property

    ReadOnly Property Parent As CadPolyLineOnSurface Implements CadPointsOnSurface.Parent
        Get
            Return CadPointsOnSurface.Parent
        End Get
    End Property
#End Region

End Class
