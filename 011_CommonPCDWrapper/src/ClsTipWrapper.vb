' Wraps a PCD tip so its values can be shown and edited in a grid or property view that honours
' DisplayName and Browsable, while still implementing ITip by passing every interface member
' through to the wrapped tip. The constructor copies the tip's values into the w-prefixed
' properties, most of which raise PropertyChanged; the ITip members at the end read and write the
' live Tip on every call. Calibration data enters through UpdateDate, UpdateTime or CalcShankTip,
' which write both the copy and the live tip and record an ENUM_TIPCHANGE flag.
' ResetIsChangeStatus clears those flags and UpdateStatus re-raises the notifications a view
' needs. Tip must be assigned before any method or ITip member is used, and most methods catch
' their own errors and show them in a message box instead of throwing.
Imports System.ComponentModel
Imports Common.Math
Imports Common.BasisKlassen
Imports PCD = PCDLRN

''' <summary>
''' Implementing ITip lets a wrapper be passed wherever a tip interface is expected;
''' Browsable(False) hides the plumbing members from the view and DisplayName supplies the column
''' headers.
''' </summary>
Public Class ClsTipWrapper
    Implements ICloneable
    Implements PCD.ITip
    Implements INotifyPropertyChanged

#Region "Interface"

    <Browsable(False)>
    Public Property IsUpdateTipsImmediately As Boolean

    ''' <summary>
    ''' The live tip object that every ITip member forwards to; after the parameterless constructor
    ''' it is Nothing, so any forwarding member throws until it is assigned.
    ''' </summary>
    <Browsable(False)>
    Public Property Tip As PCD.ITip

    <Browsable(False)>
    Public Property Tips As PCD.ITips

    <DisplayName("Tip ID")>
    Public Property wID As String

    <DisplayName("#")>
    Public Property wTipNum As Integer

    ''' <summary>
    ''' Read-only auto properties can only be set in the constructor, so these values are a copy
    ''' taken once and do not follow later changes on the tip.
    ''' </summary>
    <DisplayName("Type")>
    Public ReadOnly Property wTipType As PCD.ENUM_TIPTYPES

    <DisplayName("A")>
    Public ReadOnly Property wA As Double

    <DisplayName("B")>
    Public ReadOnly Property wB As Double

    <DisplayName("C")>
    Public ReadOnly Property wC As Double

    ''' <summary>
    ''' On the calibrated tip passed to CalcShankTip, this copy is the nominal diameter paired with
    ''' wMeasDiam to get the diameter correction.
    ''' </summary>
    <DisplayName("Diam")>
    Public Property wdiam As Double
        Get
            Return _wdiam
        End Get
        Set(value As Double)
            _wdiam = value
            OnPropertyChanged("wdiam")
        End Set
    End Property
    Private _wdiam As Double

    ''' <summary>
    ''' Holds the tip's date text as reported, or "Unknown" after ResetTip; IsUpdateNeccessary and
    ''' CalcShankTip compare it as an exact string, so two spellings of the same date count as
    ''' different.
    ''' </summary>
    <DisplayName("Date")>
    Public Property wDate As String
        Get
            Return _wDate
        End Get
        Set(value As String)
            _wDate = value
            OnPropertyChanged("wDate")
        End Set
    End Property
    Private _wDate As String

    <DisplayName("Time")>
    Public Property wTime As String
        Get
            Return _wTime
        End Get
        Set(value As String)
            _wTime = value
            OnPropertyChanged("wTime")
        End Set
    End Property
    Private _wTime As String

    ''' <summary>
    ''' Computed from wDate and wTime on every read. Either one being "Unknown" or unparseable gives
    ''' False; Nothing also gives False, because TryParse fails on it.
    ''' </summary>
    <DisplayName("")>
    Public Property IsCalibrated As Boolean
        Get
            ' TryParse reads US month/day order, whatever the culture of the calling thread.
            Dim usCulture As New System.Globalization.CultureInfo("en-US")
            If (String.Equals(wDate, "Unknown") OrElse String.Equals(wTime, "Unknown")) Then
                Return False
            Else
                Dim resDate As Date

                ' resDate is reused and thrown away; only whether both strings parse matters, and
                ' a time-only string parses with the current date filled in.
                Dim bDate = Date.TryParse(wDate, usCulture, System.Globalization.DateTimeStyles.None, resDate)
                Dim bTime = Date.TryParse(wTime, usCulture, System.Globalization.DateTimeStyles.None, resDate)
                If bDate AndAlso bTime Then
                    Return True
                Else
                    Return False
                End If
            End If
        End Get
        Set(value As Boolean)
            _IsCalibrated = value
            OnPropertyChanged("IsCalibrated")
        End Set
    End Property
    Private _IsCalibrated As Boolean = False

    ''' <summary>
    ''' Nominal centre copied at construction; CalcShankTip reads the live XYZ instead, so this copy
    ''' plays no part in the calculation.
    ''' </summary>
    <DisplayName("Nom XYZ")>
    Public Property wXYZ As Point
        Get
            Return _wXYZ
        End Get
        Set(value As Point)
            _wXYZ = value
            OnPropertyChanged("wXYZ")
        End Set
    End Property
    Private _wXYZ As Point

    <DisplayName("Meas XYZ")>
    Public Property wMeasXYZ As Point
        Get
            Return _wMeasXYZ
        End Get
        Set(value As Point)
            _wMeasXYZ = value
            OnPropertyChanged("wMeasXYZ")
        End Set
    End Property
    Private _wMeasXYZ As Point

    <DisplayName("IJK")>
    Public Property wIJK As Vector
        Get
            Return _wIJK
        End Get
        Set(value As Vector)
            _wIJK = value
            OnPropertyChanged("wIJK")
        End Set
    End Property
    Private _wIJK As Vector

    <DisplayName("Wrist Offset")>
    Public Property wWristOffset As Point
        Get
            Return _wWristOffset
        End Get
        Set(value As Point)
            _wWristOffset = value
            OnPropertyChanged("wWristOffset")
        End Set
    End Property
    Private _wWristOffset As Point

    ''' <summary>
    ''' Plain auto property without a change notification, unlike most of its neighbours.
    ''' </summary>
    <DisplayName("Wrist IJK")>
    Public Property wWristTipIJK As Vector

    <DisplayName("Meas XYZFast")>
    Public Property wMeasXYZFast As Point
        Get
            Return _wMeasXYZFast
        End Get
        Set(value As Point)
            _wMeasXYZFast = value
            OnPropertyChanged("wMeasXYZFast")
        End Set
    End Property
    Private _wMeasXYZFast As Point

    ''' <summary>
    ''' NaN marks a value not yet read. When the calibrated tip in CalcShankTip still holds NaN
    ''' here, the NaN passes into the MeasDiam it computes.
    ''' </summary>
    <DisplayName("Meas Diam")>
    Public Property wMeasDiam As Double = Double.NaN

    ''' <summary>
    ''' These NaN defaults are replaced by the constructor; they remain only on wrappers made with
    ''' the parameterless constructor.
    ''' </summary>
    <DisplayName("StandardDeviation")>
    Public ReadOnly Property wStandardDeviation As Double = Double.NaN

    <DisplayName("RadialDeviation")>
    Public ReadOnly Property wPrbRdv As Double = Double.NaN

    <DisplayName("Thickness")>
    Public ReadOnly Property wThickness As Double = Double.NaN

    <DisplayName("Meas Thickness")>
    Public ReadOnly Property wMeasThickness As Double = Double.NaN

    <DisplayName("Selected")>
    Public Property wSelected As Boolean

    <DisplayName("Nickname")>
    Public Property wNickname As String

    <DisplayName("DMISLabel")>
    Public Property wDMISLabel As String

    ''' <summary>
    ''' Keeps NaN when the tip throws on Rotation during construction.
    ''' </summary>
    <DisplayName("Rotation")>
    Public Property wRotation As Double = Double.NaN

    <DisplayName("MeasDiamFast")>
    Public Property wMeasDiamFast As Double = Double.NaN

    ''' <summary>
    ''' UI selection state of the wrapper only; unlike wSelected it is not taken from the tip and is
    ''' never written back to it.
    ''' </summary>
    <Browsable(False)>
    Public Property IsSelected As Boolean
        Get
            Return _IsSelected
        End Get
        Set
            _IsSelected = Value
            OnPropertyChanged("IsSelected")
        End Set
    End Property
    Private _IsSelected As Boolean

    ''' <summary>
    ''' Mirrors whichever per-field flag was set last, not a combination: setting IsChangeOnDate to
    ''' EDIT and then IsChangeOnTime to CALC leaves CALC here.
    ''' </summary>
    <Browsable(False)>
    Public Property IsChangeOnAnyProperty As ENUM_TIPCHANGE
        Get
            Return _IsChangeOnAnyProperty
        End Get
        Set(ByVal value As ENUM_TIPCHANGE)
            _IsChangeOnAnyProperty = value
            OnPropertyChanged("IsChangeOnAnyProperty")
        End Set
    End Property
    Private _IsChangeOnAnyProperty As ENUM_TIPCHANGE = ENUM_TIPCHANGE.NONE

    <Browsable(False)>
    Public Property IsChangeOnDate As ENUM_TIPCHANGE
        Get
            Return _IsChangeOnDate
        End Get
        Set(ByVal value As ENUM_TIPCHANGE)
            _IsChangeOnDate = value
            ' Updating the summary flag first means its notification fires before this property's
            ' own.
            IsChangeOnAnyProperty = value
            OnPropertyChanged("IsChangeOnDate")
        End Set
    End Property
    Private _IsChangeOnDate As ENUM_TIPCHANGE = ENUM_TIPCHANGE.NONE

    <Browsable(False)>
    Public Property IsChangeOnTime As ENUM_TIPCHANGE
        Get
            Return _IsChangeOnTime
        End Get
        Set(ByVal value As ENUM_TIPCHANGE)
            _IsChangeOnTime = value
            IsChangeOnAnyProperty = value
            OnPropertyChanged("IsChangeOnTime")
        End Set
    End Property
    Private _IsChangeOnTime As ENUM_TIPCHANGE = ENUM_TIPCHANGE.NONE

    <Browsable(False)>
    Public Property IsChangeOnWristOffset As ENUM_TIPCHANGE
        Get
            Return _IsChangeOnWristOffset
        End Get
        Set(ByVal value As ENUM_TIPCHANGE)
            _IsChangeOnWristOffset = value
            IsChangeOnAnyProperty = value
            OnPropertyChanged("IsChangeOnWristOffset")
        End Set
    End Property
    Private _IsChangeOnWristOffset As ENUM_TIPCHANGE = ENUM_TIPCHANGE.NONE

    <Browsable(False)>
    Public Property IsChangeOnMeasXYZFast As ENUM_TIPCHANGE
        Get
            Return _IsChangeOnMeasXYZFast
        End Get
        Set(ByVal value As ENUM_TIPCHANGE)
            _IsChangeOnMeasXYZFast = value
            IsChangeOnAnyProperty = value
            OnPropertyChanged("IsChangeOnMeasXYZFast")
        End Set
    End Property
    Private _IsChangeOnMeasXYZFast As ENUM_TIPCHANGE = ENUM_TIPCHANGE.NONE

    <Browsable(False)>
    Public Property IsChangeOnMeasXYZ As ENUM_TIPCHANGE
        Get
            Return _IsChangeOnMeasXYZ
        End Get
        Set(ByVal value As ENUM_TIPCHANGE)
            _IsChangeOnMeasXYZ = value
            IsChangeOnAnyProperty = value
            OnPropertyChanged("IsChangeOnMeasXYZ")
        End Set
    End Property
    Private _IsChangeOnMeasXYZ As ENUM_TIPCHANGE = ENUM_TIPCHANGE.NONE

