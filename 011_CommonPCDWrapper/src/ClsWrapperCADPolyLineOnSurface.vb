' Wraps one native polyline-on-surface for WPF binding: the interface members forward to the
' wrapped native object, and the constructor builds a ClsWrapperCadPointsOnSurface of its vertices
' plus a ListCollectionView over them. The write command puts the polyline into the active part
' program. GetCurrentCommand goes through GetPartProgramm and the native Application to find the
' insertion point. Two nested groups are then opened, each vertex is written as a vector point,
' and the groups are closed inner first. The wrapped object must be set before any forwarding
' member, the point wrapper or ToString is used.
Imports System.ComponentModel
Imports System.Windows
Imports Datensatzbeschreibung

Imports PCDLRN
Imports Common.Helper
Imports Common.Localization.CSVConverterView.ViewModel

Imports System.Windows.Input
Imports System.Windows.Controls

Imports System.Collections.ObjectModel
Imports CommunityToolkit.Mvvm.ComponentModel
Imports CommunityToolkit.Mvvm.Input

''' <summary>
''' Dieser Wrapper ersetzt die CadPolyLineOnSurface-Klasse der nativen API
''' </summary>

Public Class ClsWrapperCADPolyLineOnSurface
    Implements CadPolyLineOnSurface, INotifyPropertyChanged

    ''' <summary>
    ''' Prefix for message box captions, combined with a member name in each method.
    ''' </summary>
    Private Const ConstClassName As String = "ClsWrapperCADPolyLineOnSurface"
    ''' <summary>
    ''' Backing field for LCV_CADPoints; it is set only in the parameterized constructor, so it
    ''' stays Nothing for the parameterless one or when that constructor fails before the view is
    ''' created.
    ''' </summary>
    Private _LCV_CADPoints As System.Windows.Data.ListCollectionView
    Public ReadOnly Property LCV_CADPoints As System.Windows.Data.ListCollectionView
        Get
            Return _LCV_CADPoints
        End Get
    End Property
    Private _Localize As LocalizeCSV
    ''' <summary>
    ''' Localization object taken from the application resources; setting it raises PropertyChanged
    ''' so bindings to its texts refresh.
    ''' </summary>
    Public Property Localize() As LocalizeCSV
        Get
            Return _Localize
        End Get
        Set(value As LocalizeCSV)
            _Localize = value
            OnPropertyChanged("Localize")
        End Set
    End Property
    ''' <summary>
    ''' Interne Instanz von CadPolyLineOnSurface
    ''' </summary>
    Private _CadPolyLineOnSurface As CadPolyLineOnSurface
    ''' <summary>
    ''' Native object that every interface member of this class forwards to; its setter raises no
    ''' change notification.
    ''' </summary>
    Public Property CadPolyLineOnSurface() As CadPolyLineOnSurface
        Get
            Return _CadPolyLineOnSurface
        End Get
        Set(ByVal value As CadPolyLineOnSurface)
            _CadPolyLineOnSurface = value
        End Set
    End Property

    ''' <summary>
    ''' Wrapped vertices of this polyline, built from CadPoints in the constructor; the write
    ''' command iterates them in collection order.
    ''' </summary>
    Public Property WCadPoints As ClsWrapperCadPointsOnSurface
    ''' <summary>
    ''' Name of the form PL_n given by the constructor; it serves as a group name and as the prefix
    ''' of the vertex IDs.
    ''' </summary>
    Public Property ID As String

    Public Property SelectedItems As ObservableCollection(Of ClsWrapperCadPointsOnSurface)


#Region "ListViewSorting"
    ''' <summary>
    ''' Mini MVVM
    ''' </summary>
    Public Property SortDirectionD1 As ListSortDirection
        Get
            Return _SortDirectionD1
        End Get
        Set(value As ListSortDirection)
            _SortDirectionD1 = value
            OnPropertyChanged("SortDirectionD1")
        End Set
    End Property
    ''' <summary>
    ''' Backing field of SortDirectionD1, whose setter raises PropertyChanged so a bound view sees a
    ''' new sort direction.
    ''' </summary>
    Dim _SortDirectionD1 As ListSortDirection
#End Region


#Region "constructor"
    ''' <summary>
    ''' Leaves every field at its default, so the wrapped object, WCadPoints and the view are
    ''' Nothing until set from outside.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' _I is the position of the native polyline in its parent collection and becomes the numeric
    ''' part of ID, e.g. 3 gives PL_3.
    ''' </summary>
    Public Sub New(_CadPolyLineOnSurface As CadPolyLineOnSurface, _I As Integer)
        Try

            ' Must run first: CadPoints, used two lines below, reads through this wrapped object.
            Me.CadPolyLineOnSurface = _CadPolyLineOnSurface
            Me.ID = $"PL_{_I}"
            ' Passes the native vertex collection together with this ID, so vertex IDs take the
            ' form PL_3_j for polyline PL_3.
            WCadPoints = New ClsWrapperCadPointsOnSurface(Me.CadPoints, Me.ID)

            ' TryCast yields Nothing when the resource is missing or of another type; the With
            ' block then throws, the catch shows the message, and the view below is not created.
            Me.Localize = TryCast(System.Windows.Application.Current.TryFindResource("AppLocalize"), LocalizeCSV)
            With Me.Localize.MenuItems
                Dim strUncheckAll = .UnmarkAll_Header
            End With
            ' The view wraps WCadPoints and needs it to exist, so it is created last; sorting the
            ' view does not reorder the wrapped collection itself.
            Me._LCV_CADPoints = New System.Windows.Data.ListCollectionView(Me.WCadPoints)


        Catch ex As System.Exception
            ' Any failure is only shown, not rethrown, so the caller still gets a partly
            ' initialized wrapper.
            MessageBox.Show(ex.Message, NameOf(ClsWrapperCADPolyLinesOnSurface), MessageBoxButton.OK, MessageBoxImage.Warning)
        End Try

    End Sub
