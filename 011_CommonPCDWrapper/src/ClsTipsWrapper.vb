' Wraps a PCDLRN.Tips collection. The constructor walks the tips by 1-based index, wraps each in a
' ClsTipWrapper and stores it in WrappedTipList in the same order. While it does so, it reports
' progress on progress bar two through the AsyncWorker of the ClsStatusBarInfo it is given. The
' ITips members all forward to the stored Tips object through an interface cast.
Imports System.ComponentModel
Imports Common.BasisKlassen
Imports Common.Localization
Imports System.Runtime.InteropServices
Imports System.Windows
Imports System.Windows.MessageBoxButton
Imports System.Windows.MessageBoxImage


Public Class ClsTipsWrapper
    Implements PCDLRN.ITips
    Implements INotifyPropertyChanged

#Region "BASIC SETUP"


    ''' <summary>
    ''' Tips is assigned first, so the forwarding members work even if the loop fails; any exception
    ''' ends the loop, shows a message box and leaves WrappedTipList holding only the tips wrapped
    ''' so far.
    ''' </summary>
    Public Sub New(ByRef _Tips As PCDLRN.Tips, _StatusBarInfo As ClsStatusBarInfo)
        Try
            Me.Tips = _Tips

            Me.WrappedTipList = New List(Of ClsTipWrapper)
            Dim _Divisor As Integer = 1

            For i As Integer = 1 To Me.Tips.Count

                Dim _Obj As PCDLRN.Tip = Me.Tips.Item(i)
                Dim _NewObj As New ClsTipWrapper(_Obj, False)

                Me.WrappedTipList.Add(_NewObj)

                ' With 500 tips the divisor is CInt(500 / 100) = 5, so every fifth tip is
                ' reported; at 200 tips or fewer it stays 1 and every tip is reported. CInt rounds
                ' to even, so 250 tips give 2.
                If Me.Tips.Count > 200 Then
                    _Divisor = CInt(Me.Tips.Count / 100)
                End If
                If (i Mod _Divisor = 0) Then
                    'Progress...
                    _StatusBarInfo.ForProgressbar = ClsStatusBarInfo.ENUM_PROGRESSBAR.TWO_ACTIVE
                    _StatusBarInfo.ProgressbarTwo.Visibility = Visibility.Visible
                    _StatusBarInfo.ProgressbarTwo.Maximum = Me.Tips.Count
                    _StatusBarInfo.ProgressbarTwo.Value = i
                    _StatusBarInfo.ProgressbarTwo.Text = _NewObj.ID
                    _StatusBarInfo.AnyKindOfObject = _NewObj
                    _StatusBarInfo.AsyncWorker.ReportProgress(i, _StatusBarInfo)
                End If

                ' Releases this Tip's COM reference once the wrapper has been built from it, then
                ' forces full blocking collections so released references are finalized before the
                ' next tip is fetched.
                Marshal.FinalReleaseComObject(_Obj)
                GC.Collect(2)
                GC.Collect(2, GCCollectionMode.Forced, True)
                GC.WaitForPendingFinalizers()

                ' Each wrapper is handed the shared Tips collection, not its own copy.
                _NewObj.Tips = Tips
            Next

            ' After the loop, progress bar two is hidden, its text cleared and a final report sent
            ' with value 0.
            _StatusBarInfo.ForProgressbar = ClsStatusBarInfo.ENUM_PROGRESSBAR.TWO_ACTIVE
            _StatusBarInfo.ProgressbarTwo.Visibility = Visibility.Hidden
            _StatusBarInfo.ProgressbarTwo.Text = String.Empty
            _StatusBarInfo.AsyncWorker.ReportProgress(0, _StatusBarInfo)

            GC.Collect(2)
            GC.Collect(2, GCCollectionMode.Forced, True)
            GC.WaitForPendingFinalizers()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "ClsTipsWrapper", OK, Exclamation)
        End Try
    End Sub

#End Region

#Region "INotifyPropertyChanged"

    Public Property WrappedTipList As List(Of ClsTipWrapper)

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Protected Sub OnPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

#End Region


#Region "create reports..."

#End Region

#Region "PRIVATE <=> other class reports"

#End Region


    Public Property Tips As PCDLRN.Tips

    ''' <summary>
    ''' Add and Remove change only the underlying Tips, so WrappedTipList can differ from Count
    ''' after they are called.
    ''' </summary>
    Public Function Item(ByVal NameorNum As Object) As PCDLRN.Tip Implements PCDLRN.ITips.Item
        Return CType(Tips, PCDLRN.ITips).Item(NameorNum)
    End Function

    Public Sub Remove(ByVal Num As Integer) Implements PCDLRN.ITips.Remove
        CType(Tips, PCDLRN.ITips).Remove(Num)
    End Sub

    Public Function Add(ByVal a As Double, ByVal b As Double) As Integer Implements PCDLRN.ITips.Add
        Return CType(Tips, PCDLRN.ITips).Add(a, b)
    End Function

    Public Function _Item(ByVal NameorNum As Object) As PCDLRN.Tip Implements PCDLRN.ITips._Item
        Return CType(Tips, PCDLRN.ITips)._Item(NameorNum)
    End Function

    Public ReadOnly Property Count As Integer Implements PCDLRN.ITips.Count
        Get
            Return CType(Tips, PCDLRN.ITips).Count
        End Get
    End Property

    Public ReadOnly Property Parent As PCDLRN.probe Implements PCDLRN.ITips.Parent
        Get
            Return CType(Tips, PCDLRN.ITips).Parent
        End Get
    End Property

    Public ReadOnly Property Application As PCDLRN.Application Implements PCDLRN.ITips.Application
        Get
            Return CType(Tips, PCDLRN.ITips).Application
        End Get
    End Property

    Public Property NewEnum As Object Implements PCDLRN.ITips.NewEnum
        Get
            Return CType(Tips, PCDLRN.ITips).NewEnum
        End Get
        Set(value As Object)
            CType(Tips, PCDLRN.ITips).NewEnum = value
        End Set
    End Property
End Class
