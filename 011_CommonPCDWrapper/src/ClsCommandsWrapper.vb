Imports System.ComponentModel
Imports System.Windows
Imports Common.BasisKlassen
Imports Common.Localization.CSVConverterView.ViewModel
Imports Common.Helper
Imports System.Threading
Imports PCDLRN
Imports System.Collections.ObjectModel
Imports System.Collections.Concurrent

''' <summary>
''' Because the class inherits ObservableCollection, the wrappers added in the wrap pass raise
''' collection change notifications; items are added only by
''' CreateWrappedCommandsFromMultipleThreads, in ascending index order.
''' </summary>
Public Class ClsCommandsWrapper : Inherits ObservableCollection(Of ClsCommandWrapper) : Implements INotifyPropertyChanged

#Region "Variables"

    ''' <summary>Anzahl der Threads, auf die das Einlesen verteilt wird</summary>
    Private NumThreads As Integer = 32
    ''' <summary>Gibt an ob mit einem oder mehr Threads gearbeitet wird</summary>
    Private IsMultiThreadingEnabled As Boolean
    ''' <summary>Wird für die Anzeige des StatusBarInfo-Objektes benötigt</summary>
    Private UpdateIntervalValue As Integer
    ''' <summary>Eine Liste mit den einzelnen worker Threads</summary>
    Private ThreadsList As List(Of Thread)
    ''' <summary>Array mit den einzelnen Bereichen für die Methode ReadAllCommands. Der erste Wert ist der Start-Index und der zweite Wert der End-Index</summary>
    Private ReadAreas As List(Of ClsReadArea)
    ''' <summary>Das DoWorkEventArgs object vom Backgroundworker</summary>
    Private DoWorkEventArgs As System.ComponentModel.DoWorkEventArgs
    ''' <summary>
    ''' The worker stored by the constructor; the constructor hands it, together with
    ''' DoWorkEventArgs, to CreateSortedListsFromMultipleThreads, while the other passes receive the
    ''' worker as a parameter.
    ''' </summary>
    Private AsyncWorker As System.ComponentModel.BackgroundWorker
    ''' <summary>Wird benötigt um dem Background worker Thread den Fortschritt zu melden</summary>
    Private StatusBarInfo As ClsStatusBarInfo

    'Counter für die Anzahl gelesener commands. Werden innerhalb der threads inkrementiert.
    Private iCount As Integer
    ''' <summary>Guards the sorted lists and dictionaries that the sorting threads fill at the same time</summary>
    Private ReadOnly SortLock As New Object

    ''' <summary>
    ''' Das ViewModel stellt Translations bereit von CSV-Dateien, die eingelesen wurden.
    ''' </summary>
    Private ReadOnly Localize As LocalizeCSV
#End Region

    Public Event ErrorReadingCommandsEvent(sender As Object)

#Region "Public Constants"
    ''' <summary>
    ''' Caption prefix for the error message boxes, combined with the method name into the form
    ''' "ClsCommandsWrapper - MethodName".
    ''' </summary>
    Private Const ConstClassName As String = "ClsCommandsWrapper"

#End Region

#Region "Variables"
    'Diese Variable wird benötigt, um eine Liste anzulegen für die Unittests. (Performance)
    Public TimeItTakesList As New List(Of ClsTimeItTakes)

    ''' <summary>
    ''' Set once in the constructor; supplies Commands for Cmds and Name for the status bar text.
    ''' </summary>
    Private ReadOnly PP As PCDLRN.PartProgram
#End Region

#Region "Main-Liste"

#Region "Sortierte UID-Dictionary die die Informationen enthält aus den vier Threads"
    ''' <summary>
    ''' Filled by the read threads with TryAdd and keyed by command index; a ConcurrentDictionary
    ''' lets several threads add at once, and its count is compared with Cmds.Count to decide
    ''' whether the read succeeded.
    ''' </summary>
    Private _UidDictionary As New ConcurrentDictionary(Of Integer, ClsUID)

    ''' <summary>Wird benötigt um auf ein Element schnell zugrifen zu können per Integer der den Index darstellt</summary>
    Public Property UidDictionary As ConcurrentDictionary(Of Integer, ClsUID)
        Get
            Return _UidDictionary
        End Get
        Set(value As ConcurrentDictionary(Of Integer, ClsUID))
            _UidDictionary = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Ordered copy of UidDictionary, replaced as a whole in the wrap pass; the later passes look
    ''' items up by index in it, and the collection is filled by enumerating its values in ascending
    ''' key order.
    ''' </summary>
    Private _SortedUidDictionary As New SortedDictionary(Of Integer, ClsUID)
    ''' <summary>
    ''' Sortierte Liste von Integer und Types. 
    ''' Die Liste verweist immer auf die Position des Element in der Kommandoliste.
    ''' </summary>
    Public Property SortedUidDictionary() As SortedDictionary(Of Integer, ClsUID)
        Get
            Return _SortedUidDictionary
        End Get
        Set(ByVal value As SortedDictionary(Of Integer, ClsUID))
            _SortedUidDictionary = value
        End Set
    End Property

#Region "Einlesen aller PCDLRN-Commands als Kopie" ' Performance optimiert mit Hilfe von Threading

    ''' <summary>
    ''' Read-pass worker: walks its index range from StartIndex to EndIndex with a single PCDLRN
    ''' command object, creates a ClsUID for each command and stores it in UidDictionary under that
    ''' index. It runs on its own thread and takes its range, worker and event args from the object
    ''' passed to Thread.Start.
    ''' </summary>
    Public Sub ThreadWorkReadAllCommands(ByVal _ThreadWorkObject As ClsThreadWorkObject)
        Dim x As ClsReadArea
        Dim iSearchID As Integer
        Dim sMsg As String
        Dim iAnzCommands As Integer
        Dim iAnzCommandsProzent As Integer
        Dim oWrapperCommand As ClsCommandWrapper
        Dim oCommand As PCDLRN.Command = Nothing

        Try
            x = _ThreadWorkObject.ReadArea
            ' The total command count is the denominator for the progress percentage even though
            ' this thread handles only part of the commands; iCount is shared by all threads, so
            ' the percentage counts the items of all ranges together.
            iAnzCommands = Cmds.Count

            ' The first command of the range is fetched once; the loop then moves this same object
            ' forward with Next() instead of calling Item for each index.
            oCommand = Cmds.Item(x.StartIndex)

            For iSearchID = x.StartIndex To x.EndIndex
                'Den Fortschritt anzeigen.
                iCount = iCount + 1
                ' When oCommand is Nothing, the index gets no entry in UidDictionary, and the
                ' count check after the join then sets FEHLER.
                If oCommand IsNot Nothing Then

                    Dim oUid = New ClsUID(oCommand, Cmds)
                    If oUid Is Nothing Then
                        Stop
                    End If

                    If UidDictionary Is Nothing Then
                        Stop
                    End If

                    If iSearchID < 0 Then
                        Stop
                    End If

                    Try
                        ' TryAdd returns False instead of throwing when the index is already
                        ' present; the result is not checked, so a duplicate leaves UidDictionary
                        ' one entry short and the count check after the join reports it.
                        Dim iTreadSafeLogic = UidDictionary.TryAdd(iSearchID, oUid)
                    Catch ex As Exception
                        Stop
                    End Try


                    ' Advances oCommand in place so that it matches the next value of iSearchID;
                    ' index and command stay paired only because each iteration calls Next once.
                    oCommand.Next()
                    ' Example: with 9000 commands and iCount at 4500, CInt(4500 / 9000 * 100)
                    ' gives 50.
                    iAnzCommandsProzent = CInt(iCount / iAnzCommands * 100)

                    ' Below 200 commands every item is reported. Above that, the worker reports
                    ' only every UpdateIntervalValue-th item and the final one: with 9000 commands
                    ' and an interval of 90, it reports at 90, 180 and so on up to 9000, about 100
                    ' times.
                    If iAnzCommands < 200 Then
                        _ThreadWorkObject.AsyncWorker.ReportProgress(iAnzCommandsProzent, StatusBarInfo)
                    Else
                        If iCount Mod UpdateIntervalValue = 0 OrElse iCount = iAnzCommands Then
                            _ThreadWorkObject.AsyncWorker.ReportProgress(iAnzCommandsProzent, StatusBarInfo)
                        End If
                    End If

                    ' Cancellation is polled after each item. The shared event args are marked as
                    ' cancelled, and Exit Try ends the loop, so the thread returns after the
                    ' current command.
                    If _ThreadWorkObject.AsyncWorker.CancellationPending Then
                        If (_ThreadWorkObject.DoWorkEventArgs IsNot Nothing) Then
                            _ThreadWorkObject.DoWorkEventArgs.Result = "Cancelled"
                            _ThreadWorkObject.DoWorkEventArgs.Cancel = True
                        End If
                        sMsg = String.Format("Thread {0}: Request is send to cancel", _ThreadWorkObject.ThreadNumber)
                        Console.WriteLine(sMsg)
                        ' Interrupt on the current thread only takes effect at its next blocking
                        ' wait, sleep or join; the loop itself is ended by the Exit Try below.
                        _ThreadWorkObject.Thread.Interrupt()
                        sMsg = String.Format("Thread {0}: Method Interrupt() was called", _ThreadWorkObject.ThreadNumber)
                        Console.WriteLine(sMsg)
                        Exit Try
                    End If
                End If
            Next

        Catch ex As Exception
            ' An exception ends only this thread's range and is shown in a message box from the
            ' worker thread; the other threads keep running, and the main thread's Join still
            ' returns.
            sMsg = String.Format("{0} - {1}", ConstClassName, NameOf(ThreadWorkReadAllCommands))
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

#End Region

#Region "Erstellen der sortierten Commands als gekapselte Objekte"

    ''' <summary>
    ''' Wrap-pass worker: for each index in its range, it takes the ClsUID from SortedUidDictionary,
    ''' resolves it to a PCDLRN command with FindCommandFromUid and constructs a ClsCommandWrapper
    ''' from the command, Cmds, the index and the ClsUID. The local reference is not kept;
    ''' CreateWrappedCommandsFromMultipleThreads later reads the wrappers through WrappedCmd of each
    ''' ClsUID.
    ''' </summary>
    Public Sub ThreadWorkCreatedWrappedCommands(ByVal _ThreadWorkObject As ClsThreadWorkObject)
        Dim x As ClsReadArea
        Dim iSearchID As Integer
        Dim iAnzCommands As Integer
        Dim iAnzCommandsProzent As Integer
        Dim oCommand As PCDLRN.Command
        Dim oWrapper As ClsCommandWrapper
        Dim oUid As ClsUID = Nothing

        Try
            x = _ThreadWorkObject.ReadArea
            ' The progress denominator is the number of sorted entries, which equals Cmds.Count
            ' once the read pass has passed its count check.
            iAnzCommands = SortedUidDictionary.Count

            For iSearchID = x.StartIndex To x.EndIndex
                'Den Fortschritt anzeigen.
                iCount = iCount + 1

                ' For a missing index, TryGetValue sets oUid to Nothing, so the FindCommandFromUid
                ' call below throws and the catch ends this thread's range.
                If Not SortedUidDictionary.TryGetValue(iSearchID, oUid) Then
                    Stop
                End If

                oCommand = oUid.FindCommandFromUid

                If oCommand Is Nothing Then
                    Stop
                End If

                ' The wrapper receives iSearchID as its index, which matches its key in
                ' SortedUidDictionary and hence its position order in the collection.
                oWrapper = New ClsCommandWrapper(oCommand, Cmds, iSearchID, oUid)

                iAnzCommandsProzent = CInt(iCount / iAnzCommands * 100)

                If iAnzCommands < 200 Then
                    _ThreadWorkObject.AsyncWorker.ReportProgress(iAnzCommandsProzent, StatusBarInfo)
                Else
                    If iCount Mod UpdateIntervalValue = 0 OrElse iCount = iAnzCommands Then
                        _ThreadWorkObject.AsyncWorker.ReportProgress(iAnzCommandsProzent, StatusBarInfo)
                    End If
                End If

                ' Cancellation is handled the same way as in the read pass: the event args are
                ' marked and Exit Try leaves the loop.
                If _ThreadWorkObject.AsyncWorker.CancellationPending Then
                    If (_ThreadWorkObject.DoWorkEventArgs IsNot Nothing) Then
                        _ThreadWorkObject.DoWorkEventArgs.Result = "Cancelled"
                        _ThreadWorkObject.DoWorkEventArgs.Cancel = True
                    End If
                    Dim sMsg As String = String.Format("Thread {0}: Request is send to cancel", _ThreadWorkObject.ThreadNumber)
                    Console.WriteLine(sMsg)
                    _ThreadWorkObject.Thread.Interrupt()
                    sMsg = String.Format("Thread {0}: Method Interrupt() was called", _ThreadWorkObject.ThreadNumber)
                    Console.WriteLine(sMsg)
                    Exit Try
                End If
            Next

        Catch ex As Exception
            Dim sMsg As String = String.Format("{0} - {1}", ConstClassName, NameOf(ThreadWorkCreatedWrappedCommands))
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

