' Reads what a constructed feature command refers to, locating the command through a ClsUID each
' time. The constructor stores ReferencedFeature once, from the first data field of the command.
' ReferencedFeatures, by contrast, recomputes the list of input IDs on every read.
Imports Common.BasisKlassen
Imports MESSAGEBOX = System.Windows.MessageBox
Imports WHICHBOX = System.Windows.MessageBoxButton
Imports ICON = System.Windows.MessageBoxImage

Public Class ClsConstructedFeature

  Private Const ConstClassName As String = "ClsConstructedFeature"

  Public Sub New(ByRef _uid As ClsUID)
    Dim cProzedurname As String = String.Format("{0} - {1}", "ClsMeasuredFeature", "Sub New()")

    Try

      uid = _uid
      ReferencedFeature = GetReferencedFeature()

    Catch ex As Exception
      MESSAGEBOX.Show(ex.Message, cProzedurname, WHICHBOX.Ok, ICON.Exclamation)
    End Try

  End Sub



#Region " Properties "

  Public Property uid() As ClsUID
  ''' <summary>
  ''' ID, Command and Commands each repeat the lookup through uid on every read.
  ''' </summary>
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
  Public ReadOnly Property ReferencedFeatures() As String()
    Get
      Return GetReferencedFeatures()
    End Get
  End Property

#End Region

#Region " . "

#Region " GetReferencedFeatures() As String() "

  ''' <summary>
  ''' Collects GetInputID results from index 1 upward until the first empty one or index 1000; for
  ''' example, inputs "P1", "P2" and then an empty one give {"P1", "P2"}. A command that is not a
  ''' feature yields Nothing rather than an empty array.
  ''' </summary>
  Private Function GetReferencedFeatures() As String()
    Dim cProzedurname As String = String.Format("{0} - {1}", ConstClassName, "GetReferencedFeatures")

    Dim _ReferencedFeatures() As String = Nothing
    Try

      If Command.IsFeature Then

        Dim FeatCommand As PCDLRN.FeatCmd = Command.FeatureCommand
        Dim _references As New List(Of String)
        For i As Integer = 1 To 1000
          Dim cTemp As String = FeatCommand.GetInputID(i)
          If Not String.IsNullOrEmpty(cTemp) Then
            _references.Add(cTemp)
          Else
            Exit For
          End If
        Next
        _ReferencedFeatures = _references.ToArray

      End If

    Catch ex As Exception
      MESSAGEBOX.Show(ex.Message, cProzedurname, WHICHBOX.Ok, ICON.Exclamation)
    End Try

    Return _ReferencedFeatures

  End Function

#End Region

#End Region

#Region " Helper "

#Region " GetReferencedFeature() As String "

  ''' <summary>
  ''' The result is the text of FIELD_DATA field 0 when it is non-empty, otherwise String.Empty; the
  ''' empty result also covers non-feature commands and exceptions.
  ''' </summary>
  Private Function GetReferencedFeature() As String
    Dim cProzedurname As String = String.Format("{0} - {1}", ConstClassName, "GetReferencedFeature")

    GetReferencedFeature = String.Empty

    Try

      If Command.IsFeature Then
        Dim FeatCommand As PCDLRN.FeatCmd = Command.FeatureCommand
        Dim ID1 As String = FeatCommand.GetInputID(1)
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

#End Region

End Class
