' Exposes a PCDLRN comment command through the PCDLRN.Comment interface and locates it by a
' ClsUID. At construction, InitProperties copies CommentType, ID and Comment into private fields
' and flags text that starts with "FIDES". The getters of those three return the copies, while
' their setters write both the copy and the command found anew through uid. Input and GetLine go
' straight to the live command on every call.
Imports System.Globalization
Imports Common.CommonEnumerations
Imports MESSAGEBOX = System.Windows.MessageBox
Imports WHICHBOX = System.Windows.MessageBoxButton
Imports ICON = System.Windows.MessageBoxImage

Public Class ClsCommentWrapper
  Implements PCDLRN.Comment

  Private Const ConstClassName As String = "ClsCommentWrapper"

  ''' <summary>
  ''' Captured only at construction for InitProperties; later reads and writes go through Command,
  ''' which looks the command up again.
  ''' </summary>
  Private CommentCommand As PCDLRN.Comment

  Public Sub New(_PCDCommand As PCDLRN.Command, _PCDCommands As PCDLRN.Commands)

    Try

      Me.uid = New ClsUID(_PCDCommand, _PCDCommands)
      CommentCommand = _PCDCommand.CommentCommand
      InitProperties()

    Catch ex As Exception
      Dim cProzedurname As String = String.Format("{0} - {1}", ConstClassName, "Sub New()")
      MESSAGEBOX.Show(ex.Message, cProzedurname, WHICHBOX.Ok, ICON.Exclamation)
      ' Unlike the uid constructor, this one rethrows after showing the message, so the caller
      ' also sees the failure.
      Throw
    End Try

  End Sub


  Public Sub New(_uid As ClsUID)
    Dim cProzedurname As String = String.Format("{0} - {1}", ConstClassName, "Sub New(ByVal _uid As oUID)")

    Try

      Me.uid = _uid
      ' Command resolves through uid, so uid has to be assigned first.
      CommentCommand = Command.CommentCommand
      InitProperties()

    Catch ex As Exception
      MESSAGEBOX.Show(ex.Message, cProzedurname, WHICHBOX.Ok, ICON.Exclamation)
    End Try

  End Sub

  Private Sub InitProperties()
    Dim cProzedurname As String = String.Format("{0} - {1}", ConstClassName, "InitProperties")

    Try

      _CommentType = CommentCommand.CommentType
      _ID = CommentCommand.ID
      _Comment = CommentCommand.Comment
      ' The test is case-sensitive, and IsFidesComment is only ever set to True here, never reset.
      If Me.Comment IsNot Nothing AndAlso Me.Comment.StartsWith("FIDES") Then Me.IsFidesComment = True


    Catch ex As Exception
      MESSAGEBOX.Show(ex.Message, cProzedurname, WHICHBOX.Ok, ICON.Exclamation)
      Throw
    End Try

  End Sub


#Region " Properties "
  Public Property uid() As ClsUID
  Public Property IsFidesComment() As Boolean
  Public Property CommentLines() As List(Of String)

  Public ReadOnly Property Command() As PCDLRN.Command
    Get
      Return uid.FindCommandFromUid
    End Get
  End Property



#End Region

  ''' <summary>
  ''' With a uid, the result is the uid text, a line break and the CommentLines joined by line
  ''' breaks, with nothing after the break when CommentLines is Nothing; without a uid it is "ID
  ''' CommentType", or only CommentType when ID is empty.
  ''' </summary>
  Public Overrides Function ToString() As String
    If uid IsNot Nothing Then
      Dim cText As String = String.Empty
      If CommentLines IsNot Nothing Then
        cText = String.Join(Environment.NewLine, CommentLines)
      End If
      ToString = String.Format("{0}{1}{2}", uid.ToString, Environment.NewLine, cText)
    Else
      If Not String.IsNullOrEmpty(ID) Then
        ToString = String.Format(CultureInfo.CurrentCulture, "{0} {1}", ID, CommentType)
      Else
        ToString = CommentType.ToString()
      End If
    End If
  End Function

  Private Function GetCommentLines() As List(Of String)
    Dim aliste As New List(Of String)
    Dim cProzedurname As String = String.Format("{0} - {1}", ConstClassName, "GetCommentLines")

    Try

      Dim NumberOfEmptyLines As Integer = 0
      For i As Integer = 1 To 1000
        Dim cText As String = GetLine(i)
        aliste.Add(cText)

        If (String.IsNullOrEmpty(cText)) Then
          NumberOfEmptyLines = NumberOfEmptyLines + 1
        Else
          NumberOfEmptyLines = 0
        End If
        If NumberOfEmptyLines = 20 Then
          Dim IndexOfFirstemptyLine As Integer = aliste.Count - 20
          Dim NumberOfItemsToBeDeleted As Integer = aliste.Count - IndexOfFirstemptyLine
          aliste.RemoveRange(IndexOfFirstemptyLine, NumberOfItemsToBeDeleted)
          Exit For
        End If
      Next


    Catch ex As Exception
      MESSAGEBOX.Show(ex.Message, cProzedurname, WHICHBOX.Ok, ICON.Exclamation)
    End Try

    Return aliste

  End Function

#Region " Interface Comment "

  Public Function GetLine(Line As Integer) As String Implements PCDLRN.IComment.GetLine
    Return Command.CommentCommand.GetLine(Line)

  End Function

  Public Function SetLine(Line As Integer, Text As String) As Boolean Implements PCDLRN.IComment.SetLine
    Throw New NotImplementedException()
  End Function

  Public Function AddLine(Text As String) As Boolean Implements PCDLRN.IComment.AddLine
    Throw New NotImplementedException()
  End Function

  Public Function RemoveLine(Line As Integer) As Boolean Implements PCDLRN.IComment.RemoveLine
    Throw New NotImplementedException()
  End Function

  Public Property CommentType() As PCDLRN.ENUM_PCD_COMMENT_TYPES Implements PCDLRN.IComment.CommentType
    Get
      Return _CommentType
    End Get
    Set(value As PCDLRN.ENUM_PCD_COMMENT_TYPES)
      ' The cached value is updated before the live command is looked up and written; ID and
      ' Comment follow the same order.
      _CommentType = value
      Command.CommentCommand.CommentType = value
    End Set
  End Property

  Public Property ID() As String Implements PCDLRN.IComment.ID
    Get
      Return _ID
    End Get
    Set(value As String)
      _ID = value
      Command.CommentCommand.ID = value
    End Set
  End Property

  Public Property Comment() As String Implements PCDLRN.IComment.Comment
    Get
      Return _Comment
    End Get
    Set(value As String)
      _Comment = value
      Command.CommentCommand.Comment = value
    End Set
  End Property

  ''' <summary>
  ''' Input has no cached copy; both accessors work directly on the live command.
  ''' </summary>
  Public Property Input() As String Implements PCDLRN.IComment.Input
    Get
      Return Command.CommentCommand.Input
    End Get
    Set(value As String)
      Command.CommentCommand.Input = value
    End Set
  End Property

  Private _CommentType As PCDLRN.ENUM_PCD_COMMENT_TYPES

  Private _ID As String

  Private _Comment As String

#End Region


End Class