#End Region

#Region "Sortieren der Commands in die Listen"
    ''' <summary>
    ''' Sort-pass worker: for each index of its range, it takes the wrapper held by the ClsUID and
    ''' passes it to SortInLists, which appends it to the matching typed lists under SortLock.
    ''' Because the threads append side by side, the lists are interleaved until the caller sorts
    ''' them.
    ''' </summary>
    Public Sub ThreadWorkSortInLists(ByVal _ThreadWorkObject As ClsThreadWorkObject)
        Dim x As ClsReadArea
        Dim iSearchID As Integer
        Dim iAnzCommands As Integer
        Dim iAnzCommandsProzent As Integer
        Dim oWrapper As ClsCommandWrapper
        Dim oUid As ClsUID = Nothing

        x = _ThreadWorkObject.ReadArea
        iAnzCommands = SortedUidDictionary.Count
        Try
            For iSearchID = x.StartIndex To x.EndIndex
                'Den Fortschritt anzeigen
                iCount = iCount + 1

                ' For a missing index, TryGetValue sets oUid to Nothing, so reading WrappedCmd
                ' below throws and the catch ends this thread's range.
                If Not SortedUidDictionary.TryGetValue(iSearchID, oUid) Then
                    Stop
                End If

                ' WrappedCmd is read from the ClsUID after the wrap pass, so this pass has to run
                ' after CreateInstance has succeeded.
                oWrapper = oUid.WrappedCmd

                If oWrapper Is Nothing Then
                    Stop
                End If

                ' The returned Boolean is ignored; a failure inside SortInLists has already been
                ' shown in its own message box, and the loop continues with the next index.
                SortInLists(oWrapper)

                'Ausgabe der Fortschrittsanzeige (iAnzCommandsProzent in %)
                iAnzCommandsProzent = CInt(iCount / iAnzCommands * 100)
                If iAnzCommands < 200 Then
                    _ThreadWorkObject.AsyncWorker.ReportProgress(iAnzCommandsProzent, StatusBarInfo)
                Else
                    If iCount Mod UpdateIntervalValue = 0 OrElse iCount = iAnzCommands Then
                        _ThreadWorkObject.AsyncWorker.ReportProgress(iAnzCommandsProzent, StatusBarInfo)
                    End If
                End If

                If _ThreadWorkObject.AsyncWorker.CancellationPending Then
                    If (_ThreadWorkObject.DoWorkEventArgs IsNot Nothing) Then
                        _ThreadWorkObject.DoWorkEventArgs.Result = "Cancelled"
                        _ThreadWorkObject.DoWorkEventArgs.Cancel = True
                    End If
                    Dim sMsg As String = String.Format("Thread {0}: Request is send to cancel", _ThreadWorkObject.ThreadNumber)
                    Console.WriteLine(sMsg)
                    _ThreadWorkObject.Thread.Interrupt()
                    sMsg = String.Format("Thread {0}: Method Interrupt() was called", _ThreadWorkObject.ThreadNumber)
                    Console.WriteLine(sMsg)
                    Exit Try
                End If
            Next

        Catch ex As Exception
            Dim sMsg As String = String.Format("{0} - {1}", ConstClassName, NameOf(ThreadWorkSortInLists))
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub
#End Region


