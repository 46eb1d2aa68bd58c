' Reads placement data for a feature command from its toolkit data once, at construction. That
' data is a theoretical center point and vector, an avoidance-move code mapped onto ENUM_AUTOMOVE,
' and a safe distance. The command is found through the ClsUID, and ID, Command and Commands
' repeat that lookup on every read.
Imports MESSAGEBOX = System.Windows.MessageBox
Imports WHICHBOX = System.Windows.MessageBoxButton
Imports ICON = System.Windows.MessageBoxImage

Public Class ClsESFFeature

  Private Const ConstClassName As String = "ClsESFFeature"

  Public Sub New(ByRef _uid As ClsUID)
    Dim cProzedurname As String = String.Format("{0} - {1}", ConstClassName, "Sub New()")

    Try

      uid = _uid

      Dim Command As PCDLRN.Command = _uid.FindCommandFromUid
      Dim cFixtureNo As String = String.Empty
      ' Only for type descriptions starting with "VWB" are the center and vector keys prefixed,
      ' giving for example "DP1TheoCenter.X" instead of "TheoCenter.X"; the AvoidanceMove and
      ' SafeDistance keys never get the prefix.
      If Command.TypeDescription.StartsWith("VWB") Then cFixtureNo = "DP1"
      ' The toolkit values are converted implicitly on assignment; a failed conversion jumps to
      ' the catch and leaves this property and the later ones unset.
      TheoCenter = New Common.Math.SOLLETIX.Point With {.X = Command.GetToolkitData(cFixtureNo & "TheoCenter.X"),
                                                    .Y = Command.GetToolkitData(cFixtureNo & "TheoCenter.Y"),
                                                    .Z = Command.GetToolkitData(cFixtureNo & "TheoCenter.Z")}
      TheoVector = New Common.Math.SOLLETIX.Vektor3 With {.I = Command.GetToolkitData(cFixtureNo & "TheoVector.X"),
                                                    .J = Command.GetToolkitData(cFixtureNo & "TheoVector.Y"),
                                                    .K = Command.GetToolkitData(cFixtureNo & "TheoVector.Z")}
      ' Codes 0 to 3 map to default, X, Y and Z; any other code leaves AutoMoveType at the enum
      ' type's default value.
      Select Case CInt(Command.GetToolkitData("AvoidanceMove"))
        Case 0
          AutoMoveType = Common.CommonEnumerations.ENUM_AUTOMOVE.AUTOMOV_DEFAULT
        Case 1
          AutoMoveType = Common.CommonEnumerations.ENUM_AUTOMOVE.AUTOMOV_AUTO_X
        Case 2
          AutoMoveType = Common.CommonEnumerations.ENUM_AUTOMOVE.AUTOMOV_AUTO_Y
        Case 3
          AutoMoveType = Common.CommonEnumerations.ENUM_AUTOMOVE.AUTOMOV_AUTO_Z
      End Select

      AutoMoveDistance = Command.GetToolkitData("SafeDistance")


    Catch ex As Exception
      MESSAGEBOX.Show(ex.Message, cProzedurname, WHICHBOX.Ok, ICON.Exclamation)
    End Try

  End Sub



#Region " Properties "

  Public Property uid() As ClsUID
  Public Property TheoCenter() As Common.Math.SOLLETIX.Point
  Public Property TheoVector() As Common.Math.SOLLETIX.Vektor3
  Public Property AutoMoveType() As Common.CommonEnumerations.ENUM_AUTOMOVE
  Public Property AutoMoveDistance() As Double
  Public ReadOnly Property ID() As String
    Get
      ID = Command.ID
    End Get
  End Property
  Public Property ReferencedFeature() As String
  Public ReadOnly Property Command() As PCDLRN.Command
    Get
      Return uid.FindCommandFromUid
    End Get
  End Property
  Public ReadOnly Property Commands() As PCDLRN.Commands
    Get
      Commands = Command.Parent
    End Get
  End Property

#End Region

#Region " GetReferencedFeature() As String "

  ''' <summary>
  ''' Returns the text of FIELD_DATA field 0 when it is non-empty, otherwise String.Empty, including
  ''' for non-feature commands.
  ''' </summary>
  Private Function GetReferencedFeature() As String
    Dim cProzedurname As String = String.Format("{0} - {1}", "ClsMeasuredFeature", "GetReferencedFeature")

    GetReferencedFeature = String.Empty

    Try

      If Command.IsFeature Then
        Dim FeatCommand As PCDLRN.FeatCmd = Command.FeatureCommand
        Dim ID1 As String = FeatCommand.GetInputID(0)
        Dim ID2 As String = FeatCommand.GetInputID(1)
        Dim PARAM1 As String = Command.GetText(PCDLRN.ENUM_FIELD_TYPES.FIELD_DATA, 0)
        Dim PARAM2 As String = Command.GetText(PCDLRN.ENUM_FIELD_TYPES.FIELD_DATA, 1)

        If Not String.IsNullOrEmpty(PARAM1) Then
          GetReferencedFeature = PARAM1
        End If

      End If

    Catch ex As Exception
      MESSAGEBOX.Show(ex.Message, cProzedurname, WHICHBOX.Ok, ICON.Exclamation)
    End Try

  End Function

#End Region

End Class