#End Region
#Region "ContextMenu --> Commands"


    ''' <summary>
    ''' The command is created on first access and cached in the backing field, so every binding
    ''' gets the same instance; its can-execute function always returns True.
    ''' </summary>
    Public ReadOnly Property Command_WriteCadPolyLineOnSurface() As Common.Helper.nRelayCommand.RelayCommand
        Get
            If _Command_WriteCadPolyLineOnSurface Is Nothing Then
                _Command_WriteCadPolyLineOnSurface = New Common.Helper.nRelayCommand.RelayCommand(New Action(Of Object)(Sub(obj)
                                                                                                                            Dim msg = $"{ConstClassName} - {NameOf(Command_WriteCadPolyLineOnSurface)}"
                                                                                                                            Dim MainWindow = System.Windows.Application.Current.MainWindow
                                                                                                                            Try

                                                                                                                                ' The wait cursor is set and DoEvents pumps pending
                                                                                                                                ' messages so the cursor change shows before the
                                                                                                                                ' blocking writes; both the success path and the
                                                                                                                                ' catch path set it back to Arrow.
                                                                                                                                MainWindow.Cursor = System.Windows.Input.Cursors.Wait
                                                                                                                                System.Windows.Forms.Application.DoEvents()

                                                                                                                                ' Insertion point in the active part program; when
                                                                                                                                ' no application or part program is available, the
                                                                                                                                ' helpers have already shown a message and return
                                                                                                                                ' Nothing.
                                                                                                                                Dim CurrentCommand = GetCurrentCommand()
                                                                                                                                If CurrentCommand Is Nothing Then
                                                                                                                                    Throw New ArgumentNullException(CStr(CurrentCommand Is Nothing))
                                                                                                                                End If

                                                                                                                                ' Outer group: for ID PL_3 it is named
                                                                                                                                ' PL_3_CadPolyLinesOnSurface, and the returned
                                                                                                                                ' command is where the next command is placed.
                                                                                                                                Dim ClsID = New ClsUID(CurrentCommand)
                                                                                                                                Dim GroupBezeichnung = $"{Me.ID}_CadPolyLinesOnSurface"
                                                                                                                                CurrentCommand = ClsID.CreateAndWriteGroupToPCD(CurrentCommand, GroupBezeichnung)

                                                                                                                                ' The inner group is named by the bare ID, e.g.
                                                                                                                                ' PL_3, and is created at the command returned for
                                                                                                                                ' the outer group so it sits inside it.
                                                                                                                                Dim ClsIDPoint = New ClsUID(CurrentCommand)
                                                                                                                                Dim GroupBezeichnungPoint = $"{Me.ID}"
                                                                                                                                CurrentCommand = ClsIDPoint.CreateAndWriteGroupToPCD(CurrentCommand, GroupBezeichnungPoint)

                                                                                                                                '//
                                                                                                                                '// Write the vertices of PolyLines
                                                                                                                                '//
                                                                                                                                For Each point In Me.WCadPoints
                                                                                                                                    ' Each vertex is written at the current command
                                                                                                                                    ' under its own ID, e.g. PL_3_5 for index 5.
                                                                                                                                    point.VP.SchreibeVektorpunkt(CurrentCommand, point.ID)
                                                                                                                                Next

                                                                                                                                ' The inner group is closed first and the outer one
                                                                                                                                ' second, matching the order in which they were
                                                                                                                                ' opened; the value returned for the outer close is
                                                                                                                                ' not used.
                                                                                                                                CurrentCommand = ClsIDPoint.Group.CloseGroupAndPositionCursonBehindEndGroupCommand
                                                                                                                                ClsID.Group.CloseGroupAndPositionCursonBehindEndGroupCommand()

                                                                                                                                MainWindow.Cursor = System.Windows.Input.Cursors.Arrow
                                                                                                                                System.Windows.Forms.Application.DoEvents()

                                                                                                                            Catch ex As System.Exception
                                                                                                                                MainWindow.Cursor = System.Windows.Input.Cursors.Arrow
                                                                                                                                System.Windows.Forms.Application.DoEvents()
                                                                                                                                ' Any failure, including a missing current command,
                                                                                                                                ' resets the cursor and is reported in a message box
                                                                                                                                ' instead of being rethrown.
                                                                                                                                MessageBox.Show(ex.Message, msg, MessageBoxButton.OK, MessageBoxImage.Warning)
                                                                                                                            End Try
                                                                                                                        End Sub),
                                    Function() True
            )
        End If
            Return _Command_WriteCadPolyLineOnSurface
        End Get

    End Property
    Private _Command_WriteCadPolyLineOnSurface As Common.Helper.nRelayCommand.RelayCommand

    ''' <summary>
    ''' Cached like the write command; its action only builds a caption string, and its can-execute
    ''' function always returns True.
    ''' </summary>
    Public ReadOnly Property Command_Sorting() As Common.Helper.nRelayCommand.RelayCommand
        Get
            If _Command_Sorting Is Nothing Then
                _Command_Sorting = New Common.Helper.nRelayCommand.RelayCommand(New Action(Of Object)(Sub(obj)
                                                                                                         Dim msg = $"{ConstClassName} - {NameOf(Command_Sorting)}"

                                                                                                     End Sub),
                                                                                                    Function() True
                                                                                                    )
            End If
            Return _Command_Sorting
        End Get
    End Property
    Protected _Command_Sorting As Common.Helper.nRelayCommand.RelayCommand



