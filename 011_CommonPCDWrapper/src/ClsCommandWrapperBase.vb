' Wraps one PCDLRN command by holding a ClsUID and looking the live command up again through
' Uid.FindCommandFromUid whenever Command is read. Kind-specific wrappers are built on the first
' read of the matching property, and only if the live command reports that kind. They cover
' features, dimensions, probe loads, alignments, flow control, comments, strategies, moves and
' active tips, and once built they are cached in private fields. The constructors differ in where
' Commands comes from and in whether a supplied Uid is linked back to this object. Exceptions in
' the constructors and in InitWCommands are shown in a message box and swallowed, so an object can
' come back only partly set up.
Imports System.ComponentModel
Imports Common.CommonNumericRoutines
Imports Xceed.Wpf.Toolkit.PropertyGrid.Attributes
Imports MESSAGEBOX = System.Windows.MessageBox
Imports WHICHBOX = System.Windows.MessageBoxButton
Imports ICON = System.Windows.MessageBoxImage

Public Class ClsCommandWrapperBase

  ''' <summary>
  ''' Cache fields for the kind-specific wrappers; each stays Nothing until something fills it, and
  ''' once set it is kept even if the command found through Uid later changes kind.
  ''' </summary>
  Private _WFeature As ClsFeatureCommandWrapper
  Private _WDimension As ClsDimensionCommandWrapperNew
  Private _WAlignment As ClsAlignmentCommandsWrapper
  Private _WFlowControl As ClsFlowControlCommandWrapper
  Private _WComment As ClsCommentWrapper
  Private _WStrategies As ClsPCDStrategiesWrapper

  Private Const ConstClassName As String = "ClsCommandWrapperBase"

  ''' <summary>
  ''' Bei der Übergabe muss beachtet werden, dass nur der Commmand als REF übergeben wird,
  ''' die Commands als Value, da beim Ändern des Initialisierungswertes "", dieser nur als Value gespeichert wird.
  ''' </summary>

  Public Sub New(ByRef _Command As PCDLRN.Command, _Commands As PCDLRN.Commands)

    Try
      ' Returning here leaves Commands and Uid as Nothing, so Command and every wrapper property
      ' then return Nothing.
      If _Command Is Nothing Then Return
      Me.Commands = _Commands
      Me.Uid = New ClsUID(_Command, _Commands)

    Catch ex As Exception
      Dim cProzedurname As String = String.Format("{0} - {1}", ConstClassName, "Sub New(2)")

      MESSAGEBOX.Show(ex.Message, cProzedurname, WHICHBOX.Ok, ICON.Exclamation)
    End Try

  End Sub

  Public Sub New(_Command As PCDLRN.Command, Optional _Uid As ClsUID = Nothing)
    Try

      If _Command Is Nothing Then Return

      Me.Commands = _Command.Parent
      If _Uid Is Nothing Then
        ' A Uid created here is not linked back through WrappedCmd; only a supplied Uid gets that
        ' link, and only when the runtime type is ClsCommandWrapper.
        Me.Uid = New ClsUID(_Command)
      Else
        Me.Uid = _Uid
        If TypeOf Me Is ClsCommandWrapper Then
          Me.Uid.WrappedCmd = Me
        End If


      End If

    Catch ex As Exception
      Dim cProzedurname As String = String.Format("{0} - {1}", ConstClassName, "Sub New(1)")

      MESSAGEBOX.Show(ex.Message, cProzedurname, WHICHBOX.Ok, ICON.Exclamation)
    End Try

  End Sub

  Public Sub New(_Command As PCDLRN.Command, _Commands As PCDLRN.Commands, _I As Integer, _Uid As ClsUID)
    Dim cProzedurname As String = String.Format("{0} - {1}", ConstClassName, "Sub New()")

    Try

      Me.Commands = _Commands
      Me.I = _I
      Me.Uid = _Uid
      If Uid IsNot Nothing AndAlso TypeOf Me Is ClsCommandWrapper Then
        Uid.WrappedCmd = Me
      End If
      If _Command.IsComment Then
        _WComment = New ClsCommentWrapper(Me.Uid)
      End If

    Catch ex As Exception
      MESSAGEBOX.Show(ex.Message, cProzedurname, WHICHBOX.Ok, ICON.Exclamation)
    End Try

  End Sub

  ''' <summary>
  ''' Builds at most one wrapper, for the first kind that matches in the order feature, dimension,
  ''' load probe, flow control, comment, strategies, move, active tip; Uid must already be set, as
  ''' every wrapper is built from it.
  ''' </summary>
  Private Sub InitWCommands(_Command As PCDLRN.Command)
    Dim cProzedurname As String = String.Format("{0} - {1}", ConstClassName, "InitWCommands")

    Try

      If _Command.IsFeature Then
        _WFeature = New ClsFeatureCommandWrapper(Uid)
      ElseIf _Command.IsDimension Then
        _WDimension = New ClsDimensionCommandWrapperNew(Uid)
      ElseIf _Command.IsLoadProbe Then
        _WLoadProbe = New ClsLoadCommandWrapper(Uid)
        If WLoadProbe.IsArm2Probe Then
          Dim aLoad As PCDLRN.Command = WLoadProbe.Command
          Dim PCDCommands As PCDLRN.Commands = aLoad.Parent
          Dim _Part As PCDLRN.PartProgram = PCDCommands.Parent
          Dim PCDApplication As PCDLRN.Application = _Part.Parent
          ' uidx records the command under the cursor before the insertion point moves, so the
          ' cursor can be put back behind it afterwards.
          Dim uidx As New ClsUID(PCDCommands.CurrentCommand)

          ' Arm 2 is selected only for the slave-arm call, and the saved arm is restored after the
          ' cursor has been repositioned.
          Dim iSide As Integer = _Part.CurrentArm
          _Part.CurrentArm = 2
          PCDCommands.InsertionPointAfter(aLoad)
          aLoad.SetSlaveArm()
          uidx.FindCommandAndPositionCursorBehindIt()
          _Part.CurrentArm = iSide
        End If
      ElseIf _Command.IsFlowControl Then
        _WFlowControl = New ClsFlowControlCommandWrapper(Uid)
      ElseIf _Command.IsComment Then
        _WComment = New ClsCommentWrapper(Uid)
      ElseIf _Command.Strategies IsNot Nothing Then
        _WStrategies = New ClsPCDStrategiesWrapper(Uid)
      ElseIf _Command.IsMove Then
        _WMove = New ClsPCDMoveWrapper(Uid)
      ElseIf _Command.IsActiveTip Then
        _WActiveTip = New ClsActiveTipWrapper(Uid, _Command.ActiveTipCommand)
      End If

    Catch ex As Exception
      MESSAGEBOX.Show(ex.Message, cProzedurname, WHICHBOX.Ok, ICON.Exclamation)
    End Try

  End Sub

#Region " Properties "

  Public Property Uid() As ClsUID
  Public Property Commands() As PCDLRN.Commands
  Public Property WCommandsPCD() As ClsCommandsWrapperPCD
  Public Property I() As Integer
  ''' <summary>
  ''' Each read looks the command up again through Uid and gives Nothing when Uid is Nothing or no
  ''' command is found; the getters below read it several times, repeating the lookup each time.
  ''' </summary>
  Public ReadOnly Property Command() As PCDLRN.Command
    Get
      If Uid IsNot Nothing Then
        Dim _Command As PCDLRN.Command = Uid.FindCommandFromUid
        If _Command IsNot Nothing Then Return _Command
      End If
      Return Nothing
    End Get
  End Property

  <Category("Wrapped")>
  <ExpandableObject()>
  Public ReadOnly Property WFeature() As ClsFeatureCommandWrapper
    Get
      If _WFeature Is Nothing Then
        ' A command whose Type is 32000 also gets a feature wrapper even when IsFeature is False.
        If Command IsNot Nothing AndAlso (Command.IsFeature = True OrElse Command.Type = 32000) Then
          _WFeature = New ClsFeatureCommandWrapper(Uid)
        End If
      End If
      Return _WFeature
    End Get
  End Property

  <Category("Wrapped")>
  <ExpandableObject()>
  Public ReadOnly Property WMove() As ClsPCDMoveWrapper
    Get
      If _WMove Is Nothing Then
        If Command IsNot Nothing AndAlso Command.IsMove = True Then
          _WMove = New ClsPCDMoveWrapper(Uid)
        End If
      End If
      Return _WMove
    End Get
  End Property

  <Category("Wrapped")>
  <ExpandableObject()>
  Public ReadOnly Property WDimension() As ClsDimensionCommandWrapperNew
    Get
      If _WDimension Is Nothing Then
        If Command IsNot Nothing AndAlso Command.IsDimension = True Then
          _WDimension = New ClsDimensionCommandWrapperNew(Uid)
        End If
      End If
      Return _WDimension

    End Get
  End Property

  <Category("Wrapped")>
  <ExpandableObject()>
  Public ReadOnly Property WLoadProbe() As ClsLoadCommandWrapper
    Get
      If _WLoadProbe Is Nothing Then
        If Command IsNot Nothing AndAlso Command.IsLoadProbe = True Then
          _WLoadProbe = New ClsLoadCommandWrapper(Uid)
        End If
      End If
      Return _WLoadProbe
    End Get
  End Property

  <Category("Wrapped")>
  <ExpandableObject()>
  Public Property WAlignment() As ClsAlignmentCommandsWrapper
    Get
      If _WAlignment Is Nothing Then
        If Command IsNot Nothing AndAlso Command.IsAlignment = True Then
          _WAlignment = New ClsAlignmentCommandsWrapper(Uid)
        End If
      End If
      Return _WAlignment
    End Get
    Set(value As ClsAlignmentCommandsWrapper)
      _WAlignment = value
    End Set
  End Property

  <Category("Wrapped")>
  <ExpandableObject()>
  Public ReadOnly Property WFlowControl() As ClsFlowControlCommandWrapper
    Get
      If _WFlowControl Is Nothing Then
        If Command IsNot Nothing AndAlso Command.IsFlowControl = True Then
          _WFlowControl = New ClsFlowControlCommandWrapper(Uid)
        End If
      End If
      Return _WFlowControl
    End Get
  End Property

  <Category("Wrapped")>
  <ExpandableObject()>
  Public Property WComment() As ClsCommentWrapper
    Get
      If _WComment Is Nothing Then
        If Command IsNot Nothing AndAlso Command.IsComment = True Then
          ' This passes the command and collection rather than Uid, so the comment wrapper builds
          ' its own new ClsUID instead of sharing this one.
          _WComment = New ClsCommentWrapper(Command, Commands)
        End If
      End If
      Return _WComment
    End Get
    Set(value As ClsCommentWrapper)
      _WComment = value
    End Set
  End Property

  <Category("Wrapped")>
  <ExpandableObject()>
  Public ReadOnly Property WStrategies() As ClsPCDStrategiesWrapper
    Get
      If _WStrategies Is Nothing Then
        ' Any command with a non-null Strategies object qualifies, whatever its kind, matching the
        ' strategies test in InitWCommands.
        If Command IsNot Nothing AndAlso Command.Strategies IsNot Nothing Then
          _WStrategies = New ClsPCDStrategiesWrapper(Uid)
        End If
      End If
      Return _WStrategies
    End Get
  End Property

  <Category("Wrapped")>
  <ExpandableObject()>
  Public ReadOnly Property WActiveTip() As ClsActiveTipWrapper
    Get
      If _WActiveTip Is Nothing Then
        If Command IsNot Nothing AndAlso Command.IsActiveTip = True Then
          _WActiveTip = New ClsActiveTipWrapper(Uid, Command.ActiveTipCommand)
        End If
      End If
      Return _WActiveTip
    End Get
  End Property
#End Region

#Region " . "
  Private _WMove As ClsPCDMoveWrapper

  Private _WLoadProbe As ClsLoadCommandWrapper
  Private _WActiveTip As ClsActiveTipWrapper
#End Region

End Class
