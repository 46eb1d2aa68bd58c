' Carries status-bar and progress-bar state from a BackgroundWorker thread to the UI. Each report
' passes the whole instance as the user state of ReportProgress, so the ProgressChanged handler
' reads Message, Value, PGBMaximum, ValueMode, Visibility and the two ClsProgressbar objects from
' it. ReportProgressAbsoluteInUpdateInterval and ReportProgressInPercentage set ValueMode and thin
' out reports, so long loops raise about one report per percent instead of one per item.
' ProgressBarAus resets or hides a bar and then reports through the worker stored in AsyncWorker,
' so that worker must be set first. CalcExpectedMillisecondsPerStep derives a per-step duration
' from the elapsed time and the current Value.
Imports Common.CommonEnumerations
Public Class ClsStatusBarInfo
    'Für aktualisierung der UI
    Private Const ConstClassName As String = "ClsStatusBarInfo"
    Private _PGBMaximum As Integer = 100
    Private _Message As String
    Private _MessageFix As String
    Private _Operation As ENUM_OPERATION
    ''' <summary>
    ''' Its meaning depends on ValueMode: a raw index under ABSOLUTE, a share from 0 to 100 under
    ''' PECENTAGE.
    ''' </summary>
    Private _Value As Integer
    ''' <summary>
    ''' Threshold on the item count: below 200 every call reports, and from 200 on reports are
    ''' thinned to roughly every 1 %. The step MaxIndex/100 is then at least 2, so the Mod checks
    ''' never divide by zero.
    ''' </summary>
    Private Const ConstUpdateInterval As Integer = 200
    Private _ProgressbarOne As New ClsProgressbar
    Private _ProgressbarTwo As New ClsProgressbar
    Private _AsyncWorker As System.ComponentModel.BackgroundWorker
    Private _Cursor As System.Windows.Input.Cursor = System.Windows.Input.Cursors.Arrow
    Private _AnyKindOfObject As Object
    Private _Text As String
    Private _ForProgressbar As ENUM_PROGRESSBAR = ENUM_PROGRESSBAR.UNDEFINED
    <System.ComponentModel.Browsable(False)>
    Protected _IsIndeterminate As Boolean
    <System.ComponentModel.Browsable(False)>
    Protected _HasAllDefined As Boolean
    Private _Visibility As System.Windows.Visibility = System.Windows.Visibility.Hidden
    <System.ComponentModel.Browsable(False)>
    Protected _ProgressMessage As String
    Private _ID_FeatOrPR As String
    Private _ValueMode As ENUM_MODE_PROGRESSBAR = ENUM_MODE_PROGRESSBAR.ABSOLUTE

    Public Enum ENUM_PROGRESSBAR
        UNDEFINED = 0
        ONE = 1
        TWO = 2
        PROBES = 3
        TIPS = 4
        ' Other names for the two bars; the status bar's own bar and all bars at once.
        ProgressBarOne = ONE
        IProgressBarOne = ONE
        IProgressBarTwo = TWO
        TWO_ACTIVE = TWO
        StatusBarProgressbar = 5
        IProgressBarAll = 6
    End Enum
    ''' <summary>
    ''' Tells the UI how to read Value; each of the two report methods sets it before reporting.
    ''' </summary>
    Public Enum ENUM_MODE_PROGRESSBAR
        ABSOLUTE = 0
        PECENTAGE = 1
    End Enum

    Public Sub New()

    End Sub

    'With AsyncWorker - New() is therefore NOT recommended !
    Public Sub New(ByRef _AsyncWorker As System.ComponentModel.BackgroundWorker)
        Me.AsyncWorker = _AsyncWorker
    End Sub

    'Without AsyncWorker
    Public Sub New(_Maximum As Integer, IsHasAllDefined As Boolean, IsIndeterminate As Boolean)
        Try
            Me._PGBMaximum = _Maximum
            Me._HasAllDefined = IsHasAllDefined
            Me._IsIndeterminate = IsIndeterminate

        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, "Class StatusBarInfo - Sub New(1)", Windows.MessageBoxButton.OK, Windows.MessageBoxImage.Exclamation)
        End Try
    End Sub

    Public Property ProgressbarOne() As ClsProgressbar
        Get
            Return _ProgressbarOne
        End Get
        Set(ByVal value As ClsProgressbar)
            _ProgressbarOne = value
        End Set
    End Property

    Public Property ProgressbarTwo() As ClsProgressbar
        Get
            Return _ProgressbarTwo
        End Get
        Set(ByVal value As ClsProgressbar)
            _ProgressbarTwo = value
        End Set
    End Property

    Public Property AsyncWorker() As System.ComponentModel.BackgroundWorker
        Get
            Return _AsyncWorker
        End Get
        Set(ByVal value As System.ComponentModel.BackgroundWorker)
            _AsyncWorker = value
        End Set
    End Property

    Public Property Cursor() As System.Windows.Input.Cursor
        Get
            Return _Cursor
        End Get
        Set(ByVal value As System.Windows.Input.Cursor)
            _Cursor = value
        End Set
    End Property

    Public Property AnyKindOfObject() As Object
        Get
            Return _AnyKindOfObject
        End Get
        Set(ByVal value As Object)
            _AnyKindOfObject = value
        End Set
    End Property

    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            _Text = value
        End Set
    End Property

    Public Property ForProgressbar() As ENUM_PROGRESSBAR
        Get
            Return _ForProgressbar
        End Get
        Set(ByVal value As ENUM_PROGRESSBAR)
            _ForProgressbar = value
        End Set
    End Property

    Public Property Operation() As ENUM_OPERATION
        Get
            Return _Operation
        End Get
        Set(ByVal value As ENUM_OPERATION)
            _Operation = value
        End Set
    End Property

    Public Property IsIndeterminate() As Boolean
        Get
            Return _IsIndeterminate
        End Get
        Set(ByVal value As Boolean)
            _IsIndeterminate = value
        End Set
    End Property

    Public Property HasAllDefined() As Boolean
        Get
            Return _HasAllDefined
        End Get
        Set(ByVal value As Boolean)
            _HasAllDefined = value
        End Set
    End Property

    Public Property PGBMaximum() As Integer
        Get
            Return _PGBMaximum
        End Get
        Set(ByVal value As Integer)
            _PGBMaximum = value
        End Set
    End Property
    Public Property Message() As String
        Get
            Return _Message
        End Get
        Set(ByVal value As String)
            _Message = value
        End Set
    End Property

    Public Property MessageFix() As String
        Get
            Return _MessageFix
        End Get
        Set(ByVal value As String)
            _MessageFix = value
        End Set
    End Property

    Public Property Value() As Integer
        Get
            Return _Value
        End Get
        Set(ByVal value As Integer)
            _Value = value
        End Set
    End Property

    Public Property Visibility() As System.Windows.Visibility
        Get
            Return _Visibility
        End Get
        Set(ByVal value As System.Windows.Visibility)
            _Visibility = value
        End Set
    End Property

    Public Property ProgressMessage() As String
        Get
            Return _ProgressMessage
        End Get
        Set(ByVal value As String)
            _ProgressMessage = value
        End Set
    End Property
    Public Property ID_FeatOrPR() As String
        Get
            Return _ID_FeatOrPR
        End Get
        Set(ByVal value As String)
            _ID_FeatOrPR = value
        End Set
    End Property

    Public Property ValueMode() As ENUM_MODE_PROGRESSBAR
        Get
            Return _ValueMode
        End Get
        Set(ByVal value As ENUM_MODE_PROGRESSBAR)
            _ValueMode = value
        End Set
    End Property

    Private Function InitializeStatusBarInfo(ByVal _Maximum As Integer, ByVal _IsHasAllDefined As Boolean, ByVal _IsIndeterminate As Boolean) As Boolean
        InitializeStatusBarInfo = False
        Try
            InitializeStatusBarInfo = True
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Reports the raw index CurIndex, not a percentage. With MaxIndex 1000 the step is 10, so it
    ''' reports at 1, 10, 20 … 1000, 101 times in all. With MaxIndex 250, 250/100 = 2.5 is rounded
    ''' to 2 by the implicit Integer conversion, so every even index reports. Me goes along as the
    ''' user state by reference, so the handler sees the fields as they are when it runs.
    ''' </summary>
    Public Sub ReportProgressAbsoluteInUpdateInterval(ByVal _AsyncWorker As System.ComponentModel.BackgroundWorker, _CurIndex As Integer, _MaxIndex As Integer)
        Dim _Ident As String = String.Format("{0} - {1}", ConstClassName, "ReportProgressAbsoluteInUpdateInterval")
        Try
            Me.ValueMode = ENUM_MODE_PROGRESSBAR.ABSOLUTE
            If _MaxIndex < ConstUpdateInterval Then
                _AsyncWorker.ReportProgress(_CurIndex, Me)
                Exit Sub
            End If
            Dim _1_Prozent As Integer = (_MaxIndex / 100)
            ' Index 1 and the last index report as well, so the first and final positions are
            ' shown even when they fall between steps.
            If _CurIndex Mod _1_Prozent = 0 OrElse _CurIndex = 1 OrElse _CurIndex = _MaxIndex Then
                _AsyncWorker.ReportProgress(_CurIndex, Me)
            End If
        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, _Ident, Windows.MessageBoxButton.OK, Windows.MessageBoxImage.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Converts Index/MaxIndex to a whole percentage and reports that as progress. For example,
    ''' Index 37 of 500 gives 7.4, CInt makes it 7, and Text becomes "7 %" when IsUpdateText is
    ''' True. A MaxIndex of 0 makes the division non-finite, so CInt throws and the message box
    ''' shows.
    ''' </summary>
    Public Function ReportProgressInPercentage(ByVal _AsyncWorker As System.ComponentModel.BackgroundWorker, ByVal _Index As Integer, ByVal _MaxIndex As Integer, ByVal _IsUpdateText As Boolean) As Integer
        ReportProgressInPercentage = 0
        Dim _Ident As String = String.Format("{0} - {1}", ConstClassName, "ReportProgressInPercentage")

        Try
            Me.Value = CInt(_Index / _MaxIndex * 100)
            Me.PGBMaximum = 100
            Me.ValueMode = ENUM_MODE_PROGRESSBAR.PECENTAGE
            If _IsUpdateText = True Then
                Me.Text = String.Format("{0} %", Me.Value)
            End If
            ' Small totals and the final index report at once and return the percentage; on the
            ' thinned path below, the function result stays 0 even when a report is made.
            If _MaxIndex < ConstUpdateInterval OrElse _Index = _MaxIndex Then
                _AsyncWorker.ReportProgress(Me.Value, Me)
                Return Value
            End If
            ' For 37 of 500 the step is 5 and 37 Mod 5 = 2, so nothing is reported; index 35 or 40
            ' would report.
            Dim _1_Prozent As Integer = (_MaxIndex / 100)
            If _Index Mod _1_Prozent = 0 OrElse _Index = 1 Then
                _AsyncWorker.ReportProgress(Me.Value, Me)
            End If
        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, _Ident, Windows.MessageBoxButton.OK, Windows.MessageBoxImage.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' ProgressBarOne and IProgressBarOne share the value ONE, and IProgressBarTwo and TWO_ACTIVE
    ''' share TWO, so those aliases hit the same cases. Other values change nothing but still send a
    ''' report of 0. The report uses the stored AsyncWorker; when it is Nothing, the call fails into
    ''' the message box and the result is False.
    ''' </summary>
    Public Function ProgressBarAus(ByVal _ProgressBar As ENUM_PROGRESSBAR) As Boolean
        ProgressBarAus = False
        Dim _Ident As String = String.Format("{0} - {1}", ConstClassName, "ProgressBarAus")
        Try
            Select _ProgressBar
                Case ENUM_PROGRESSBAR.ONE
                    ' A fresh ClsProgressbar replaces the field rather than clearing the old
                    ' object, which stays as it was for any other reference to it.
                    Me.ProgressbarOne = New ClsProgressbar
                Case ENUM_PROGRESSBAR.TWO
                    Me.ProgressbarTwo = New ClsProgressbar
                Case ENUM_PROGRESSBAR.TIPS
                    Me.Visibility = Windows.Visibility.Hidden
            End Select
            Me.AsyncWorker.ReportProgress(0, Me)
            ProgressBarAus = True
        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, _Ident, Windows.MessageBoxButton.OK, Windows.MessageBoxImage.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Estimates milliseconds per step from the elapsed time TSpan for Value steps out of
    ''' PGBMaximum. A Value or PGBMaximum of 0, or any exception, returns the preset 100.
    ''' </summary>
    Public Function CalcExpectedMillisecondsPerStep(ByVal _TSpan As TimeSpan) As Integer
        CalcExpectedMillisecondsPerStep = 100
        Dim _Ident As String = String.Format("{0} - {1}", ConstClassName, "CalcExpectedMillisecondsPerStep")

        Try

            If Me.Value = 0 OrElse Me.PGBMaximum = 0 Then
                'Keine Berechnung
                Return CalcExpectedMillisecondsPerStep
            End If
            Dim _CurTimeSpan As TimeSpan = _TSpan
            ' Example: 10 s elapsed at Value 25 of 100 gives 0.4 s per step. With 75 steps
            ' remaining that is 30 s more, 40 s in total, and 40 s / 100 = 400 ms. Algebraically
            ' the result equals the elapsed time divided by Value.
            Dim _AverageTimeSpan As Double = _TSpan.Ticks / Me.Value
            Dim _RemainingOffset As Integer = (Me.PGBMaximum - Me.Value)
            Dim _MultiplyTicks As Double = _AverageTimeSpan * _RemainingOffset
            Dim _ExpRestTimeSpan As New TimeSpan(CLng(_MultiplyTicks))
            Return CInt(New TimeSpan((_CurTimeSpan + _ExpRestTimeSpan).Ticks / Me.PGBMaximum).TotalMilliseconds)
        Catch ex As Exception
            ' Breaks into the debugger only when one is attached; otherwise execution goes
            ' straight to the message box.
            If System.Diagnostics.Debugger.IsAttached Then System.Diagnostics.Debugger.Break()
            System.Windows.MessageBox.Show(ex.Message, _Ident, System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Exclamation)
        End Try

    End Function

End Class