#Region "Write Polyline to PCD"
    ''' <summary>
    ''' Goes through the Application of the wrapped native object to the active part program; a
    ''' missing application or part program raises an exception, which is caught and shown, and
    ''' Nothing is returned.
    ''' </summary>
    Private Function GetPartProgramm() As PCDLRN.PartProgram
        Dim Pp As PCDLRN.PartProgram = Nothing
        Dim msg = $"{ConstClassName} - {NameOf(GetPartProgramm)}"
        Try
            'Get PartPrograms as collection
            Dim PCD As PCDLRN.Application = Me.Application
            If PCD Is Nothing Then
                Throw New Exception($"{NameOf(PCD)} Is Nothing")
            End If
            Dim actPP = PCD.ActivePartProgram
            If actPP Is Nothing Then
                Throw New Exception($"{NameOf(Pp)} Is Nothing")
            End If
            Pp = actPP
        Catch ex As Exception
            MessageBox.Show(ex.Message, msg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
        Return Pp
    End Function
    ''' <summary>
    ''' Returns the part program's current command, which the write command uses as its insertion
    ''' point; it is Nothing if no part program was found or reading the command failed.
    ''' </summary>
    Private Function GetCurrentCommand() As PCDLRN.Command
        Dim CurrentCommand As PCDLRN.Command = Nothing
        Dim msg = $"{ConstClassName} - {NameOf(GetCurrentCommand)}"
        Try
            Dim Pp As PCDLRN.PartProgram = GetPartProgramm()
            If Pp Is Nothing Then
                CurrentCommand = Nothing
                Exit Function
            End If
            CurrentCommand = Pp.Commands.CurrentCommand
        Catch ex As Exception
            MessageBox.Show(ex.Message, msg, MessageBoxButton.OK, MessageBoxImage.Exclamation)
        End Try
        Return CurrentCommand
    End Function
#End Region
#End Region
#Region "Override"
    ''' <summary>
    ''' Count and Closed come from the native object, e.g. Name=PL_3 Count=12 Closed=True.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return $"Name={Me.ID} Count={Me.CadPoints.Count} {NameOf(Closed)}={Me.Closed}"
    End Function
#End Region
#Region "Interface CadPolyLineOnSurface"

    ''' <summary>
    ''' Like every member in this region, it forwards to the wrapped native object and needs it to
    ''' be set; a wrapper from the parameterless constructor fails here.
    ''' </summary>
    ReadOnly Property Application As PCDLRN.Application Implements CadPolyLineOnSurface.Application
        Get
            Return CadPolyLineOnSurface.Application()
        End Get
    End Property

    ReadOnly Property CadPoints As CadPointsOnSurface Implements CadPolyLineOnSurface.CadPoints
        Get
            Return CadPolyLineOnSurface.CadPoints
        End Get
    End Property

    ''' <summary>
    ''' Reads and writes go straight to the native object, without raising PropertyChanged.
    ''' </summary>
    Property Closed As Boolean Implements CadPolyLineOnSurface.Closed
        Get
            Return CadPolyLineOnSurface.Closed
        End Get
        Set(value As Boolean)
            CadPolyLineOnSurface.Closed = value
        End Set
    End Property

    ReadOnly Property Parent As CadPolyLinesOnSurface Implements CadPolyLineOnSurface.Parent
        Get
            Return CadPolyLineOnSurface.Parent
        End Get
    End Property
#End Region
#Region "Event Hanlder for each property changed because on e each method of this class should be used"
  ''' <summary>
  ''' Raised by OnPropertyChanged with the property name passed as a string, so renaming a property
  ''' also means changing that string.
  ''' </summary>
  Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
  Protected Overridable Sub OnPropertyChanged(propertyName As String)
    RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
  End Sub

#End Region

End Class
