''' <summary>
''' The LED that PCDConnect switches: green while on, grey while off.
''' </summary>
Public Class UserControl_BlinkLed

    Public Property IsOn As Boolean
        Get
            Return Led.Fill Is System.Windows.Media.Brushes.LimeGreen
        End Get
        Set(value As Boolean)
            Led.Fill = If(value, System.Windows.Media.Brushes.LimeGreen, System.Windows.Media.Brushes.Gray)
        End Set
    End Property

End Class
