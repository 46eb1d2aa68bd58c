' Wraps a native collection of surface polylines as an ObservableCollection of polyline wrappers
' for WPF binding. The constructor reads the native Count and Item members and adds one
' ClsWrapperCADPolyLineOnSurface per native polyline; each of those in turn wraps its own
' vertices. The interface members forward to the wrapped native collection in the same way, so it
' must be set before they are used.
Imports PCDLRN
Imports Common.Helper
Imports System.ComponentModel
Imports System.Windows
Imports System.Collections.ObjectModel

''' <summary>
''' Dieser Wrapper ersetzt die CADPolyLinesOnSurface-Klasse der nativen API
''' </summary>

Public Class ClsWrapperCADPolyLinesOnSurface
    Inherits ObservableCollection(Of ClsWrapperCADPolyLineOnSurface)
    Implements CadPolyLinesOnSurface

    Private Const ConstClassName As String = "ClsWrapperCADPolyLinesOnSurface"

    ''' <summary>
    ''' Interne Instanz von CadPolyLinesOnSurface
    ''' </summary>
    Private _CadPolyLinesOnSurface As CadPolyLinesOnSurface
    Public Property CadPolyLinesOnSurface() As CadPolyLinesOnSurface
        Get
            Return _CadPolyLinesOnSurface
        End Get
        Set(ByVal value As CadPolyLinesOnSurface)
            _CadPolyLinesOnSurface = value
        End Set
    End Property

#Region "Constructor"
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Traces the start time and duration of the wrapping. Failures inside a single polyline are
    ''' caught by the polyline wrapper itself. Anything else ends the loop and is shown, and the
    ''' polylines added so far are kept.
    ''' </summary>
    Public Sub New(ByVal _CadPolyLinesOnSurface As CadPolyLinesOnSurface)
        Dim msg = $"{ConstClassName} - Sub New()"
        Try

            Dim DateLast As DateTime = Now
            Trace.WriteLine($"{msg} : {BasisKlassen.DateHelper.GetFormattedTime}")
            Me.CadPolyLinesOnSurface = _CadPolyLinesOnSurface

            Dim WCadPoints = New ObservableCollection(Of ClsWrapperCadPointOnSurface)
            ' Count and Item here are the native ones, indexed from 1, and the index also names
            ' the polyline, so the first one becomes PL_1.
            For i = 1 To Count
                Dim cadPolyLineOnSurface As CadPolyLineOnSurface = Item(i)
                Dim lst As New ClsWrapperCADPolyLineOnSurface(cadPolyLineOnSurface, i)
                Me.Add(lst)
            Next
            Trace.WriteLine($"{msg} - Time to complete  =     {BasisKlassen.DateHelper.GetFormattedTimeSpan(DateLast)}")
            Trace.WriteLine($"{msg} Done at : {BasisKlassen.DateHelper.GetFormattedTime}")

        Catch ex As Exception
            MessageBox.Show(ex.Message, ConstClassName, MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try

    End Sub

#End Region
    ''' <summary>
    ''' Kept only in this wrapper; unlike the other interface members, it is not forwarded to the
    ''' native collection.
    ''' </summary>
    Public Property EnumCadCollections As ENUM_CAD_COLLECTIONS Implements CadPolyLinesOnSurface.EnumCadCollections

#Region "Override"
    Public Overrides Function ToString() As String
        Return $"{NameOf(Count)}={Count}"
    End Function
#End Region

#Region "Interface CadPolyLinesOnSurface"

    Public Function Item(Num As Integer) As CadPolyLineOnSurface Implements CadPolyLinesOnSurface.Item
        Return CadPolyLinesOnSurface.Item(Num)
    End Function

    Public Function _Item(Num As Integer) As CadPolyLineOnSurface Implements CadPolyLinesOnSurface._Item
        Return CadPolyLinesOnSurface._Item(Num)
    End Function

    ReadOnly Property Application As PCDLRN.Application Implements CadPolyLinesOnSurface.Application
        Get
            Return CadPolyLinesOnSurface.Application
        End Get
    End Property

    ''' <summary>
    ''' Inside this class, Count means this native count and not the number of wrappers added to the
    ''' base collection; the constructor loop and ToString both use it.
    ''' </summary>
    ReadOnly Property Count As Integer Implements CadPolyLinesOnSurface.Count
        Get
            Return CadPolyLinesOnSurface.Count
        End Get
    End Property

    Public Property NewEnum() As Object Implements CadPolyLinesOnSurface.NewEnum
        Get
            Return CadPolyLinesOnSurface.NewEnum
        End Get
        Set(value As Object)
            CadPolyLinesOnSurface.NewEnum = value
        End Set
    End Property

    ReadOnly Property Parent As CadModel Implements CadPolyLinesOnSurface.Parent
        Get
            Return CadPolyLinesOnSurface.Parent
        End Get
    End Property

#End Region

End Class
