' Wraps the measurement programs of a PCDLRN application into a bindable ObservableCollection of
' ClsPPWrapper and keeps a parallel WrappedPPList in step with it. One constructor fills both
' through Init and reports progress through a BackgroundWorker, while the other builds wrappers
' straight from an Application. Init rebuilds both lists, stops as soon as a wrapper sets the
' worker result to FEHLER, and fixes the active-program wrapper by matching FullName. Add and
' Remove change the underlying PCDLRN collection and the two lists together, while Count and _Item
' read the PCDLRN collection directly rather than the wrappers.
Imports PCDLRN
Imports Common.BasisKlassen
Imports Common.CommonEnumerations
Imports System.Windows
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Public Class ClsPPsWrapper
    Inherits ObservableCollection(Of ClsPPWrapper)
    Implements INotifyPropertyChanged
    Implements IPartPrograms

    Private Const ConstClassName As String = "ClsPPsWrapper"

    ''' <summary>
    ''' Set only by the first constructor and handed to every ClsPPWrapper that Init builds; the
    ''' Application constructor leaves it False.
    ''' </summary>
    Private ReadOnly IsCreateWrappedCommands As Boolean

    ''' <summary>
    ''' Init catches its own exceptions and shows them, so an instance can come out of this
    ''' constructor holding only some programs, or none.
    ''' </summary>
    Public Sub New(_IsCreateWrappedCommands As Boolean, _MeasurementRoutines As IPartPrograms,
                   _AsyncWorker As BackgroundWorker, ByRef _DoWorkEventArgs As DoWorkEventArgs)
        Dim _FN As String = $"{ConstClassName} - Sub New(1)"

        Try
            ' Must be assigned before Init runs, because Init passes it to each wrapper it
            ' creates.
            IsCreateWrappedCommands = _IsCreateWrappedCommands

            Me.Init(_MeasurementRoutines, _AsyncWorker, _DoWorkEventArgs)

            If _DoWorkEventArgs.Result = ENUM_MESSPROGRAMME_EINLESEN.FEHLER Then
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, _FN, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the two-argument ClsPPWrapper constructor, which receives this collection as parent; no
    ''' worker is involved and no active-program wrapper is recorded.
    ''' </summary>
    Public Sub New(ByRef _Application As PCDLRN.Application)
        Dim _FN As String = $"{ConstClassName} - Sub New(ByRef _Application As PCDLRN.MyApplication)"

        Try
            PartPrograms = _Application.PartPrograms

            ' Reads items from index 1 to Count, as Init does. With no programs the loop never
            ' runs and WrappedPPList stays Nothing, which ActiveWrappedPP answers with Nothing.
            For i = 1 To PartPrograms.Count
                Dim PP = _Application.PartPrograms.Item(i)

                Dim _PPWrapper As New ClsPPWrapper(PP, Me)
                If WrappedPPList Is Nothing Then
                    WrappedPPList = New List(Of ClsPPWrapper)
                End If
                WrappedPPList.Add(_PPWrapper)
                Me.Add(_PPWrapper)
            Next

        Catch ex As Exception
            MessageBox.Show(ex.Message, _FN, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
    End Sub

#Region "Implements INotifyPropertyChanged"
    Public Event PropertyChanged As PropertyChangedEventHandler _
    Implements INotifyPropertyChanged.PropertyChanged

    Protected Sub OnPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
#End Region

    ''' <summary>
    ''' Looks up the active program on every read through the application, unlike
    ''' ActiveMessprogrammWrapper, which is fixed when Init runs. SingleOrDefault gives Nothing when
    ''' no wrapper matches and throws if two wrappers share a FullName.
    ''' </summary>
    Public ReadOnly Property ActiveWrappedPP As ClsPPWrapper
        Get
            Dim _ActivePP As ClsPPWrapper
            If WrappedPPList IsNot Nothing Then
                Dim _PPFullName As String = PartPrograms.Application.ActivePartProgram.FullName
                _ActivePP = WrappedPPList.Where(Function(x) String.Equals(x.FullName, _PPFullName)).SingleOrDefault
            Else
                _ActivePP = Nothing
            End If

            Return _ActivePP
        End Get
    End Property

    ''' <summary>
    ''' Liste der Messprogramme
    ''' </summary>
    Public Property WrappedPPList() As List(Of ClsPPWrapper)

    ''' <summary>
    ''' Set by both constructors and by Init; Add, Count and _Item all go through it, so it has to
    ''' be set before they are used.
    ''' </summary>
    Public Property PartPrograms() As PartPrograms

    ''' <summary>
    ''' Aktives Messprogramm
    ''' </summary>
    ''' <returns></returns>
    Public Property ActiveMessprogrammWrapper() As ClsPPWrapper

#Region "Wrappers für die Properties/Methoden von IPartPrograms"
    ''' <summary>
    ''' List und Collection der Messprogramme initialisieren.
    ''' </summary>
    ''' <param name="_MeasurementRoutines">Referenz auf die IParts Instanz</param>
    ''' <param name="_DoWorkEventArgs">Worker-Enumeration</param>
    Public Function Init(_MeasurementRoutines As IPartPrograms,
                      _AsyncWorker As BackgroundWorker, ByRef _DoWorkEventArgs As DoWorkEventArgs) As Boolean Implements IPartPrograms.Init
        Dim _FN As String = $"{ConstClassName} - {NameOf(Init)}"

        Try
            Me.PartPrograms = _MeasurementRoutines

            ' Name des aktiven Messprogramms ermitteln
            Dim _PPFullName As String = _MeasurementRoutines.Parent.ActivePartProgram.FullName

            ' The list and the bindable collection are both rebuilt on each call.
            Me.WrappedPPList = New List(Of ClsPPWrapper)
            Me.Clear()
            ' Each wrapper is built from the live item, and its constructor may write to
            ' _DoWorkEventArgs.Result, which is checked right after.
            For i = 1 To _MeasurementRoutines.Count
                Dim _PP = _MeasurementRoutines.Item(i)

                Dim _PPWrapper As New ClsPPWrapper(Me.IsCreateWrappedCommands, _MeasurementRoutines.Item(i),
                                                   _AsyncWorker, _DoWorkEventArgs)

                ' On FEHLER the current wrapper is discarded and False is returned at once,
                ' keeping the wrappers built so far and leaving ActiveMessprogrammWrapper
                ' unchanged; with three programs and a failure on the second, one wrapper remains.
                If _DoWorkEventArgs.Result = ENUM_MESSPROGRAMME_EINLESEN.FEHLER Then
                    Return False
                Else
                    Me.WrappedPPList.Add(_PPWrapper)
                    Me.Add(_PPWrapper)
                End If

            Next

            ' Instanz des aktuell aktiven Messprogramms
            Me.ActiveMessprogrammWrapper = Me.Where(Function(x) String.Equals(x.FullName, _PPFullName)).SingleOrDefault
            Return True
        Catch ex As Exception
            ' After the message the function ends without a Return, so the caller gets the default
            ' value False.
            MessageBox.Show(ex.Message, _FN, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

    End Function

    Sub CloseAll() Implements IPartPrograms.CloseAll
        Throw New NotImplementedException
    End Sub

    Private Function Item(NameorNum As Object) As PartProgram Implements IPartPrograms.Item
        Throw New NotImplementedException
    End Function

    Function Remove(NameorNum As Object) As Boolean Implements IPartPrograms.Remove
        Dim _FN As String = $"{ConstClassName} - {NameOf(Remove)}"

        Try
            ' Only an argument whose runtime type is exactly ClsPPWrapper is acted on; a name, a
            ' number or a derived type changes nothing and still returns True.
            If NameorNum.GetType Is GetType(ClsPPWrapper) Then
                Dim _PtPr As ClsPPWrapper = TryCast(NameorNum, ClsPPWrapper)
                ' The program is closed before the wrapper is dropped, so a failing Close leaves
                ' the wrapper in the list and in the bindable collection.
                _PtPr.PP.Close()
                Me.WrappedPPList.Remove(_PtPr)
                ' MyBase.Remove takes the item out of the observable collection, which raises
                ' CollectionChanged for bound views.
                MyBase.Remove(_PtPr)
            End If

            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, _FN, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try

        Throw New NotImplementedException
    End Function

    Function Open(FileName As String, MachineName As String) As PartProgram Implements IPartPrograms.Open
        Throw New NotImplementedException
    End Function

    Public Overloads Function Add(Name As String, Units As UNITTYPE, Machine As String, ProbeFile As String) As PartProgram Implements IPartPrograms.Add
        PartPrograms.Add(Name, Units, Machine, ProbeFile)

        ' The new program is taken to be the last item; with two programs before the call, Item(3)
        ' is read. This depends on the PCDLRN Add appending at the end.
        Dim _Pp As PartProgram = PartPrograms.Item(PartPrograms.Count)

        ' The single-argument constructor does not receive a parent, so WParent is set on the next
        ' steps before the wrapper is stored.
        Dim _PPWrapper As New ClsPPWrapper(_Pp)
        If Me.WrappedPPList Is Nothing Then
            Me.WrappedPPList = New List(Of ClsPPWrapper)
        End If

        _PPWrapper.WParent = Me
        Me.WrappedPPList.Add(_PPWrapper)
        Me.Add(_PPWrapper)

        ' Returns the raw PartProgram rather than the wrapper, matching the IPartPrograms
        ' signature.
        Return _Pp

    End Function

    Function OpenRoutine(FileName As String, CadFileName As String,
                        MachineName As String) As PartProgram Implements IPartPrograms.OpenRoutine
        Throw New NotImplementedException
    End Function

    Function OpenInspectionPlan(FileName As String, CadFileName As String,
                               PlanFileName As String) As PartProgram Implements IPartPrograms.OpenInspectionPlan
        Throw New NotImplementedException
    End Function

    Function CreateRoutine(FileName As String, CadFileName As String,
                          MachineName As String, ProbeFile As String) As PartProgram Implements IPartPrograms.CreateRoutine
        Throw New NotImplementedException
    End Function

    Function CreateRoutineFromInspectionPlan(FileName As String, CadFileName As String,
                                            PlanFileName As String, MachineName As String) As PartProgram Implements IPartPrograms.CreateRoutineFromInspectionPlan
        Throw New NotImplementedException
    End Function

    Function CreateInspectionPlan(FileName As String, CadFileName As String) As PartProgram Implements IPartPrograms.CreateInspectionPlan
        Throw New NotImplementedException
    End Function

    Function CreateInspectionPlanFromPlanXml(FileName As String, CadFileName As String, PlanXmlFile As String) As PartProgram Implements IPartPrograms.CreateInspectionPlanFromPlanXml
        Throw New NotImplementedException
    End Function

    Function OpenEx(FileName As String, MachineName As String, IncludeCAD As Boolean, ByRef out_StatusCode As OpenRoutineStatus) As PartProgram Implements IPartPrograms.OpenEx
        Throw New NotImplementedException
    End Function

    Function OpenRoutineEx(FileName As String, CadFileName As String, MachineName As String, ByRef out_StatusCode As OpenRoutineStatus) As PartProgram Implements IPartPrograms.OpenRoutineEx
        Throw New NotImplementedException
    End Function

    Function GetMiniRoutineInfoList(RoutineFullPath As String) As MiniroutineInfoList Implements IPartPrograms.GetMiniRoutineInfoList
        Throw New NotImplementedException
    End Function

    Function GetMarkedSetInfoList(RoutineFullPath As String) As MarkedSetInfoList Implements IPartPrograms.GetMarkedSetInfoList
        Throw New NotImplementedException
    End Function

    ''' <summary>
    ''' Messprogramm mit Index liefern.
    ''' </summary>
    ''' <param name="NameorNum"></param>
    ''' <returns></returns>
    Function _Item(NameorNum As Object) As PartProgram Implements IPartPrograms._Item
        ' Delegates to the PCDLRN collection, so the result is an unwrapped PartProgram and not
        ' the matching ClsPPWrapper.
        Return PartPrograms._Item(NameorNum)
    End Function

    ReadOnly Property Count As Integer Implements IPartPrograms.Count
        Get
            ' Counts the PCDLRN programs, not the wrappers; after Init stops early on FEHLER this
            ' is larger than the number of items in the collection.
            Return PartPrograms.Count
        End Get
    End Property


    ReadOnly Property Application As PCDLRN.Application Implements IPartPrograms.Application
        Get
            Throw New NotImplementedException
        End Get
    End Property

    ReadOnly Property Parent As PCDLRN.Application Implements IPartPrograms.Parent
        Get
            Throw New NotImplementedException
        End Get
    End Property

    Property NewEnum() As Object Implements IPartPrograms.NewEnum
        Get
            Throw New NotImplementedException
        End Get
        Set(value As Object)
            Throw New NotImplementedException
        End Set
    End Property

    Function MigrateRoutine(FileName As String, MachineName As String, MigratedWithReportPath As String,
                           MigratedWithoutReportPath As String, ByRef out_StatusCode As PCDLRN.OpenRoutineStatus) As Integer Implements IPartPrograms.MigrateRoutine
        Throw New NotImplementedException
    End Function

    Function Add2(Name As String, Units As UNITTYPE, STANDARD As GDTTYPE, Machine As String, ProbeFile As String) As PartProgram Implements IPartPrograms.Add2
        Throw New NotImplementedException
    End Function

#End Region

End Class
