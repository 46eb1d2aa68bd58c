' Stand-in for PCDLRN's Application, ApplicationObjectEvents, IPartPrograms/PartPrograms and
' PartProgram of PC-DMIS's automation library: only the members the callers use (IPartPrograms
' holds the members that Common.PCDWrapper's ClsPPsWrapper implements). ApplicationClass,
' PartProgramsClass and PartProgramClass are a plain implementation: an application whose part
' programs hold their commands. What only the host program can do (open a file, migrate a
' routine, …) throws NotImplementedException.
Imports System.ComponentModel
Imports System.Runtime.InteropServices

Public Interface Application
    ReadOnly Property ActivePartProgram As PartProgram
    ReadOnly Property PartPrograms As PartPrograms
    Property Visible As Boolean
    ReadOnly Property VersionString As String
    ReadOnly Property LockObjectCount As Integer
    ReadOnly Property ApplicationEvents As ApplicationObjectEvents
End Interface

''' <summary>
''' The events PC-DMIS raises for the application; the stand-in raises none.
''' </summary>
Public Class ApplicationObjectEvents
    Public Event OnClosingApplication(UserExit As Boolean, LockObjectCount As Integer)
    Public Event OnQuickFeatureSelection(QuickFeatureSelection As QuickFeatureSelection)
    Public Event OnObjectAboutToExecute(PartProg As PartProgram, Cmmd As Command)
End Class

Public Interface IPartPrograms
    Function Init(_MeasurementRoutines As IPartPrograms, _AsyncWorker As BackgroundWorker, ByRef _DoWorkEventArgs As DoWorkEventArgs) As Boolean
    Sub CloseAll()
    Function Item(NameorNum As Object) As PartProgram
    Function Remove(NameorNum As Object) As Boolean
    Function Open(FileName As String, MachineName As String) As PartProgram
    Function Add(Name As String, Units As UNITTYPE, Machine As String, ProbeFile As String) As PartProgram
    Function OpenRoutine(FileName As String, CadFileName As String, MachineName As String) As PartProgram
    Function OpenInspectionPlan(FileName As String, CadFileName As String, PlanFileName As String) As PartProgram
    Function CreateRoutine(FileName As String, CadFileName As String, MachineName As String, ProbeFile As String) As PartProgram
    Function CreateRoutineFromInspectionPlan(FileName As String, CadFileName As String, PlanFileName As String, MachineName As String) As PartProgram
    Function CreateInspectionPlan(FileName As String, CadFileName As String) As PartProgram
    Function CreateInspectionPlanFromPlanXml(FileName As String, CadFileName As String, PlanXmlFile As String) As PartProgram
    Function OpenEx(FileName As String, MachineName As String, IncludeCAD As Boolean, ByRef out_StatusCode As OpenRoutineStatus) As PartProgram
    Function OpenRoutineEx(FileName As String, CadFileName As String, MachineName As String, ByRef out_StatusCode As OpenRoutineStatus) As PartProgram
    Function GetMiniRoutineInfoList(RoutineFullPath As String) As MiniroutineInfoList
    Function GetMarkedSetInfoList(RoutineFullPath As String) As MarkedSetInfoList
    Function _Item(NameorNum As Object) As PartProgram
    ReadOnly Property Count As Integer
    ReadOnly Property Application As Application
    ReadOnly Property Parent As Application
    Property NewEnum() As Object
    Function MigrateRoutine(FileName As String, MachineName As String, MigratedWithReportPath As String, MigratedWithoutReportPath As String, ByRef out_StatusCode As OpenRoutineStatus) As Integer
    Function Add2(Name As String, Units As UNITTYPE, STANDARD As GDTTYPE, Machine As String, ProbeFile As String) As PartProgram
End Interface

Public Interface PartPrograms
    Inherits IPartPrograms
End Interface

Public Interface PartProgram
    ReadOnly Property Name As String
    ReadOnly Property FullName As String
    ReadOnly Property Parent As Application
    ReadOnly Property Commands As Commands
    ReadOnly Property Probes As Probes
    ''' <summary>
    ''' The arm (1 or 2) whose commands are read and written, on a machine with two arms.
    ''' </summary>
    Property CurrentArm As Integer
    Sub Close()
    Sub RefreshPart()
