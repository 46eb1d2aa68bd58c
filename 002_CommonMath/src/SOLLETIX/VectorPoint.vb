Namespace SOLLETIX
    ''' <summary>
    ''' Ein Vektorpunkt: Punkt und Flächennormale.
    ''' </summary>
    Public Class VectorPoint
        Public Property Point As Point = New Point
        Public Property Vektor As Vektor3 = New Vektor3

        Public Sub New()
        End Sub

        Public Sub New(P As Point, V As Vektor3)
            Point = P
            Vektor = V
        End Sub

        ''' <summary>
        ''' Schreibt den Punkt als Vektorpunkt mit der ID ins Teileprogramm von Cmd: the new command
        ''' goes to the insertion point, which then moves behind it, so points written one after
        ''' the other keep their order. Errors go to the caller's Catch.
        ''' </summary>
        Public Sub SchreibeVektorpunkt(Cmd As PCDLRN.Command, ID As String)
            Dim Commands As PCDLRN.Commands = Cmd.Parent
            Dim VPCmd As PCDLRN.Command = Commands.Add(PCDLRN.OBTYPE.AUTO_VECTOR_POINT, True)
            Dim fCmd As PCDLRN.FeatCmd = VPCmd.FeatureCommand
            fCmd.ID = ID
            fCmd.PutPoint(PCDLRN.FPOINT_TYPES.FPOINT_CENTROID, PCDLRN.FDATA_DATASET.FDATA_NOMINAL, Point.X, Point.Y, Point.Z)
            fCmd.PutVector(PCDLRN.FVECTOR_TYPES.FVECTOR_VECTOR, PCDLRN.FDATA_DATASET.FDATA_NOMINAL, Vektor.I, Vektor.J, Vektor.K)
        End Sub
    End Class
End Namespace