#Region "Sortieren der Commands in die UID-Dictionaries"
    ''' <summary>
    ''' Worker for CreateSortedUidDictionaries: it passes each index of its range and the matching
    ''' ClsUID, packed into a non-generic DictionaryEntry, to SortInUidDictionaries, with the same
    ''' progress and cancellation handling as the other workers.
    ''' </summary>
    Public Sub ThreadWorkSortInUidDictionaries(ByVal _ThreadWorkObject As ClsThreadWorkObject)
        Dim x As ClsReadArea
        Dim iSearchID As Integer
        Dim iAnzCommands As Integer
        Dim iAnzCommandsProzent As Integer
        Dim oUid As ClsUID

        x = _ThreadWorkObject.ReadArea
        iAnzCommands = SortedUidDictionary.Count
        For iSearchID = x.StartIndex To x.EndIndex
            'Den Fortschritt anzeigen
            iCount = iCount + 1

            ' The Item indexer throws KeyNotFoundException for an index that is missing from
            ' SortedUidDictionary.
            oUid = SortedUidDictionary.Item(iSearchID)

            ' DictionaryEntry holds key and value as Object, so SortInUidDictionaries converts
            ' them back with CInt and CType.
            Dim oDE = New DictionaryEntry(iSearchID, oUid)
            SortInUidDictionaries(oDE)

            'Ausgabe der Fortschrittsanzeige (iAnzCommandsProzent in %)
            iAnzCommandsProzent = CInt(iCount / iAnzCommands * 100)
            If iAnzCommands < 200 Then
                _ThreadWorkObject.AsyncWorker.ReportProgress(iAnzCommandsProzent, StatusBarInfo)
            Else
                If iCount Mod UpdateIntervalValue = 0 OrElse iCount = iAnzCommands Then
                    _ThreadWorkObject.AsyncWorker.ReportProgress(iAnzCommandsProzent, StatusBarInfo)
                End If
            End If

            If _ThreadWorkObject.AsyncWorker.CancellationPending Then
                If (_ThreadWorkObject.DoWorkEventArgs IsNot Nothing) Then
                    _ThreadWorkObject.DoWorkEventArgs.Result = "Cancelled"
                    _ThreadWorkObject.DoWorkEventArgs.Cancel = True
                End If
                Dim sMsg As String = String.Format("Thread {0}: Request is send to cancel", _ThreadWorkObject.ThreadNumber)
                Console.WriteLine(sMsg)
                _ThreadWorkObject.Thread.Interrupt()
                sMsg = String.Format("Thread {0}: Method Interrupt() was called", _ThreadWorkObject.ThreadNumber)
                Console.WriteLine(sMsg)
                ' This worker has no Try block, so it leaves with Exit Sub where the other workers
                ' use Exit Try.
                Exit Sub
            End If
        Next

    End Sub
#End Region

#Region "Search Methods"

    ''' <summary>
    ''' Sucht das Command mit der ID (oder den zugehörigen Punkt variabler Positionierung) und setzt den Einfügepunkt dahinter.
    ''' </summary>
    Public Shared Function Find_CmdInstanceByID(ByRef Cmds As PCDLRN.ICommands, _
                                                 ByVal sSearchID As String _
                                                 ) As PCDLRN.ICommand
        ' Stays Nothing when no command matches or an exception occurs, so callers get Nothing in
        ' both cases.
        Dim WCmd As PCDLRN.ICommand = Nothing
        Dim oCmd As PCDLRN.Command

        Try
            If Cmds Is Nothing Then Return Nothing

            ' Looks up the command by its ID string; a Nothing result is treated as not found and
            ' leads to the variable-positioning label forms.
            oCmd = Cmds.Item(sSearchID)

            ' In the fallback, the helper already moves the insertion point, and the block below
            ' moves it again behind the same command.
            If oCmd Is Nothing Then
                'Suche das POPunkt Label mit diesem ID
                oCmd = TryCast(FindCmdInstanceOfPOPunktByIDAndPositionCursorBehind(Cmds, sSearchID), Command)
            End If

            If oCmd IsNot Nothing Then
                ' Moves the PCDLRN insertion point behind the found command, so commands inserted
                ' next land after it; the same command is then returned.
                Cmds.InsertionPointAfter(oCmd)
                WCmd = oCmd
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Wrapper_PCDCommands - Find_CmdInstanceByID()", MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

        Find_CmdInstanceByID = WCmd

    End Function


    ''' <summary>
    ''' Combines FindCmdInstanceOfPOPunktByID with moving the insertion point behind the command it
    ''' finds; when none of the label forms exists, it returns Nothing and leaves the insertion
    ''' point unchanged.
    ''' </summary>
    Public Shared Function FindCmdInstanceOfPOPunktByIDAndPositionCursorBehind(ByRef Cmds As PCDLRN.ICommands, ByVal sSearchID As String) As ICommand
        Dim oCmd As PCDLRN.Command
        Dim sMsg As String = String.Format("{0} - {1}", ConstClassName, NameOf(FindCmdInstanceOfPOPunktByIDAndPositionCursorBehind))

        FindCmdInstanceOfPOPunktByIDAndPositionCursorBehind = Nothing

        Try
            ' CType throws if the ICommand found is not a PCDLRN.Command; the exception is caught
            ' below and shown, and Nothing is returned.
            oCmd = CType(FindCmdInstanceOfPOPunktByID(Cmds, sSearchID), PCDLRN.Command)
            If oCmd IsNot Nothing Then
                Cmds.InsertionPointAfter(oCmd)
                FindCmdInstanceOfPOPunktByIDAndPositionCursorBehind = oCmd
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Tries the alternative label forms in a fixed order and returns the first match; for the ID
    ''' "P12" it tries "P12_PO", then "P12_PO_N", then "_P12". The plain ID itself is not tried
    ''' here, and the insertion point is not moved.
    ''' </summary>
    Public Shared Function FindCmdInstanceOfPOPunktByID(ByRef Cmds As PCDLRN.ICommands, ByVal sSearchID As String) As ICommand
        Dim oCmd As PCDLRN.Command
        Dim sMsg As String = String.Format("{0} - {1}", ConstClassName, NameOf(FindCmdInstanceOfPOPunktByID))

        FindCmdInstanceOfPOPunktByID = Nothing

        Try
            'Nach einem Punkt variabler Positionierung wird "_PO" bzw. "_PO_N" angehängt oder über die Option Label_KoordinatenBezug ein "_" vorangestellt (so ist es am Anfang üblich gewesen).
            oCmd = Cmds.Item(sSearchID & "_PO")
            If oCmd Is Nothing Then
                oCmd = Cmds.Item(sSearchID & "_PO_N")
            End If
            If oCmd Is Nothing Then
                oCmd = Cmds.Item("_" & sSearchID)
            End If

            If oCmd IsNot Nothing Then
                FindCmdInstanceOfPOPunktByID = oCmd
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Works like FindCmdInstanceOfPOPunktByID, but tries the plain ID first and never moves the
    ''' insertion point, so an exact match wins over any of the fallback forms.
    ''' </summary>
    Public Shared Function FindAnyCmdInstanceByID(ByRef Cmds As PCDLRN.ICommands, ByVal sSearchID As String) As ICommand
        Dim oCmd As PCDLRN.Command
        Dim sMsg As String = String.Format("{0} - {1}", ConstClassName, NameOf(FindAnyCmdInstanceByID))

        FindAnyCmdInstanceByID = Nothing

        Try
            oCmd = Cmds.Item(sSearchID)

            If oCmd IsNot Nothing Then
                FindAnyCmdInstanceByID = oCmd
                ' Exit Try skips the fallback forms once the plain ID has matched.
                Exit Try
            End If

            'Nach einem Punkt variabler Positionierung wird "_PO" bzw. "_PO_N" angehängt oder über die Option Label_KoordinatenBezug ein "_" vorangestellt (so ist es am Anfang üblich gewesen).
            oCmd = Cmds.Item(sSearchID & "_PO")
            If oCmd Is Nothing Then
                oCmd = Cmds.Item(sSearchID & "_PO_N")
            End If
            If oCmd Is Nothing Then
                oCmd = Cmds.Item("_" & sSearchID)
            End If

            If oCmd IsNot Nothing Then
                FindAnyCmdInstanceByID = oCmd
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Function


#End Region

#End Region