End Interface

<ProgId("PCDLRN.Application")>
Public Class ApplicationClass
    Implements Application

    Public Sub New()
        PartPrograms = New PartProgramsClass(Me)
    End Sub

    ''' <summary>
    ''' The part program last added, until Activate names another.
    ''' </summary>
    Public Property ActivePartProgram As PartProgram Implements Application.ActivePartProgram
    Public ReadOnly Property PartPrograms As PartPrograms Implements Application.PartPrograms
    ''' <summary>
    ''' In this stub Visible only stores its value, unlike PC-DMIS, where setting it shows or hides
    ''' the program's main window.
    ''' </summary>
    Public Property Visible As Boolean Implements Application.Visible
    ''' <summary>
    ''' In this stub this stays the empty string unless it is set, unlike PC-DMIS, which reports its
    ''' own version here.
    ''' </summary>
    Public Property VersionString As String = String.Empty Implements Application.VersionString
    Public Property LockObjectCount As Integer Implements Application.LockObjectCount
    Public ReadOnly Property ApplicationEvents As New ApplicationObjectEvents Implements Application.ApplicationEvents
End Class

''' <summary>
''' The open part programs, counted from 1.
''' </summary>
Public Class PartProgramsClass
    Implements PartPrograms

    Private ReadOnly _Programs As New List(Of PartProgram)

    Public Sub New(Application As Application)
        Me.Application = Application
    End Sub

    Public ReadOnly Property Application As Application Implements IPartPrograms.Application, IPartPrograms.Parent
    Public Property NewEnum As Object Implements IPartPrograms.NewEnum

    Public ReadOnly Property Count As Integer Implements IPartPrograms.Count
        Get
            Return _Programs.Count
        End Get
    End Property

    ''' <summary>
    ''' By place (from 1) or by name; Nothing when there is none.
    ''' </summary>
    Public Function Item(NameorNum As Object) As PartProgram Implements IPartPrograms.Item, IPartPrograms._Item
        If TypeOf NameorNum Is String Then Return _Programs.FirstOrDefault(Function(p) p.Name = CStr(NameorNum))
        Dim i As Integer = CInt(NameorNum)
        Return If(i >= 1 AndAlso i <= _Programs.Count, _Programs(i - 1), Nothing)
    End Function

    ''' <summary>
    ''' A new empty part program; it becomes the active one. Units, machine and probe file are not kept.
    ''' </summary>
    Public Function Add(Name As String, Units As UNITTYPE, Machine As String, ProbeFile As String) As PartProgram Implements IPartPrograms.Add
        Dim pp As New PartProgramClass(Application, Name)
        _Programs.Add(pp)
        DirectCast(Application, ApplicationClass).ActivePartProgram = pp
        Return pp
    End Function

    Public Function Remove(NameorNum As Object) As Boolean Implements IPartPrograms.Remove
        Dim pp = If(TypeOf NameorNum Is PartProgram, DirectCast(NameorNum, PartProgram), Item(NameorNum))
        If pp Is Nothing Then Return False
        pp.Close()
        Return True
    End Function

    Friend Sub Closed(pp As PartProgram)
        _Programs.Remove(pp)
        Dim app = DirectCast(Application, ApplicationClass)
        If app.ActivePartProgram Is pp Then app.ActivePartProgram = _Programs.LastOrDefault
    End Sub

    Public Sub CloseAll() Implements IPartPrograms.CloseAll
        For Each pp In _Programs.ToList
            pp.Close()
        Next
    End Sub

