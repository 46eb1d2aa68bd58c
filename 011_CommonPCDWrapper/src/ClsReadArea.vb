''' <summary>
''' Describes one thread's share of a 1-based item range and builds the full set of shares:
''' CreateReadAreas caps the thread count at the item count, cuts the range into equal contiguous
''' blocks, gives the remainder to the last block and writes the count actually used back through
''' its ByRef argument.
''' </summary>
Public Class ClsReadArea

    Public Sub New(ByVal _ThreadIndex As Integer,
                   ByVal _StartIndex As Integer,
                   ByVal _EndIndex As Integer)
        Me.ThreadIndex = _ThreadIndex
        Me.StartIndex = _StartIndex
        Me.EndIndex = _EndIndex
    End Sub

    Public Property ThreadIndex As Integer
    Public Property StartIndex As Integer
    Public Property EndIndex As Integer

    Public Shared Function CreateReadAreas(ByVal _ItemsCounter As Integer, ByRef _OutThreadsCount As Integer) As List(Of ClsReadArea)

        Dim _Result As New List(Of ClsReadArea)
        Dim _Threads As Integer = 1
        ' With zero items one thread is kept, so a single area S=1, E=0 is returned, an empty
        ' range.
        If _ItemsCounter = 0 Then
        Else
            _Threads = CInt(IIf(_ItemsCounter < _OutThreadsCount, _ItemsCounter, _OutThreadsCount))
        End If


        'Threads sind der anzahl entsprechend:
        Dim _ReadAreaLength As Integer = CInt(_ItemsCounter \ _Threads)

        For i As Integer = 1 To _Threads

            Dim _S As Integer = ((i - 1) * _ReadAreaLength) + 1
            Dim _E As Integer = (_S + _ReadAreaLength) - 1
            ' With 10 items and 3 threads the length is 10 \ 3 = 3, giving 1-3, 4-6 and 7-10, so
            ' the last area absorbs the remainder.
            If i = _Threads Then
                _E = _ItemsCounter
            End If

            Dim _RA As New ClsReadArea(i, _S, _E)
            _Result.Add(_RA)

        Next

        _OutThreadsCount = _Threads

        Return _Result
    End Function

    Public Overrides Function ToString() As String
        Return String.Format("T={0} S={1} E={2}", ThreadIndex, StartIndex, EndIndex)
    End Function


End Class
