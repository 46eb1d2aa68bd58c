' Holds one settable string property and nothing else.
Namespace DataProvider
Public Class DataProviderTest

	Public Property Test As String

End Class
End Namespace
