Partial Public Class ClsProbesWrapper

    ''' <summary>
    ''' The worker that reports the progress of reading the probes and their tips.
    ''' </summary>
    Public Property AsyncWorker As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Shank tips are computed while the probes are read, not only searched for.
    ''' </summary>
    Public Property IsUpdateTipsImmediately As Boolean

End Class