#Region "Constructors / Destructors"
    ''' <summary>
    ''' Leaves every field at its default; the build methods rely on Cmds, StatusBarInfo and
    ''' ThreadsList, which only the other constructor sets.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' (New)
    ''' </summary>
    Public Sub New(ByVal _PP As PCDLRN.PartProgram,
                   ByVal _AsyncWorker As System.ComponentModel.BackgroundWorker,
                   ByRef _DoWorkEventArgs As System.ComponentModel.DoWorkEventArgs)
        ' Runs the whole build on the calling thread, which blocks until each pass's worker
        ' threads have joined, and reports the outcome through _DoWorkEventArgs.Result.
        Dim sMsg As String
        Dim oWrapper As ClsCommandWrapper = Nothing

        sMsg = String.Format("{0} - Sub New(1)", ConstClassName)
        Try
            PP = _PP
            ' Cmds must be set before WCommandsPCD and CreateInstance, which both read it.
            Cmds = PP.Commands

            ' TryCast gives Nothing when the resource is missing or of another type; the localized
            ' status texts are then skipped or replaced by the plain "Ready".
            Localize = TryCast(System.Windows.Application.Current.TryFindResource("AppLocalize"), LocalizeCSV)

            ' A single StatusBarInfo instance is shared by all passes and sent with every
            ' ReportProgress call.
            StatusBarInfo = New ClsStatusBarInfo(_AsyncWorker)

            'Initialisiert WCommandsPCD, das Wrapper-Anbindung an die PCD Commands erstellt
            'womit die genutzte instanz von uns (nicht die PCD interne) bekannt ist.
            WCommandsPCD = New ClsCommandsWrapperPCD(Cmds)

            ' ThreadsList must exist before CreateInstance, whose passes clear and refill it.
            ThreadsList = New List(Of Thread)
            AsyncWorker = _AsyncWorker
            DoWorkEventArgs = _DoWorkEventArgs
            ' Starts as UNBEKANNT; the read pass and the branches below overwrite it with OK or
            ' FEHLER.
            _DoWorkEventArgs.Result = ENUM_MESSPROGRAMME_EINLESEN.UNBEKANNT
            ' Created once here; CreateDictionaries only adds to it.
            LabelDictionary = New Dictionary(Of String, ClsCommandWrapper)

            ' Both settings come from the application resources: without IsMultiThreadingEnabled
            ' the build runs with one area per pass, and without NumberOfThreads 32 is used when
            ' multithreading is on.
            IsMultiThreadingEnabled = IIf(System.Windows.Application.Current.TryFindResource("IsMultiThreadingEnabled") IsNot Nothing, System.Windows.Application.Current.Resources("IsMultiThreadingEnabled"), False)
            NumThreads = IIf(System.Windows.Application.Current.TryFindResource("NumberOfThreads") IsNot Nothing, System.Windows.Application.Current.Resources("NumberOfThreads"), 32)

            ' Getestet IsMultiThreadingEnabled mit einzelnem Thread ist der performanteste Wert (mit 30s für 9000 Commands)
            If Not IsMultiThreadingEnabled Then
                ' NumThreads is passed as the area count to every pass, so forcing it to 1 makes
                ' each pass run a single worker thread.
                NumThreads = 1
            End If

            ' _Cmds is the backing field of Cmds and is passed ByRef, so CreateInstance works on
            ' the same Commands object that was set above.
            If CreateInstance(_Cmds, _AsyncWorker, _DoWorkEventArgs) Then
                _DoWorkEventArgs.Result = ENUM_MESSPROGRAMME_EINLESEN.OK

                ' Assigns group membership in collection order: a POLEADG wrapper opens a group,
                ' POLEADGEND closes it, and every other wrapper gets the currently open group or
                ' Nothing. Example: POLEADG A, X, Y, POLEADGEND, Z gives X and Y the group A and
                ' gives Z Nothing; the POLEADG and POLEADGEND wrappers themselves are not
                ' assigned.
                Dim oLeadingGroup As ClsCommandWrapper = Nothing
                For Each oWrapper In Me
                    Select Case oWrapper.Type
                        Case OBTYPE.POLEADG
                            oLeadingGroup = oWrapper
                        Case OBTYPE.POLEADGEND
                            oLeadingGroup = Nothing
                        Case Else
                            oWrapper.BelongingGroup = IIf(oLeadingGroup IsNot Nothing, oLeadingGroup, Nothing)
                    End Select
                Next

            ElseIf _DoWorkEventArgs.Result = ENUM_MESSPROGRAMME_EINLESEN.FEHLER Then
                ' Wird erreicht bei Unittest (COmmand Browser aufgabe ist beendet)
                Exit Try
            Else
                ' Reached when CreateInstance returned False without FEHLER already set; the list
                ' and dictionary passes below still run in this case.
                _DoWorkEventArgs.Result = ENUM_MESSPROGRAMME_EINLESEN.FEHLER
            End If

            'Erstellen der sortierten Listen von PCDCommands als Clone
            'Schreib in die Properties des bestehenden WCommandsPCC object

            CreateSortedListsFromMultipleThreads(AsyncWorker, DoWorkEventArgs, NumThreads)

            ' Dictionary hat sehr lange gedauert. Es wird gesichtet, ob dies nötig ist.
            CreateDictionaries(_AsyncWorker, _DoWorkEventArgs)

            DoWorkEventArgs = _DoWorkEventArgs

        Catch ex As Exception
            ' An exception in any pass is only shown in a message box; Result keeps whatever value
            ' it had last.
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

    End Sub
#End Region

#Region "Properties"

    ''' <summary>
    ''' Set in the constructor before CreateInstance, because the wrap pass hands this instance to
    ''' each wrapper.
    ''' </summary>
    Public Property WCommandsPCD As ClsCommandsWrapperPCD

#End Region


#Region "Create instance"

    ''' <summary>
    ''' Wird aufgerufen, wenn Cmds Array aufgebaut wurde. Container Array. Erstellt Mehrere Threads: Es wird durch den Array iteriert und eine Methode aufgerufen ThreadWorkReadAllCommands(…)
    ''' über Join wird gewartet, bis alle Threads abgearbeitet wurden (blockiert den Haupthread). Arbeitet Cmds ab und füllt die UidDictionary. Erstellt Wrapper Array.
    ''' Methoden ThreadWorkCreatedWrapperCommands wird aufgerufen. Fügt Schleife zur Liste hinzu (Add(oUid.WrappedCmd)). 
    ''' </summary>
    ''' <param name="_Cmds"></param>
    ''' <param name="_AsyncWorker"></param>
    ''' <param name="_DoWorkEventArgs"></param>
    ''' <returns></returns>
    Public Function CreateInstance(ByRef _Cmds As PCDLRN.Commands,
                                   ByRef _AsyncWorker As System.ComponentModel.BackgroundWorker,
                                   ByRef _DoWorkEventArgs As System.ComponentModel.DoWorkEventArgs
                                   ) As Boolean


        ' Reading must succeed before wrapping starts. The method returns True only when the read
        ' phase and the wrapping phase both succeeded.
        Dim sMsg As String
        Dim iAnz As Integer
        Dim oStartAt As Date

        CreateInstance = False

        sMsg = String.Format(Globalization.CultureInfo.CurrentCulture, "{0} - {1}", ConstClassName, NameOf(CreateInstance))

        Try

            'Liste der Commands initialisieren
            Cmds = _Cmds

            ' iCount is the shared progress counter of the worker threads; it is reset here and
            ' again at the start of each pass.
            iCount = 0

            oStartAt = Now
            ' Cmd-Zeiger auf Position 1 setzen
            Cmds.Item(1)

            ' The progress interval is about one percent of the commands; 9000 commands give 90.
            ' CInt rounds half to even, so 50 commands give CInt(0.5) = 0, which the next line
            ' raises to 1 so that the Mod in the workers never divides by zero.
            UpdateIntervalValue = CInt(Cmds.Count / 100)
            UpdateIntervalValue = IIf(UpdateIntervalValue = 0, 1, UpdateIntervalValue)

            If Count > 0 Then Stop
            ' Every pass started from here uses NumThreads as its area count.
            iAnz = NumThreads

            ' A failed read ends the method with False before any wrapper exists, so the
            ' collection stays empty.
            If Not ReadAllCommandsFromMultipleThreads(_AsyncWorker, _DoWorkEventArgs, iAnz) Then
                CreateInstance = False
                Exit Try
            ElseIf _DoWorkEventArgs.Result = ENUM_MESSPROGRAMME_EINLESEN.FEHLER Then
                'Der Background_Thread wurde vom Benutzer angehalten
                Exit Try
            End If

            ' WCommandsPCD is passed in so that every wrapper added to the collection refers to
            ' the same ClsCommandsWrapperPCD.
            If Not CreateWrappedCommandsFromMultipleThreads(_AsyncWorker, _DoWorkEventArgs, iAnz, WCommandsPCD) Then
                Exit Try
            End If

            CreateInstance = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Function
#End Region


#Region "Erstellen der sortierten Commandliste (Listen einer Klasse mit mehreren Verweisen auf eine Liste (Unterlisten)) als Clone ohne CommandsID, Sortierung, dafür mit sortierten Dictionaries-Listen"
    ''' <summary>
    ''' Sort pass: re-creates the five typed lists, runs ThreadWorkSortInLists over ranges of
    ''' SortedUidDictionary, waits for all threads, and then orders each list by I. It has to follow
    ''' the wrap pass, because the workers read WrappedCmd from each ClsUID.
    ''' </summary>
    Public Function CreateSortedListsFromMultipleThreads(ByRef _AsyncWorker As System.ComponentModel.BackgroundWorker, ByRef _DoWorkEventArgs As System.ComponentModel.DoWorkEventArgs, ByVal _AnzThreads As Integer) As Boolean

        Dim ThreadReadArea As ClsReadArea
        Dim iIndex As Integer
        Dim iAnz As Integer
        Dim oThread As Thread
        Dim oThreadWorkObject As ClsThreadWorkObject
        Dim oStartAt As Date
        Dim sMsg As String

        CreateSortedListsFromMultipleThreads = False
        sMsg = String.Format("{0} - {1}", ConstClassName, NameOf(CreateSortedListsFromMultipleThreads))

        Try
            oStartAt = Now

            ' New lists on every call, so a repeated call does not append to the previous
            ' contents.
            FeatureListWrapped = New List(Of ClsCommandWrapper)
            FeatureWithIDListWrapped = New List(Of ClsCommandWrapper)
            ESFFeatureListWrapped = New List(Of ClsCommandWrapper)
            WorkplaneListWrapped = New List(Of ClsCommandWrapper)
            LabelListWrapped = New List(Of ClsCommandWrapper)

            ' bei Einlesen von ViewMesspr wurde der Array neu angelegt (Collection.New). Sonst kann es zu Problemen kommen.
            ReadAreas = ClsReadArea.CreateReadAreas(SortedUidDictionary.Count, _AnzThreads)
            StatusBarInfo.Message = "Create sorted lists"

            Trace.WriteLine(Environment.NewLine & "-------------------------------------------------------------------" & Environment.NewLine & NameOf(CreateSortedListsFromMultipleThreads))

            ' iCount is reset so that progress for this pass starts from zero.
            iCount = 0
            For iAnz = 1 To ReadAreas.Count
                oThread = New Thread(AddressOf ThreadWorkSortInLists)
                oThreadWorkObject = New ClsThreadWorkObject(oThread, iAnz, ReadAreas(iAnz - 1), _AsyncWorker, _DoWorkEventArgs)
                ' ThreadsList is not cleared before this pass, so it still holds the finished
                ' threads of the earlier passes; Join on a thread that has already ended returns
                ' at once.
                ThreadsList.Add(oThread)
                oThread.Start(oThreadWorkObject)
            Next

            For Each oThread In ThreadsList
                oThread.Join()
            Next
            ' The threads add their areas side by side, so each list is put back into program order.
            For Each oList In {FeatureListWrapped, FeatureWithIDListWrapped, ESFFeatureListWrapped, WorkplaneListWrapped, LabelListWrapped}
                oList.Sort(Function(a, b) a.I.CompareTo(b.I))
            Next
            Trace.WriteLine("Main thread: Total time to process " & NameOf(ThreadWorkSortInLists) & " from " & NumThreads & " threads = " & DateHelper.GetFormattedTimeSpan(oStartAt))

            CreateSortedListsFromMultipleThreads = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

    End Function


