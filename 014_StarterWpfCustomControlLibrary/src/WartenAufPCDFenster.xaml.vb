''' <summary>
''' Window code-behind with no logic; the wait-for-launch listener shows it, closes it and sets its
''' cursor.
''' </summary>
Public Class WartenAufPCDFenster

End Class
