''' <summary>
''' A part program in ViewModel_PCDConnect's list of part programs (MessprogrammeView).
''' </summary>
Public Class ClsMessprogrammView
End Class