#End Region

#Region "Erstellen der sortierten Cmds Collection View"
    ''' <summary>
    ''' Re-runs ThreadWorkSortInLists with NumThreads threads over the ReadAreas left by the
    ''' previous pass, without re-creating or sorting the typed lists, so each run appends to what
    ''' they already hold. ReadAreas must have at least NumThreads entries, otherwise ReadAreas(iAnz
    ''' - 1) throws and the error is shown.
    ''' </summary>
    Public Function CreateSortedLCV(ByRef _AsyncWorker As System.ComponentModel.BackgroundWorker, ByRef _DoWorkEventArgs As System.ComponentModel.DoWorkEventArgs) As Boolean
        Dim iIndex As Integer
        Dim iAnz As Integer
        Dim oThread As Thread
        Dim oThreadWorkObject As ClsThreadWorkObject
        Dim oStartAt As Date
        Dim sMsg As String

        CreateSortedLCV = False
        sMsg = String.Format("{0} - {1}", ConstClassName, NameOf(CreateSortedListsFromMultipleThreads))

        Try

            oStartAt = Now

            StatusBarInfo.Message = "Create sorted lists Collection Views"

            Trace.WriteLine(Environment.NewLine & "-------------------------------------------------------------------" & Environment.NewLine & NameOf(CreateSortedLCV))
            iCount = 0
            For iAnz = 1 To NumThreads
                oThread = New Thread(AddressOf ThreadWorkSortInLists)
                oThreadWorkObject = New ClsThreadWorkObject(oThread, iAnz, ReadAreas(iAnz - 1), _AsyncWorker, _DoWorkEventArgs)
                ThreadsList.Add(oThread)
                oThread.Start(oThreadWorkObject)
            Next

            For Each oThread In ThreadsList
                oThread.Join()
            Next
            Trace.WriteLine("Main thread: Total time to process " & NameOf(ThreadWorkSortInLists) & " from " & NumThreads & " threads = " & DateHelper.GetFormattedTimeSpan(oStartAt))

            CreateSortedLCV = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Function
#End Region

#Region "Erstellen der sortierten Commands-Dictionary aus den Unterlisten mit bereits zugewiesenen UID"

    ''' <summary>
    ''' Erstellt SortedDictionaries auf Basis der FeatureListWrapped und WorkPlaneListWrapped
    ''' </summary>
    ''' <param name="_AsyncWorker">Wird benötigt, um Fortschritt mitzuteilen bzw. Abbruch anzufordern</param>
    ''' <param name="_DoWorkEventArgs">Wird benötigt um die Evetnargs künstilich ändern zu können</param>
    ''' <returns>nicht benutzt</returns>
    Public Function CreateDictionaries(ByRef _AsyncWorker As System.ComponentModel.BackgroundWorker,
                                       ByRef _DoWorkEventArgs As System.ComponentModel.DoWorkEventArgs
                                       ) As Boolean


        Dim sMsg As String
        Dim oStartAt As Date
        Dim oDT As Date

        CreateDictionaries = False

        sMsg = String.Format(Globalization.CultureInfo.CurrentCulture, "{0} - {1}", ConstClassName, NameOf(CreateDictionaries))

        Try

            Trace.WriteLine(Environment.NewLine & "-------------------------------------------------------------------" & Environment.NewLine & NameOf(CreateDictionaries))

            oStartAt = DateAndTime.Now

            StatusBarInfo.Message = "Create sorted dictioanaries"

            oDT = DateAndTime.Now
            ' Filters SortedUidDictionary by wrapper type; every ClsUID must already hold its
            ' WrappedCmd, otherwise the lambda throws and the catch shows the error. ToDictionary
            ' builds a plain Dictionary keyed by command index.
            SortedLabelUidDictionary = SortedUidDictionary.Where(Function(y) y.Value.WrappedCmd.Type = OBTYPE.LABEL).ToDictionary(Function(x) x.Key, Function(x) x.Value)
            Trace.WriteLine(sMsg & " Time to create the " & NameOf(SortedLabelUidDictionary) & " dictionary = " & DateHelper.GetFormattedTimeSpan(oDT))

            oDT = DateAndTime.Now
            SortedWorkplaneUidDictionary = SortedUidDictionary.Where(Function(y) y.Value.WrappedCmd.Type = OBTYPE.POWORKP).ToDictionary(Function(x) x.Key, Function(x) x.Value)
            Trace.WriteLine(sMsg & " Time to create the " & NameOf(SortedWorkplaneUidDictionary) & " dictionary = " & DateHelper.GetFormattedTimeSpan(oDT))

            oDT = DateAndTime.Now
            ' Features and ESF commands together; the next two dictionaries are filtered from this
            ' one rather than from all commands, so both are subsets of it.
            SortedFeaturesAndESFUidDictionary = SortedUidDictionary.Where(Function(y) y.Value.WrappedCmd.IsFeature OrElse y.Value.WrappedCmd.IsESF).ToDictionary(Function(x) x.Key, Function(x) x.Value)
            Trace.WriteLine(sMsg & " Time to create the " & NameOf(SortedFeaturesAndESFUidDictionary) & " dictionary = " & DateHelper.GetFormattedTimeSpan(oDT))

            oDT = DateAndTime.Now
            SortedFeaturesAndESFWithIDUidDictionary = SortedFeaturesAndESFUidDictionary.Where(Function(y) y.Value.WrappedCmd.IsCommandHasID).ToDictionary(Function(x) x.Key, Function(x) x.Value)
            Trace.WriteLine(sMsg & " Time to create the " & NameOf(SortedFeaturesAndESFWithIDUidDictionary) & " dictionary = " & DateHelper.GetFormattedTimeSpan(oDT))

            oDT = DateAndTime.Now
            SortedESFUidDictionary = SortedFeaturesAndESFUidDictionary.Where(Function(y) y.Value.WrappedCmd.IsESF).ToDictionary(Function(x) x.Key, Function(x) x.Value)
            Trace.WriteLine(sMsg & " Time to create the " & NameOf(SortedESFUidDictionary) & " dictionary = " & DateHelper.GetFormattedTimeSpan(oDT))


            ' A new error list on each call, whereas LabelDictionary is created once in the
            ' constructor and is not cleared here.
            LabelErrorList = New List(Of ClsCommandWrapper)

            ' The first label with a given ID wins; a later label with the same ID, or a Nothing
            ' entry, goes to LabelErrorList. Example: labels with the IDs L1, L2, L1 give
            ' LabelDictionary the keys L1 and L2 and put the second L1 into LabelErrorList.
            ' Because LabelDictionary keeps its contents, a second call finds every ID already
            ' present and moves all labels to the error list.
            For Each oLabel In LabelListWrapped
                If oLabel IsNot Nothing AndAlso (Not LabelDictionary.ContainsKey(oLabel.ID)) Then
                    LabelDictionary.Add(oLabel.ID, oLabel)
                Else
                    LabelErrorList.Add(oLabel)
                End If
            Next

            Trace.WriteLine(sMsg & " Time to create the dictionaries = " & DateHelper.GetFormattedTimeSpan(oStartAt))

            CreateDictionaries = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Thread-based alternative to CreateDictionaries: re-creates the five index dictionaries and
    ''' lets ThreadWorkSortInUidDictionaries fill them under SortLock. It reuses ReadAreas from the
    ''' previous pass, needs at least NumThreads of them, and leaves LabelDictionary and
    ''' LabelErrorList untouched.
    ''' </summary>
    Public Function CreateSortedUidDictionaries(ByRef _AsyncWorker As System.ComponentModel.BackgroundWorker, ByRef _DoWorkEventArgs As System.ComponentModel.DoWorkEventArgs) As Boolean


        Dim sMsg As String
        Dim iAnz As Integer
        Dim oThread As Thread
        Dim oThreadWorkObject As ClsThreadWorkObject
        Dim oStartAt As Date

        CreateSortedUidDictionaries = False
        sMsg = String.Format("{0} - {1}", ConstClassName, NameOf(CreateSortedUidDictionaries))

        Try
            oStartAt = DateAndTime.Now

            ' These plain Dictionaries are written by several threads at once, which is why
            ' SortInUidDictionaries adds to them only inside SortLock.
            SortedFeaturesAndESFUidDictionary = New Dictionary(Of Integer, ClsUID)
            SortedFeaturesAndESFWithIDUidDictionary = New Dictionary(Of Integer, ClsUID)
            SortedESFUidDictionary = New Dictionary(Of Integer, ClsUID)
            SortedWorkplaneUidDictionary = New Dictionary(Of Integer, ClsUID)
            SortedLabelUidDictionary = New Dictionary(Of Integer, ClsUID)

            StatusBarInfo.Message = "Create sorted dictionaries"

            Trace.WriteLine(Environment.NewLine & "-------------------------------------------------------------------" & Environment.NewLine & NameOf(CreateSortedUidDictionaries))
            iCount = 0
            For iAnz = 1 To NumThreads
                'Verteilst die Methode ThreadWorkSortInUidDictionaries auf 'iAnz' Threads
                oThread = New Thread(AddressOf ThreadWorkSortInUidDictionaries)
                oThreadWorkObject = New ClsThreadWorkObject(oThread, iAnz, ReadAreas(iAnz - 1), _AsyncWorker, _DoWorkEventArgs)
                ThreadsList.Add(oThread)
                oThread.Start(oThreadWorkObject)
            Next

            ' ThreadsList still holds the threads of earlier passes; Join returns at once for
            ' those that have already ended.
            For Each oThread In ThreadsList
                oThread.Join()
            Next
            Trace.WriteLine("Main thread: Total time to process " & NameOf(ThreadWorkSortInUidDictionaries) & " from " & NumThreads & " threads = " & DateHelper.GetFormattedTimeSpan(oStartAt))

            CreateSortedUidDictionaries = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Function

#End Region

#Region "Einlesen aller PCDLRN-Commands als Kopie mit Hilfe mehrerer Threads"

    ''' <summary>
    ''' Erstellt UidDictionary. Läuft durch Cmds. Erstellt oUID und fügt UID dem UID Dictionary hinzu.
    ''' </summary>
    ''' <param name="_AsyncWorker"></param>
    ''' <param name="_DoWorkEventArgs"></param>
    ''' <param name="_AnzThreads"></param>
    ''' <returns></returns>
    Private Function ReadAllCommandsFromMultipleThreads(ByVal _AsyncWorker As System.ComponentModel.BackgroundWorker, ByRef _DoWorkEventArgs As System.ComponentModel.DoWorkEventArgs, ByVal _AnzThreads As Integer) As Boolean

        Dim iIndex As Integer
        Dim iAnz As Integer
        Dim oThread As Thread
        Dim oThreadWorkObject As ClsThreadWorkObject

        ReadAllCommandsFromMultipleThreads = False
        Dim sMsg As String = String.Format("{0} - {1}", ConstClassName, NameOf(ReadAllCommandsFromMultipleThreads))
        Dim oStartAtMain As Date = DateAndTime.Now

        Try

            ' Cleared before the threads start, so the count check below compares only this run's
            ' entries with Cmds.Count.
            UidDictionary.Clear()

            Dim oStartAt As Date = DateAndTime.Now
            Dim oStartAtComplete As Date = DateAndTime.Now


            ' Timing record that is completed and appended to TimeItTakesList after the threads
            ' have joined.
            Dim oTimeItTake As New ClsTimeItTakes With {.Operation = sMsg, .StartAt = DateHelper.GetFormattedTime}

            ' Cleared so that the Join loop waits only for this pass's threads.
            ThreadsList.Clear()

            ' bei Einlesen von ViewMesspr wurde der Array neu angelegt (Collection.New). Sonst kann es zu Problemen kommen.
            ReadAreas = ClsReadArea.CreateReadAreas(Cmds.Count, _AnzThreads)

            ' The status text needs both StatusBarInfo and Localize; without Localize the previous
            ' message stays.
            If StatusBarInfo IsNot Nothing AndAlso Localize IsNot Nothing Then
                StatusBarInfo.PGBMaximum = 100
                ' The singular or plural thread word is chosen by the number of areas.
                If ReadAreas.Count = 1 Then
                    StatusBarInfo.Message = String.Format("{0} - {1} - {2} {3} {4}...", Localize.Activity.Activity_LeseMessprogramme, PP.Name, Localize.Activity.Activity_Auf, ReadAreas.Count, Localize.Activity.Activity_Thread)
                Else
                    StatusBarInfo.Message = String.Format("{0} - {1} - {2} {3} {4}...", Localize.Activity.Activity_LeseMessprogramme, PP.Name, Localize.Activity.Activity_Auf, ReadAreas.Count, Localize.Activity.Activity_Threads)
                End If
            End If

            ' Lassen mehrere Threads laufen
            iCount = 0
            ' One thread per read area, numbered from 1; ReadAreas(iAnz - 1) is the matching
            ' zero-based area.
            For iAnz = 1 To ReadAreas.Count
                oThread = New Thread(AddressOf ThreadWorkReadAllCommands)
                oThreadWorkObject = New ClsThreadWorkObject(oThread, iAnz, ReadAreas(iAnz - 1), _AsyncWorker, _DoWorkEventArgs)
                ThreadsList.Add(oThread)
                oThread.Start(oThreadWorkObject)
            Next


            Console.WriteLine("Main thread: Call Join(), to wait until all threads in " & NameOf(ThreadWorkReadAllCommands) & " ends.")
            ' Blocks the calling thread until every read thread has ended, whether it finished,
            ' was cancelled or stopped on an exception.
            For Each oThread In ThreadsList
                oThread.Join()
            Next
            Trace.WriteLine("Main thread: Total time to process " & NameOf(ThreadWorkReadAllCommands) & " from " & NumThreads & " threads = " & DateHelper.GetFormattedTimeSpan(oStartAt))


            StatusBarInfo.Message = "Ready"
            If Localize IsNot Nothing Then StatusBarInfo.Message = Localize.Activity.Ready

            ' Alle erreichen nach Update bei 100% an.
            _AsyncWorker.ReportProgress(100, StatusBarInfo)

            oTimeItTake.EndAt = DateHelper.GetFormattedTime
            oTimeItTake.TimeItTake = DateHelper.GetFormattedTimeSpan(oStartAtComplete)
            TimeItTakesList.Add(oTimeItTake)


            Trace.WriteLine("Time to complete " & oTimeItTake.Operation & " = " & oTimeItTake.TimeItTake)

            ' Each command index must have produced one entry. Example: if there are 9000 commands
            ' but one range stopped early after an exception and only 8700 entries exist, Result
            ' becomes FEHLER and the method returns False.
            If UidDictionary.Count <> Cmds.Count Then
                If Debugger.IsAttached Then Stop
                Trace.WriteLine("UidDictionary.Count " & UidDictionary.Count & " <> Cmds.Count " & Cmds.Count)
                _DoWorkEventArgs.Result = ENUM_MESSPROGRAMME_EINLESEN.FEHLER
                ReadAllCommandsFromMultipleThreads = False
                Exit Try
            End If

            ' Result becomes OK only when the counts match.
            _DoWorkEventArgs.Result = ENUM_MESSPROGRAMME_EINLESEN.OK
            ReadAllCommandsFromMultipleThreads = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        Finally
            Trace.WriteLine(ConstClassName & " Time to complete " & NameOf(ReadAllCommandsFromMultipleThreads) & " = " & DateHelper.GetFormattedTimeSpan(oStartAtMain))
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Single-thread variant of the read pass: one area covering all commands, one worker thread
    ''' joined directly, and False when the worker has marked the event args as cancelled. Unlike
    ''' the multi-thread variant, it neither clears UidDictionary nor compares its count.
    ''' </summary>
    Private Function ReadAllCommandsFromSingleThreads(ByVal _AsyncWorker As System.ComponentModel.BackgroundWorker, ByRef _DoWorkEventArgs As System.ComponentModel.DoWorkEventArgs) As Boolean

        Dim oThread As Thread
        Dim oThreadWorkObject As ClsThreadWorkObject
        Dim oDT As Date
        Dim sMsg As String

        ReadAllCommandsFromSingleThreads = False
        sMsg = String.Format("{0} - {1}", ConstClassName, NameOf(ReadAllCommandsFromSingleThreads))

        Try
            oDT = Now

            ' bei Einlesen von ViewMesspr wurde der Array neu angelegt (Collection.New). Sonst kann es zu Problemen kommen.
            ReadAreas = ClsReadArea.CreateReadAreas(Cmds.Count, 1)

            iCount = 0
            oThread = New Thread(AddressOf ThreadWorkReadAllCommands)
            oThreadWorkObject = New ClsThreadWorkObject(oThread, 1, ReadAreas.First, _AsyncWorker, _DoWorkEventArgs)
            oThread.Start(oThreadWorkObject)

            Console.WriteLine("Main thread: Call Join(), to wait until the thread in " & NameOf(ThreadWorkCreatedWrappedCommands) & " ends.")
            oThread.Join()
            Trace.WriteLine("Main thread: Total time to read the pp with " & UidDictionary.Count & " commands from single thread = " & DateHelper.GetFormattedTimeSpan(oDT))
            Trace.WriteLine(sMsg & " Time to complete " & NameOf(ReadAllCommandsFromSingleThreads) & " = " & DateHelper.GetFormattedTimeSpan(oDT))

            ' Cancel is set by the worker's cancellation branch, so a cancelled read returns False
            ' here.
            If _DoWorkEventArgs.Cancel Then
                ReadAllCommandsFromSingleThreads = False
                Exit Try
            End If

            ReadAllCommandsFromSingleThreads = True

        Catch ex As Exception
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Schleife über UidDictionary. Erstellt Wrapper. Wrappers werden in die eigene Liste eingefügt.
    ''' </summary>
    ''' <param name="_AsyncWorker"></param>
    ''' <param name="_DoWorkEventArgs"></param>
    ''' <param name="_AnzThreads"></param>
    ''' <returns></returns>
    Private Function CreateWrappedCommandsFromMultipleThreads(ByVal _AsyncWorker As System.ComponentModel.BackgroundWorker,
                                                              ByVal _DoWorkEventArgs As System.ComponentModel.DoWorkEventArgs,
                                                              ByVal _AnzThreads As Integer,
                                                              ByVal _WCommandsPCD As ClsCommandsWrapperPCD) As Boolean

        Dim iIndex As Integer
        Dim iAnz As Integer
        Dim oThread As Thread
        Dim oThreadWorkObject As ClsThreadWorkObject
        Dim oWrapper As ClsCommandWrapper
        Dim oDT As Date

        CreateWrappedCommandsFromMultipleThreads = False
        Dim sMsg As String = String.Format("{0} - {1}", ConstClassName, NameOf(CreateWrappedCommandsFromMultipleThreads))
        Dim oStartAtMain As Date = DateAndTime.Now
        Try
            Dim oStartAt As Date = DateAndTime.Now
            Dim oStartAtComplete As Date = DateAndTime.Now
            oDT = Now

            Dim oTimeItTake As New ClsTimeItTakes With {.Operation = sMsg, .StartAt = DateHelper.GetFormattedTime}

            ' Copies the concurrently filled dictionary into a SortedDictionary, whose keys
            ' enumerate in ascending index order; the wrap threads and all later passes read from
            ' this copy.
            SortedUidDictionary = New SortedDictionary(Of Integer, ClsUID)(UidDictionary)


            Trace.WriteLine(sMsg & " Time to create " & NameOf(SortedUidDictionary) & " = " & DateHelper.GetFormattedTimeSpan(oStartAt))

            oStartAt = Now

            ' Cleared so the Join below waits only for this pass's threads; the ranges are rebuilt
            ' from Cmds.Count, which equals SortedUidDictionary.Count after a passed read check.
            ThreadsList.Clear()

            ' bei Einlesen von ViewMesspr wurde der Array neu angelegt (Collection.New). Sonst kann es zu Problemen kommen.
            ReadAreas = ClsReadArea.CreateReadAreas(Cmds.Count, _AnzThreads)

            If StatusBarInfo IsNot Nothing AndAlso Localize IsNot Nothing Then
                StatusBarInfo.PGBMaximum = 100
                If ReadAreas.Count = 1 Then
                    StatusBarInfo.Message = String.Format("{0} - {1} - {2} {3} {4}...", Localize.Activity.Activity_CreatingTheWrappedCommands, PP.Name, Localize.Activity.Activity_Auf, ReadAreas.Count, Localize.Activity.Activity_Thread)
                Else
                    StatusBarInfo.Message = String.Format("{0} - {1} - {2} {3} {4}...", Localize.Activity.Activity_CreatingTheWrappedCommands, PP.Name, Localize.Activity.Activity_Auf, ReadAreas.Count, Localize.Activity.Activity_Threads)
                End If
            End If


            ' Lassen mehrere Threads laufen
            iCount = 0
            For iAnz = 1 To ReadAreas.Count
                oThread = New Thread(AddressOf ThreadWorkCreatedWrappedCommands)
                oThreadWorkObject = New ClsThreadWorkObject(oThread, iAnz, ReadAreas(iAnz - 1), _AsyncWorker, _DoWorkEventArgs)
                ThreadsList.Add(oThread)
                oThread.Start(oThreadWorkObject)
            Next

            Console.WriteLine("Main thread: Call Join(), to wait until all threads in " & NameOf(ThreadWorkCreatedWrappedCommands) & " ends.")
            For Each oThread In ThreadsList
                oThread.Join()
            Next

            Trace.WriteLine("Main thread: Total time to process " & NameOf(ThreadWorkCreatedWrappedCommands) & " from " & NumThreads & " threads = " & DateHelper.GetFormattedTimeSpan(oStartAt))

            StatusBarInfo.Message = "Ready"
            If Localize IsNot Nothing Then StatusBarInfo.Message = Localize.Activity.Ready
            ' Alle erreichen nach Update bei 100% an.
            _AsyncWorker.ReportProgress(100, StatusBarInfo)

            ' Adds the wrappers to the collection in ascending index order on the calling thread,
            ' after all wrap threads have joined, and gives each one the shared
            ' ClsCommandsWrapperPCD. A ClsUID whose wrapper is Nothing makes the assignment throw,
            ' and the method then returns False.
            For Each oWrapper In (From x As ClsUID In SortedUidDictionary.Values
                                  Select x.WrappedCmd)
                oWrapper.WCommandsPCD = _WCommandsPCD
                Me.Add(oWrapper)
            Next

            ' True is set only after every wrapper has been added; the timing record below does
            ' not affect the result.
            CreateWrappedCommandsFromMultipleThreads = True

            oTimeItTake.EndAt = DateHelper.GetFormattedTime
            oTimeItTake.TimeItTake = DateHelper.GetFormattedTimeSpan(oStartAtComplete)
            TimeItTakesList.Add(oTimeItTake)
            Trace.WriteLine("Time to complete " & oTimeItTake.Operation & " = " & oTimeItTake.TimeItTake)

        Catch ex As Exception
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        Finally
            Trace.WriteLine(ConstClassName & " Time to complete " & NameOf(CreateWrappedCommandsFromMultipleThreads) & " = " & DateHelper.GetFormattedTimeSpan(oStartAtMain))
        End Try
    End Function


#Region "Sortieren der Commands in die Listen _CmdListList, _FromsListList, _LabelDictionary"
    ''' <summary>
    ''' Appends one wrapper to the typed lists it belongs to. A feature or ESF command goes to
    ''' FeatureListWrapped and, where it applies, also to FeatureWithIDListWrapped and
    ''' ESFFeatureListWrapped. Otherwise a POWORKP command goes to WorkplaneListWrapped and a LABEL
    ''' command to LabelListWrapped, and any other command goes to no list.
    ''' </summary>
    Private Function SortInLists(ByVal x As ClsCommandWrapper) As Boolean
        Dim oStartAt As Date
        Dim sMsg As String

        SortInLists = False

        Try
            oStartAt = Now

            'Die gefundenen Commands in die verschiedenen Listen eintragen
            SyncLock SortLock
                ' List(Of T).Add is not thread-safe, and several sort threads call this method at
                ' once, so all five lists are updated inside one lock.
                If x.IsFeature OrElse x.IsESF Then
                    FeatureListWrapped.Add(x)
                    If x.IsCommandHasID Then
                        FeatureWithIDListWrapped.Add(x)
                    End If
                    If x.IsESF Then
                        ESFFeatureListWrapped.Add(x)
                    End If
                ElseIf x.Type = OBTYPE.POWORKP Then
                    WorkplaneListWrapped.Add(x)
                ElseIf x.Type = OBTYPE.LABEL Then
                    LabelListWrapped.Add(x)
                End If
            End SyncLock

            SortInLists = True
        Catch ex As Exception
            sMsg = String.Format(Globalization.CultureInfo.CurrentCulture, "{0} - {1}", ConstClassName, NameOf(SortInLists))
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

    End Function
#End Region

#Region "Sortieren der Commands in die Uid-Dictionary"

    ''' <summary>
    ''' Methode zum Sortieren der bereits kopierten Commands
    ''' </summary>
    ''' <param name="_DictionaryEntry">
    '''  _DictionaryEntry.Key Integer
    ''' _DictionaryEntry.Value ClsUID
    ''' </param>
    ''' <returns></returns>
    Private Function SortInUidDictionaries(ByVal _DictionaryEntry As System.Collections.DictionaryEntry) As Boolean
        Dim oStartAt As Date
        Dim sMsg As String
        Dim oCmd As ClsCommandWrapper

        SortInUidDictionaries = False

        Try
            oStartAt = Now

            ' Uses the same classification as SortInLists, but adds the ClsUID under its index to
            ' the five dictionaries created by CreateSortedUidDictionaries.
            oCmd = CType(_DictionaryEntry.Value, ClsUID).WrappedCmd

            'Die gefundenen Commands in die verschiedenen Dictionaries eintragen
            SyncLock SortLock
                ' Dictionary.Add throws for an index that is already present; the exception is
                ' caught below and shown, and the method returns False.
                If oCmd.IsFeature OrElse oCmd.IsESF Then
                    SortedFeaturesAndESFUidDictionary.Add(CInt(_DictionaryEntry.Key), CType(_DictionaryEntry.Value, ClsUID))
                    If oCmd.IsCommandHasID Then
                        SortedFeaturesAndESFWithIDUidDictionary.Add(CInt(_DictionaryEntry.Key), CType(_DictionaryEntry.Value, ClsUID))
                    End If
                    If oCmd.IsESF Then
                        SortedESFUidDictionary.Add(CInt(_DictionaryEntry.Key), CType(_DictionaryEntry.Value, ClsUID))
                    End If
                ElseIf oCmd.Type = OBTYPE.POWORKP Then
                    SortedWorkplaneUidDictionary.Add(CInt(_DictionaryEntry.Key), CType(_DictionaryEntry.Value, ClsUID))
                ElseIf oCmd.Type = OBTYPE.LABEL Then
                    SortedLabelUidDictionary.Add(CInt(_DictionaryEntry.Key), CType(_DictionaryEntry.Value, ClsUID))
                End If
            End SyncLock

            SortInUidDictionaries = True
        Catch ex As Exception
            sMsg = String.Format(Globalization.CultureInfo.CurrentCulture, "{0} - {1}", ConstClassName, NameOf(SortInUidDictionaries))
            MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

    End Function
#End Region

    ''' <summary>Das PCDLRN Commands object mit allen Objecten sortiert nach der Reihenfolge aufsteigend</summary>
    Private _Cmds As PCDLRN.Commands

    ''' <summary>
    ''' Set by the constructor from PP.Commands and again in CreateInstance from its argument; the
    ''' read pass walks it, and its Count is the reference value for the read check.
    ''' </summary>
    Public Property Cmds As PCDLRN.Commands
        Get
            Return _Cmds
        End Get
        Set(value As PCDLRN.Commands)
            _Cmds = value
        End Set
    End Property

#Region "Variables/Properties for class ClsCommands"

    ''' <summary>
    ''' Filled by SortInLists with every feature and ESF wrapper; HasFeatures reads it.
    ''' </summary>
    Public Property FeatureListWrapped As List(Of ClsCommandWrapper)
    Public Property DimensionListWrapped As List(Of ClsCommandWrapper)
    Public Property CommentListWrapped As List(Of ClsCommandWrapper)
    Public Property FidesCommentListWrapped As List(Of ClsCommandWrapper)
    Public Property LabelListWrapped As List(Of ClsCommandWrapper)
    Public Property ESFFeatureListWrapped As List(Of ClsCommandWrapper)
    Public Property WorkplaneListWrapped As List(Of ClsCommandWrapper)
    ''' <summary>
    ''' Keyed by label ID and holding the first label for each ID; filled by CreateDictionaries.
    ''' </summary>
    Public Property LabelDictionary As Dictionary(Of String, ClsCommandWrapper)
    ''' <summary>
    ''' Labels that were Nothing or whose ID was already present in LabelDictionary.
    ''' </summary>
    Public Property LabelErrorList As List(Of ClsCommandWrapper)
    Public Property AttachCommandsList As List(Of ClsCommandWrapper)

    ''' <summary>
    ''' stating if a feature exists
    ''' </summary>
    ''' <value>Returns a boolean</value>
    ''' <returns>Boolean value</returns>
    Public ReadOnly Property HasFeatures As Boolean
        Get
            ' False both before the sort pass has created the list and when the program has no
            ' feature or ESF command.
            If FeatureListWrapped IsNot Nothing AndAlso FeatureListWrapped.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

#End Region

#Region "Variables for class ClsCommands"

    ''' <summary>Liste mit den Features (ohne Messobjekt Programm-Header)</summary>
    Private _FeatureWithIDListWrapped As List(Of ClsCommandWrapper)
    ''' <summary>
    ''' The feature and ESF wrappers for which IsCommandHasID is True, always a subset of
    ''' FeatureListWrapped.
    ''' </summary>
    Public Property FeatureWithIDListWrapped As List(Of ClsCommandWrapper)
        Get
            Return _FeatureWithIDListWrapped
        End Get
        Set(value As List(Of ClsCommandWrapper))
            _FeatureWithIDListWrapped = value
        End Set
    End Property

    ''' <summary>
    ''' sortierte Dictionaries
    ''' </summary>
    Public Property SortedFeaturesAndESFUidDictionary As Dictionary(Of Integer, ClsUID)
    ''' <summary>
    ''' These dictionaries are filled either by CreateDictionaries through LINQ filters or by
    ''' CreateSortedUidDictionaries through threads; each maps a command index to its ClsUID.
    ''' </summary>
    Public Property SortedFeaturesAndESFWithIDUidDictionary As Dictionary(Of Integer, ClsUID)
    Public Property SortedESFUidDictionary As Dictionary(Of Integer, ClsUID)
    Public Property SortedWorkplaneUidDictionary As Dictionary(Of Integer, ClsUID)
    Public Property SortedLabelUidDictionary As Dictionary(Of Integer, ClsUID)

#End Region

#Region "Thread work object"

    ''' <summary>
    ''' Bundles what a worker thread needs and is passed as the single Object argument of
    ''' Thread.Start: the thread itself for Interrupt, a number for log messages, the index range,
    ''' the worker for progress and cancellation, and the shared event args that receive the
    ''' cancelled result.
    ''' </summary>
    Public Class ClsThreadWorkObject

        Public Sub New(ByVal _Thread As System.Threading.Thread,
                       ByVal _ThreadNumber As Integer,
                       ByVal _ReadArea As ClsReadArea,
                       ByVal _AsyncWorker As System.ComponentModel.BackgroundWorker,
                       ByVal _e As System.ComponentModel.DoWorkEventArgs)
            Dim sMsg As String = String.Format("{0} - Sub New(1)", "ClsThreadWorkObject")

            Try
                Thread = _Thread
                ThreadNumber = _ThreadNumber
                ReadArea = _ReadArea
                AsyncWorker = _AsyncWorker
                DoWorkEventArgs = _e

                ' ReportProgress throws InvalidOperationException when WorkerReportsProgress is
                ' False, and CancellationPending only becomes True when cancellation is supported,
                ' so the workers rely on both flags.
                If Not AsyncWorker.WorkerReportsProgress Then
                    Stop
                End If

                If Not AsyncWorker.WorkerSupportsCancellation Then
                    Stop
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, sMsg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End Try
        End Sub

        Public Property Thread As System.Threading.Thread
        Public Property ReadArea As ClsReadArea
        Public Property AsyncWorker As System.ComponentModel.BackgroundWorker
        Public Property DoWorkEventArgs As System.ComponentModel.DoWorkEventArgs
        Public Property ThreadNumber As Integer

    End Class

#End Region

Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
End Class