#End Region

#Region "CTor"
    ''' <summary>
    ''' Leaves Tip as Nothing and the copied values at their defaults; Tip has to be set before the
    ''' methods are used.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Takes the tip ByRef but only reads it, converting its PointData values into Point and Vector
    ''' for display.
    ''' </summary>
    Public Sub New(ByRef _Tip As PCD.Tip, Optional ByVal _IsUpdateTipsImmediately As Boolean = False)
        ' A failure anywhere in this block shows a message box and leaves the later properties at
        ' their defaults; the object is still created.
        Try
            Tip = _Tip

            IsUpdateTipsImmediately = _IsUpdateTipsImmediately

            wID = Tip.ID
            wTipNum = Tip.TipNum
            wTipType = Tip.TipType
            wA = Tip.a
            wB = Tip.b
            wC = Tip.C
            wdiam = Tip.diam
            wDate = Tip.Date
            wTime = Tip.Time
            wIJK = New Vector(Tip.IJK)
            wXYZ = New Point(Tip.XYZ)
            wMeasXYZ = New Point(Tip.MeasXYZ)
            wWristOffset = New Point(Tip.WristOffset)
            wWristTipIJK = New Vector(Tip.WristTipIJK)

            wMeasDiam = Tip.MeasDiam
            wStandardDeviation = Tip.StandardDeviation
            wPrbRdv = Tip.PrbRdv
            wThickness = Tip.Thickness
            wMeasThickness = Tip.MeasThickness
            wSelected = Tip.Selected
            wNickname = Tip.Nickname
            wDMISLabel = Tip.DMISLabel
            ' Rotation, MeasDiamFast and MeasXYZFast are each read in their own Try, so a tip that
            ' cannot supply one does not stop construction; the property keeps NaN or Nothing.
            Try
                wRotation = Tip.Rotation
            Catch ex As Exception
            End Try
            Try
                wMeasDiamFast = Tip.MeasDiamFast
            Catch ex As Exception
            End Try

            Try
                wMeasXYZFast = New Point(Tip.MeasXYZFast)
            Catch ex As Exception
            End Try
        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, "ClsTipWrapper", Windows.MessageBoxButton.OK, Windows.MessageBoxImage.Exclamation)
        End Try


    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Writes the copy first, then the live tip, then marks EDIT; if the tip rejects the value,
    ''' wTime is already changed but the flag stays as it was.
    ''' </summary>
    Public Sub UpdateTime(ByVal sZeit As String)
        Dim sErrSub = String.Format("{0} - {1}", "ClsTipWrapper", "UpdateTime")
        Try

            wTime = sZeit
            Tip.Time = sZeit
            IsChangeOnTime = ENUM_TIPCHANGE.EDIT
        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, sErrSub, Windows.MessageBoxButton.OK, Windows.MessageBoxImage.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Same order and failure behaviour as UpdateTime, for the date.
    ''' </summary>
    Public Sub UpdateDate(ByVal sDate As String)
        Dim sErrSub = String.Format("{0} - {1}", "ClsTipWrapper", "UpdateDate")
        Try

            wDate = sDate
            Tip.Date = sDate
            IsChangeOnDate = ENUM_TIPCHANGE.EDIT
        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, sErrSub, Windows.MessageBoxButton.OK, Windows.MessageBoxImage.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Re-raises notifications for the values CalcShankTip and ResetTip change, including
    ''' IsCalibrated, which has no notification of its own when wDate or wTime changes. Returns
    ''' False only when a handler throws.
    ''' </summary>
    Public Function UpdateStatus() As Boolean
        Dim bReturn = False
        Dim sErrSub = String.Format("{0} - {1}", "ClsTipWrapper", "UpdateStatus")
        Try

            bReturn = True
            OnPropertyChanged("wDate")
            OnPropertyChanged("wTime")
            OnPropertyChanged("IsCalibrated")
            OnPropertyChanged("wMeasXYZ")
            OnPropertyChanged("wMeasXYZFast")
        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, sErrSub, Windows.MessageBoxButton.OK, Windows.MessageBoxImage.Exclamation)
        End Try

        Return bReturn
    End Function

    ''' <summary>
    ''' Each flag setter also writes IsChangeOnAnyProperty, so it ends as RESET as well.
    ''' </summary>
    Public Function ResetIsChangeStatus() As Boolean
        Dim bReturn = False
        Dim sErrSub = String.Format("{0} - {1}", "ClsTipWrapper", "ResetIsChangeStatus")
        Try

            IsChangeOnDate = ENUM_TIPCHANGE.RESET
            IsChangeOnTime = ENUM_TIPCHANGE.RESET
            IsChangeOnWristOffset = ENUM_TIPCHANGE.RESET
            IsChangeOnMeasXYZ = ENUM_TIPCHANGE.RESET
            IsChangeOnMeasXYZFast = ENUM_TIPCHANGE.RESET
            bReturn = True

        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, sErrSub, Windows.MessageBoxButton.OK, Windows.MessageBoxImage.Exclamation)
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Returns True unless both date and time match the calibrated tip exactly and
    ''' case-sensitively. A Nothing argument throws, shows the message box and still returns True.
    ''' </summary>
    Public Function IsUpdateNeccessary(ByVal CalibratedTip As ClsTipWrapper) As Boolean
        Dim bReturn = True
        Dim sErrSub = String.Format("{0} - {1}", "ClsTipWrapper", "IsUpdateNeccessary")
        Try
            If (String.Equals(wDate, CalibratedTip.wDate)) AndAlso (String.Equals(wTime, CalibratedTip.wTime)) Then
                bReturn = False
            End If
        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, sErrSub, Windows.MessageBoxButton.OK, Windows.MessageBoxImage.Exclamation)
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Calculates and updates MeasDiam and either the wrist offset or MeasXYZ and MeasXYZFast of this tip from the given calibrated tip, and takes over its calibration date and time.
    ''' </summary>
    ''' <param name="CalibratedTip">A tip wrapper of the real world tip.</param>
    Public Function CalcShankTip(ByVal CalibratedTip As ClsTipWrapper, ByVal UseWristMapIfAvailable As Boolean) As Boolean
        ' Returns True only after every write and notification has completed; the early return
        ' below and any exception give False.
        Dim bReturn = False
        Dim sErrSub = String.Format("{0} - {1}", "ClsTipWrapper", "CalcShankTip")
        Try
            Dim orig = CalibratedTip 'this tip delivers the Information for calculation
            Dim dest = Me 'this tip is the tip which will get the date
            ' Same test as IsUpdateNeccessary; matching date and time mean nothing is written and
            ' the result is False.
            If (String.Equals(dest.wDate, orig.wDate)) AndAlso (String.Equals(dest.wTime, orig.wTime)) Then
                Return False
            End If

            Dim usDateTimeFormat As System.Globalization.DateTimeFormatInfo = New System.Globalization.DateTimeFormatInfo()
            Dim dateNow As System.DateTime = System.DateTime.Now
            usDateTimeFormat.ShortDatePattern = "MM/dd/yy"
            usDateTimeFormat.ShortTimePattern = "HH:mm:ss"
            dateNow.ToString("d", usDateTimeFormat)
            dateNow.ToString("t", usDateTimeFormat)

            Dim dL As Double
            ' dL is the straight-line distance between the two tips' nominal centres, taken from
            ' the live XYZ. Example: (0,0,-50) and (0,0,-150) give dL = 100.
            dL = System.Math.Sqrt((orig.XYZ.X - dest.XYZ.X) ^ 2 + (orig.XYZ.Y - dest.XYZ.Y) ^ 2 + (orig.XYZ.Z - dest.XYZ.Z) ^ 2)
            ' Applies the calibrated tip's diameter correction to this tip's nominal diameter.
            ' Example: orig wdiam 4 and wMeasDiam 3.98 differ by 0.02, so a dest diam of 2 gives
            ' MeasDiam 1.98.
            dest.MeasDiam = dest.diam - (orig.wdiam - orig.wMeasDiam)
            dest.wMeasDiam = dest.MeasDiam
            ' With the wrist map, only the wrist offset moves; otherwise the measured centres move
            ' and the wrist offset is left alone.
            If UseWristMapIfAvailable Then
                ' A fresh PointData object is made through its COM ProgID because the tip's point
                ' properties take PointData values.
                Dim wristOffsetDest As PCD.PointData = CType(CreateObject("PCDLRN.PointData"), PCD.PointData)
                ' Shifts the calibrated wrist offset by dL along WristTipIJK. Example: offset
                ' (0,0,10), WristTipIJK (0,0,-1) and dL 100 give (0,0,-90).
                wristOffsetDest.X = orig.WristOffset.X + dL * orig.WristTipIJK.I
                wristOffsetDest.Y = orig.WristOffset.Y + dL * orig.WristTipIJK.J
                wristOffsetDest.Z = orig.WristOffset.Z + dL * orig.WristTipIJK.K
                ' The new offset goes to the live tip first, and the copy is then rebuilt from the
                ' value read back from it.
                dest.WristOffset = wristOffsetDest
                dest.wWristOffset = New Point(dest.WristOffset)
                dest.IsChangeOnWristOffset = ENUM_TIPCHANGE.CALC
            Else
                Dim MeasXYZDest As PCD.PointData = CType(CreateObject("PCDLRN.PointData"), PCD.PointData)
                ' Moves the calibrated measured centre back by dL along the calibrated tip's IJK.
                ' Example: MeasXYZ (0.01,0,-50.02), IJK (0,0,1) and dL 100 give (0.01,0,-150.02).
                MeasXYZDest.X = orig.MeasXYZ.X - dL * orig.IJK.I
                MeasXYZDest.Y = orig.MeasXYZ.Y - dL * orig.IJK.J
                MeasXYZDest.Z = orig.MeasXYZ.Z - dL * orig.IJK.K
                dest.MeasXYZ = MeasXYZDest
                dest.wMeasXYZ = New Point(dest.MeasXYZ)
                dest.IsChangeOnMeasXYZ = ENUM_TIPCHANGE.CALC

                ' A tip that cannot supply MeasXYZFast is skipped without a message, keeping the
                ' MeasXYZ result and its flag.
                Try 'given MeasXYZFast
                    Dim MeasXYZFastDest As PCD.PointData = CType(CreateObject("PCDLRN.PointData"), PCD.PointData)
                    MeasXYZFastDest.X = orig.MeasXYZFast.X - dL * orig.IJK.I
                    MeasXYZFastDest.Y = orig.MeasXYZFast.Y - dL * orig.IJK.J
                    MeasXYZFastDest.Z = orig.MeasXYZFast.Z - dL * orig.IJK.K
                    dest.MeasXYZFast = MeasXYZFastDest
                    dest.wMeasXYZFast = New Point(dest.MeasXYZFast)
                    dest.IsChangeOnMeasXYZFast = ENUM_TIPCHANGE.CALC
                Catch ex As Exception
                End Try
            End If
            ' Copying the date and time to both the copy and the live tip makes a second call with
            ' the same calibrated tip stop at the guard above.
            dest.wDate = orig.wDate
            dest.wTime = orig.wTime
            dest.Date = orig.wDate
            dest.Time = orig.wTime


            ' Marks CALC so callers can tell computed values from EDIT changes;
            ' IsChangeOnAnyProperty ends as CALC.
            dest.IsChangeOnDate = ENUM_TIPCHANGE.CALC
            dest.IsChangeOnTime = ENUM_TIPCHANGE.CALC
            UpdateStatus()
            bReturn = True
        Catch ex As Exception
            ' Writes to the live tip made before the failure are not undone.
            System.Windows.MessageBox.Show(ex.Message, sErrSub, Windows.MessageBoxButton.OK, Windows.MessageBoxImage.Exclamation)
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Sets the live tip's measured values back to theoretical before the copies are reread, so
    ''' wMeasXYZ takes the nominal XYZ.
    ''' </summary>
    Public Function ResetTip() As Boolean
        Dim bReturn = False
        Dim sErrSub = String.Format("{0} - {1}", "ClsTipWrapper", "ResetTip")
        Try
            Tip.ResetMeasToTheo()

            ' "Unknown" in both the copy and the live tip makes IsCalibrated return False and
            ' makes IsUpdateNeccessary return True against any calibrated tip with real values.
            wDate = "Unknown"
            wTime = "Unknown"
            [Date] = "Unknown"
            Time = "Unknown"
            wMeasXYZ = New Point(Tip.XYZ)
            ' Unlike the constructor, MeasXYZFast is read without its own Try, so a tip lacking it
            ' sends the whole reset to the message box after the earlier writes.
            wMeasXYZFast = New Point(Tip.MeasXYZFast)
            wWristOffset = New Point(Tip.WristOffset)

            ' Notifications come before the flag reset, so after a reset every flag reads RESET
            ' rather than EDIT or CALC.
            UpdateStatus()
            ResetIsChangeStatus()
            bReturn = True
        Catch ex As Exception
            System.Windows.MessageBox.Show(ex.Message, sErrSub, Windows.MessageBoxButton.OK, Windows.MessageBoxImage.Exclamation)
        End Try
        Return bReturn
    End Function

    Public Overrides Function ToString() As String
        ' The ID alone labels the wrapper in lists; a Nothing ID formats as an empty string.
        Return String.Format("{0}", wID)
    End Function