#Region "Only the host program opens, creates and migrates routines"
    Public Function Init(_MeasurementRoutines As IPartPrograms, _AsyncWorker As BackgroundWorker, ByRef _DoWorkEventArgs As DoWorkEventArgs) As Boolean Implements IPartPrograms.Init
        Throw New NotImplementedException
    End Function

    Public Function Open(FileName As String, MachineName As String) As PartProgram Implements IPartPrograms.Open
        Throw New NotImplementedException
    End Function

    Public Function OpenRoutine(FileName As String, CadFileName As String, MachineName As String) As PartProgram Implements IPartPrograms.OpenRoutine, IPartPrograms.OpenInspectionPlan, IPartPrograms.CreateInspectionPlanFromPlanXml
        Throw New NotImplementedException
    End Function

    Public Function CreateRoutine(FileName As String, CadFileName As String, MachineName As String, ProbeFile As String) As PartProgram Implements IPartPrograms.CreateRoutine, IPartPrograms.CreateRoutineFromInspectionPlan
        Throw New NotImplementedException
    End Function

    Public Function CreateInspectionPlan(FileName As String, CadFileName As String) As PartProgram Implements IPartPrograms.CreateInspectionPlan
        Throw New NotImplementedException
    End Function

    Public Function OpenEx(FileName As String, MachineName As String, IncludeCAD As Boolean, ByRef out_StatusCode As OpenRoutineStatus) As PartProgram Implements IPartPrograms.OpenEx
        Throw New NotImplementedException
    End Function

    Public Function OpenRoutineEx(FileName As String, CadFileName As String, MachineName As String, ByRef out_StatusCode As OpenRoutineStatus) As PartProgram Implements IPartPrograms.OpenRoutineEx
        Throw New NotImplementedException
    End Function

    Public Function GetMiniRoutineInfoList(RoutineFullPath As String) As MiniroutineInfoList Implements IPartPrograms.GetMiniRoutineInfoList
        Throw New NotImplementedException
    End Function

    Public Function GetMarkedSetInfoList(RoutineFullPath As String) As MarkedSetInfoList Implements IPartPrograms.GetMarkedSetInfoList
        Throw New NotImplementedException
    End Function

    Public Function MigrateRoutine(FileName As String, MachineName As String, MigratedWithReportPath As String, MigratedWithoutReportPath As String, ByRef out_StatusCode As OpenRoutineStatus) As Integer Implements IPartPrograms.MigrateRoutine
        Throw New NotImplementedException
    End Function

    Public Function Add2(Name As String, Units As UNITTYPE, STANDARD As GDTTYPE, Machine As String, ProbeFile As String) As PartProgram Implements IPartPrograms.Add2
        Throw New NotImplementedException
    End Function
#End Region
End Class

Public Class PartProgramClass
    Implements PartProgram

    Public Sub New(Parent As Application, Name As String)
        Me.Parent = Parent
        Me.Name = Name
        FullName = Name
        Commands = New CommandsClass(Me)
    End Sub

    Public ReadOnly Property Name As String Implements PartProgram.Name
    Public ReadOnly Property Parent As Application Implements PartProgram.Parent
    Public ReadOnly Property Commands As Commands Implements PartProgram.Commands
    ''' <summary>
    ''' In this stub this is Nothing unless it is set, unlike PC-DMIS, which gives the part
    ''' program's probe collection.
    ''' </summary>
    Public Property Probes As Probes Implements PartProgram.Probes
    Public Property CurrentArm As Integer = 1 Implements PartProgram.CurrentArm
    Public Property FullName As String Implements PartProgram.FullName

    Public Sub Close() Implements PartProgram.Close
        DirectCast(Parent.PartPrograms, PartProgramsClass).Closed(Me)
    End Sub

    ''' <summary>
    ''' Does nothing in this stub; in PC-DMIS it refreshes the part program's display.
    ''' </summary>
    Public Sub RefreshPart() Implements PartProgram.RefreshPart
    End Sub
End Class