#End Region

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Names are passed as string literals, so they must match the property names exactly for
    ''' bindings to refresh.
    ''' </summary>
    Protected Overridable Sub OnPropertyChanged(propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

    ''' <summary>
    ''' The clone wraps the same live tip object and re-copies its current values; change flags and
    ''' IsSelected are not carried over. CType throws when Tip is an ITip that is not a PCD.Tip.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim tp = CType(Tip, PCD.Tip)
        Dim cloneTip = New ClsTipWrapper(tp, False)
        Tip = tp
        Return cloneTip
    End Function


#Region "PCD.Tip Interface functions"
    ''' <summary>
    ''' These members read and write the live tip on every call, so they can differ from the
    ''' w-prefixed copies after changes made directly on the tip. Only diam, MeasXYZ and MeasDiam
    ''' raise notifications.
    ''' </summary>
    Public ReadOnly Property ID As String Implements PCD.ITip.ID
        Get
            Return Tip.ID
        End Get
    End Property

    Public ReadOnly Property TipNum As Integer Implements PCD.ITip.TipNum
        Get
            Return Tip.TipNum
        End Get
    End Property

    Public ReadOnly Property TipType As PCD.ENUM_TIPTYPES Implements PCD.ITip.TipType
        Get
            Return Tip.TipType
        End Get
    End Property

    Public ReadOnly Property a As Double Implements PCD.ITip.a
        Get
            Return Tip.a
        End Get
    End Property

    Public ReadOnly Property b As Double Implements PCD.ITip.b
        Get
            Return Tip.b
        End Get
    End Property

    Public ReadOnly Property C As Double Implements PCD.ITip.C
        Get
            Return Tip.C
        End Get
    End Property

    Public Property diam As Double Implements PCD.ITip.diam
        Get
            Return Tip.diam
        End Get
        Set(value As Double)
            Tip.diam = value
            OnPropertyChanged("diam")
        End Set
    End Property

    ''' <summary>
    ''' Raises no notification; CalcShankTip and ResetTip set wDate alongside it so views update.
    ''' </summary>
    Public Property [Date] As String Implements PCD.ITip.Date
        Get
            Return Tip.Date
        End Get
        Set(value As String)
            Tip.Date = value
        End Set
    End Property

    Public Property Time As String Implements PCD.ITip.Time
        Get
            Return Tip.Time
        End Get
        Set(value As String)
            Tip.Time = value
        End Set
    End Property

    Public Property IJK As PCD.PointData Implements PCD.ITip.IJK
        Get
            Return Tip.IJK
        End Get
        Set(value As PCD.PointData)
            Tip.IJK = value
        End Set
    End Property

    Public Property MeasXYZ As PCD.PointData Implements PCD.ITip.MeasXYZ
        Get
            Return Tip.MeasXYZ
        End Get
        Set(value As PCD.PointData)
            Tip.MeasXYZ = value
            OnPropertyChanged("MeasXYZ")
        End Set
    End Property

    Public Property MeasDiam As Double Implements PCD.ITip.MeasDiam
        Get
            Return Tip.MeasDiam
        End Get
        Set(value As Double)
            Tip.MeasDiam = value
            OnPropertyChanged("MeasDiam")
        End Set
    End Property

    Public ReadOnly Property StandardDeviation As Double Implements PCD.ITip.StandardDeviation
        Get
            Return Tip.StandardDeviation
        End Get
    End Property

    Public Property PrbRdv As Double Implements PCD.ITip.PrbRdv
        Get
            Return Tip.PrbRdv
        End Get
        Set(value As Double)
            Tip.PrbRdv = value
        End Set
    End Property

    Public ReadOnly Property Parent As PCD.Tips Implements PCD.ITip.Parent
        Get
            Return Tip.Parent
        End Get
    End Property

    Public ReadOnly Property Thickness As Double Implements PCD.ITip.Thickness
        Get
            Return Tip.Thickness
        End Get
    End Property

    Public ReadOnly Property MeasThickness As Double Implements PCD.ITip.MeasThickness
        Get
            Return Tip.MeasThickness
        End Get
    End Property

    ''' <summary>
    ''' Written by CalcShankTip when the wrist map is used; the wWristOffset copy is refreshed
    ''' there, not here.
    ''' </summary>
    Public Property WristOffset As PCD.PointData Implements PCD.ITip.WristOffset
        Get
            Return Tip.WristOffset
        End Get
        Set(value As PCD.PointData)
            Tip.WristOffset = value
        End Set
    End Property

    Public ReadOnly Property WristTipIJK As PCD.PointData Implements PCD.ITip.WristTipIJK
        Get
            Return Tip.WristTipIJK
        End Get
    End Property

    Public Property XYZ As PCD.PointData Implements PCD.ITip.XYZ
        Get
            Return Tip.XYZ
        End Get
        Set(value As PCD.PointData)
            Tip.XYZ = value
        End Set
    End Property

    Public Property Selected As Boolean Implements PCD.ITip.Selected
        Get
            Return Tip.Selected
        End Get
        Set(value As Boolean)
            Tip.Selected = value
        End Set
    End Property

    Public Property Nickname As String Implements PCD.ITip.Nickname
        Get
            Return Tip.Nickname
        End Get
        Set(value As String)
            Tip.Nickname = value
        End Set
    End Property

    Public Property DMISLabel As String Implements PCD.ITip.DMISLabel
        Get
            Return Tip.DMISLabel
        End Get
        Set(value As String)
            Tip.DMISLabel = value
        End Set
    End Property

    ''' <summary>
    ''' May throw on tips without a rotation value, which the constructor tolerates.
    ''' </summary>
    Public Property Rotation As Double Implements PCD.ITip.Rotation
        Get
            Return Tip.Rotation
        End Get
        Set(value As Double)
            Tip.Rotation = value
        End Set
    End Property

    Public Property MeasXYZFast As PCD.PointData Implements PCD.ITip.MeasXYZFast
        Get
            Return Tip.MeasXYZFast
        End Get
        Set(value As PCD.PointData)
            Tip.MeasXYZFast = value
        End Set
    End Property

    Public ReadOnly Property MeasDiamFast As Double Implements PCD.ITip.MeasDiamFast
        Get
            Return Tip.MeasDiamFast
        End Get
    End Property

    Public Sub ResetMeasToTheo() Implements PCD.ITip.ResetMeasToTheo
        Tip.ResetMeasToTheo()
    End Sub

    ''' <summary>
    ''' The index is passed through without any range check; whether it is valid is left to the
    ''' wrapped tip.
    ''' </summary>
    Public Function GetGeneralParameters(I As Integer) As Double Implements PCD.ITip.GetGeneralParameters
        Return Tip.GetGeneralParameters(I)
    End Function

    Public Sub SetGeneralParameters(I As Integer, v As Double) Implements PCD.ITip.SetGeneralParameters
        Tip.SetGeneralParameters(I, v)
    End Sub

    Public Function GetGeneralParametersCount() As Integer Implements PCD.ITip.GetGeneralParametersCount
        Return Tip.GetGeneralParametersCount()
    End Function

    ''' <summary>
    ''' Not copied into a w-prefixed property, so it appears only through this forwarding member.
    ''' </summary>
    Public Property ScnRdv As Double Implements PCD.ITip.ScnRdv
        Get
            Return Tip.ScnRdv
        End Get
        Set(value As Double)
            Tip.ScnRdv = value
        End Set
    End Property


#End Region

End Class
