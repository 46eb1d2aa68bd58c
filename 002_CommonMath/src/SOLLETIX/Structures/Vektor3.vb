' Shared helpers for three-component vectors of type SOLLETIX.Vektor3 cover angles, normalization,
' arithmetic, projection, rotation, parallelism tests, and mapping vectors to and from PC-DMIS
' axis codes. The math methods combine the I, J and K components and return new values; they do
' not depend on any earlier call. The PC-DMIS methods move the insertion point of a command's
' parent Commands collection before reading the current alignment or feature data at that command.
' The axis-code methods all build on GetPCDLevelAxisForVW, and GetVectorFromAxisType maps its
' codes 0 to 5 back to unit vectors. Many methods catch exceptions, show a message box or write a
' trace line, and then return a default such as NaN, 0, Nothing or an empty vector.
Imports System.Windows
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Diagnostics
Imports MathNet
Imports GeometRi
Imports PCDLRN

Namespace SOLLETIX.Structures
    ''' <summary>
    ''' The field V is the structure's only instance state; every other member of the structure is
    ''' Shared and takes its vectors as arguments.
    ''' </summary>
    Public Structure Vektor3

        ''' <summary>
        ''' represantieren den Vektor.
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Public V As SOLLETIX.Vektor3


        ''' <summary>
        ''' Berechent den kleineren Winkel zwischen zwei Vektoren.
        ''' </summary>
        ''' <param name="V2">The V2.</param>
        ''' <param name="V1">The V1.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function WinkelZwischen360(V1 As SOLLETIX.Vektor3, V2 As SOLLETIX.Vektor3) As Double
            ' NaN is the result whenever the GeometRi conversion or the angle call throws;
            ' otherwise GeometRi supplies the angle in degrees.
            Dim dAngleInDeg As Double = Double.NaN
            Try
                Dim V1_temp As GeometRi.Vector3d = V1.ToGeometRiVector3d
                Dim V2_temp As GeometRi.Vector3d = V2.ToGeometRiVector3d
                dAngleInDeg = V1_temp.AngleToDeg(V2_temp)
            Catch ex As Exception
                ' eingefügt am 02.04.2020
                Dim fff As String = String.Format("Structure {0} - {1}", NameOf(Vektor3), NameOf(WinkelZwischen360))
                ' The failure is shown to the user instead of being rethrown, so callers must test
                ' the result for NaN.
                MessageBox.Show(ex.Message)
            End Try
            Return dAngleInDeg
        End Function

        ''' <summary>
        ''' Berechent den kleineren Winkel zwischen zwei Vektoren.
        ''' </summary>
        ''' <param name="V2">The V2.</param>
        ''' <param name="V1">The V1.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function WinkelZwischen(V1 As SOLLETIX.Vektor3, V2 As SOLLETIX.Vektor3) As Double


            ScalarProdukt(V1, V2)
            Dim erg As Double = Double.NaN

            Try

                ' The cosine is the dot product divided by the product of the lengths. It is
                ' clamped to [-1, 1] so that rounding, such as 1.0000000002, cannot push Acos out
                ' of its range, and the result lies between 0 and 180 degrees. Example: (1,0,0)
                ' and (1,1,0) give 1 / (1 × 1.4142) = 0.7071, which is 45 degrees.
                erg = System.Math.Acos(System.Math.Max(-1.0R, System.Math.Min(1.0R, ScalarProdukt(V1, V2) / (Betrag(V1) * Betrag(V2))))) * 180 / System.Math.PI
                ' A zero-length input makes the quotient 0/0 = NaN, which passes the clamp
                ' unchanged; that case is reported as 0 degrees.
                If Double.IsNaN(erg) Then
                    erg = 0
                End If
            Catch ex As Exception
                ' An exception only produces a trace line, and the NaN start value is returned.
                Trace.WriteLine("WinkelZwischen")

            End Try
            Return erg

        End Function

        ''' <summary>
        ''' Winkels der Linie in Polarkoordinaten
        ''' aus Wertebereich [-180;180]
        ''' </summary>
        ''' <param name="V1">The V1.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function WinkelInPolarKoordinaten_PlusMinus180(V1 As SOLLETIX.Vektor3) As Double
            Dim Winkel As Double = 0
            Try
                ' Quelle: https://math.stackexchange.com/questions/2420176/calculating-angle-between-two-2d-point-lines-0-360-deg
                Dim P1 As Point = V1.ToPoint
                ' This is a piecewise atan2 on the X and Y of the point; Z takes no part. The
                ' right half-plane uses Atan directly, and the left half-plane shifts by +180 or
                ' -180 depending on the sign of Y, so the result lies in (-180, 180]. Example:
                ' (-1,-1) gives Atan(1) = 45, and 45 - 180 = -135.
                If P1.X > 0 Then Winkel = System.Math.Atan(P1.Y / P1.X) * 180 / System.Math.PI
                ' On the Y axis the angle is +90 or -90 by the sign of Y; at the origin Sign
                ' returns 0, so the angle is 0.
                If P1.X = 0 Then Winkel = (System.Math.Sign(P1.Y) * System.Math.PI / 2) * 180 / System.Math.PI
                If P1.X < 0 Then
                    ' Y = 0 with negative X lands here, so the negative X axis maps to +180, not
                    ' -180.
                    If P1.Y >= 0 Then
                        Winkel = (System.Math.Atan(P1.Y / P1.X) + System.Math.PI) * 180 / System.Math.PI
                    End If
                    If P1.Y < 0 Then
                        Winkel = (System.Math.Atan(P1.Y / P1.X) - System.Math.PI) * 180 / System.Math.PI
                    End If
                End If
                If Double.IsNaN(Winkel) Then Winkel = 0
            Catch ex As Exception
                ' An exception only writes a trace line, and the start value 0 is returned.
                Trace.WriteLine("WinkelInPolarKoorinatnen_PlusMinus180")
            End Try
            Return Winkel
        End Function

        ''' <summary>
        ''' GetVektorInCADCoordinates
        ''' in pc-dmis berechnete Vektoren werden immer als Vektoren EZ- Level gespeichert
        ''' die Messung soll aber direkt auf die Ausgangsebene erledigen.
        ''' einfügedatum 02.04.2020
        ''' </summary>
        ''' <param name="Cmd">The Command.</param>
        ''' <returns>Common.Math.SOLLETIX.Vektor3</returns>
        ''' <remarks></remarks>
        Public Shared Function GetVektorInCADCoordinates(Cmd As PCDLRN.Command) As Common.Math.SOLLETIX.Vektor3
            ' If any step fails, this default Vektor3 is returned after the warning box.
            Dim result As New SOLLETIX.Vektor3
            Try
                Dim Commands As PCDLRN.Commands = Cmd.Parent
                Dim CurrentCommand As Command = Commands.CurrentCommand
                ' The insertion point is set after the current command so that its unique ID can
                ' be read now and the position restored at the end.
                Commands.InsertionPointAfter(CurrentCommand)
                Dim Id1 As Integer, Id2 As Integer
                CurrentCommand.GetUniqueID(Id1, Id2)
                ' GetData below runs while the insertion point is after Cmd.
                Commands.InsertionPointAfter(Cmd)
                Dim fCmd As FeatCmd = Cmd.FeatureCommand
                ' The zero vector only provides a PointData object for GetData to fill; the enum
                ' arguments on the next line are fixed values.
                Dim PData As PCDLRN.PointData = New Math.SOLLETIX.Vektor3(0, 0, 0).ToPCDPointData
                fCmd.GetData(PData, CType(1, FDATA_TYPES), CType(2, FDATA_DATASET), CType(5, FDATA_COORDSYS), "", CType(0, ENUM_PLANE_TYPE))
                ' Finding the saved command again by its unique ID and setting the insertion point
                ' after it returns the program to the position it had before the call.
                CurrentCommand = Commands.FindByUniqueID(Id1, Id2)
                Commands.InsertionPointAfter(CurrentCommand)
                result = New Math.SOLLETIX.Vektor3(PData)

            Catch ex As Exception
                MessageBox.Show(ex.Message, "VectorBackward", MessageBoxButton.OK, MessageBoxImage.Warning)
            End Try
            Return result
        End Function


        ''' <summary>
        ''' Normalizes the specified source.
        ''' entspricht dem Einheitsvektor
        ''' </summary>
        ''' <param name="source">The source.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function Normalize(ByVal source As SOLLETIX.Vektor3) As SOLLETIX.Vektor3
            ' When the magnitude is exactly zero, the method returns source as given and avoids a
            ' division by zero. Example: (3,0,4) has magnitude 5 and becomes (0.6, 0, 0.8).
            Dim result As SOLLETIX.Vektor3 = source
            Dim magnitude As Double = System.Math.Sqrt(source.I * source.I + source.J * source.J + source.K * source.K)
            ' Any positive length is scaled; only an exact zero is skipped.
            If magnitude > 0.0F Then
                result.I = source.I / magnitude
                result.J = source.J / magnitude
                result.K = source.K / magnitude
                Return result
            End If
            Return result
        End Function

        ''' <summary>
        ''' Normalizes the specified source.
        ''' entspricht dem Einheitsvektor
        ''' </summary>
        ''' <param name="source">The source.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function Normalize(ByVal source As Point) As SOLLETIX.Vektor3
            ' The point's X, Y and Z become I, J and K; a point at the origin therefore yields the
            ' zero vector.
            Dim result As New SOLLETIX.Vektor3(source.X, source.Y, source.Z)
            Dim magnitude As Double = System.Math.Sqrt(source.X * source.X + source.Y * source.Y + source.Z * source.Z)
            If magnitude > 0.0F Then
                result.I = source.X / magnitude
                result.J = source.Y / magnitude
                result.K = source.Z / magnitude
                Return result
            End If
            Return result
        End Function

        Public Shared Function Add(V1 As SOLLETIX.Vektor3, V2 As SOLLETIX.Vektor3) As SOLLETIX.Vektor3
            Dim result As New SOLLETIX.Vektor3
            ' The sum is taken component by component; e.g. (1,2,3) + (4,5,6) = (5,7,9).
            result.I = (V1.I + V2.I)
            result.J = (V1.J + V2.J)
            result.K = (V1.K + V2.K)

            Return result

        End Function
        ''' <summary>
        ''' Multiply with scalar s
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function [Scale](ByVal s As Double, V2 As SOLLETIX.Vektor3) As SOLLETIX.Vektor3


            Dim result As New SOLLETIX.Vektor3
            ' Every component is multiplied by s through IJK. Example: 2 × (1,-1,0.5) = (2,-2,1);
            ' s = 0 gives the zero vector, and a negative s reverses the direction.
            result.IJK((s * V2.I), (s * V2.J), (s * V2.K))
            Return result
        End Function

        ''' <summary>
        ''' Berechnung des Vektorproduktes V1xV2
        ''' vektorielles Produkt
        ''' </summary>
        ''' <returns>The cross.</returns>
        ''' <remarks></remarks>
        Public Shared Function [Cross](A As SOLLETIX.Vektor3, B As SOLLETIX.Vektor3) As SOLLETIX.Vektor3
            Dim result As New SOLLETIX.Vektor3
            ' These three lines form A × B. Example: X × Y = (0·0 − 0·1, 0·1 − 1·0, 1·1 − 0·0) =
            ' (0,0,1); parallel inputs give all three components as zero.
            result.I = A.J * B.K - A.K * B.J
            result.J = A.K * B.I - A.I * B.K
            result.K = A.I * B.J - A.J * B.I

            result.Normalize()

            Return result
        End Function


        ''' <summary>
        ''' Represents an empty <see cref="Vektor3"/>; that is an <see cref="Vektor3"/> created with no parameter.
        ''' </summary>
        Public Shared ReadOnly Property Empty() As Common.Math.SOLLETIX.Vektor3
            Get
                ' A fresh instance is built on every read, so a caller's changes never reach later
                ' reads.
                Return New Common.Math.SOLLETIX.Vektor3()
            End Get
        End Property

        ''' <summary>
        ''' Berechnung des Skalarproduktes V1*V2
        ''' inneres Produkt
        ''' V1.I * V2.I + V1.J * V2.J + V1.K * V2.K
        ''' </summary>
        ''' <returns>The scalar product.</returns>
        ''' <remarks></remarks>
        Public Shared Function ScalarProdukt(V1 As SOLLETIX.Vektor3, V2 As SOLLETIX.Vektor3) As Double
            ' The dot product is zero for perpendicular vectors, e.g. (1,2,0)·(2,-1,5) = 2 − 2 + 0
            ' = 0.
            Dim result As Double = V1.I * V2.I + V1.J * V2.J + V1.K * V2.K
            Return result
        End Function

        ''' <summary>
        ''' Betrag des vektors
        ''' Wurzel aus (X^2 + Y^2 + Z^2) = Betrag des Vektors v
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Public Shared Function Betrag(V As SOLLETIX.Vektor3) As Double
            ' This is the Euclidean length, e.g. (3,4,0) gives 5; it is never negative.
            Dim result As Double = System.Math.Sqrt(V.I * V.I + V.J * V.J + V.K * V.K)
            Return result
        End Function

        ''' <summary>
        ''' Wurzel aus (X^2 + Y^2 + Z^2) = Betrag des Vektors v
        ''' </summary>
        ''' <value></value>
        ''' <remarks></remarks>
        Public Shared Function Length(V As SOLLETIX.Vektor3) As Double
            ' Length delegates to Betrag, so the two always agree.
            Dim result As Double = Vektor3.Betrag(V)
            Return result
        End Function

        ''' <summary>
        ''' Each axis property builds a new unit vector on every read, so callers may change the
        ''' returned object freely.
        ''' </summary>
        Public Shared ReadOnly Property ZPlus As SOLLETIX.Vektor3
            Get
                Return New SOLLETIX.Vektor3(0.0R, 0.0R, 1.0R)
            End Get
        End Property

        Public Shared ReadOnly Property ZMinus As SOLLETIX.Vektor3
            Get
                Return New SOLLETIX.Vektor3(0.0R, 0.0R, -1.0R)
            End Get
        End Property

        Public Shared ReadOnly Property YPlus As SOLLETIX.Vektor3
            Get
                Return New SOLLETIX.Vektor3(0.0R, 1.0R, 0.0R)
            End Get
        End Property

        Public Shared ReadOnly Property YMinus As SOLLETIX.Vektor3
            Get
                Return New SOLLETIX.Vektor3(0.0R, -1.0R, 0.0R)
            End Get
        End Property

        Public Shared ReadOnly Property XPlus As SOLLETIX.Vektor3
            Get
                Return New SOLLETIX.Vektor3(1.0R, 0.0R, 0.0R)
            End Get
        End Property

        Public Shared ReadOnly Property XMinus As SOLLETIX.Vektor3
            Get
                Return New SOLLETIX.Vektor3(-1.0R, 0.0R, 0.0R)
            End Get
        End Property

        ''' <summary>
        ''' Gets the orthoganal projected vector.
        ''' Projeziere einen Vektor orthogonal auf einen anderen Vektor .
        ''' </summary>
        ''' <param name="W">The v1.</param>
        ''' <param name="A">The u.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetOrthoganalProjectedVector(W As SOLLETIX.Vektor3, A As SOLLETIX.Vektor3) As SOLLETIX.Vektor3
            ' The projection of W onto A is (W·A / |A|²)·A. Normalizing it keeps only its
            ' direction, which is the direction of A when W·A > 0 and the opposite direction when
            ' W·A < 0. Example: W = (1,1,0) and A = (2,0,0) give 2/4 × A = (0.5,0,0), which
            ' normalizes to (1,0,0).
            Dim pV As SOLLETIX.Vektor3 = (((Vektor3.ScalarProdukt(W, A)) / (System.Math.Pow(Vektor3.Betrag(A), 2.0R))) * A).Normalize()
            Return pV
        End Function

        ''' <summary>
        ''' Rotates the vector w about vector u.
        ''' Drehe einen Vektor um eine Achse um den winkel (°)
        ''' in Bogen (rad) umrechnen diese Formel bezieht sich auf alpha
        ''' rad = alpha * π/180
        ''' </summary>
        ''' <param name="W">The w.</param>
        ''' <param name="U">The U.</param>
        ''' <param name="Winkel">The winkel.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function RotateVectorAboutVector(W As SOLLETIX.Vektor3, U As SOLLETIX.Vektor3, Winkel As Double) As SOLLETIX.Vektor3
            Dim pV As New SOLLETIX.Vektor3
            ' The angle arrives in degrees and is converted to radians for Cos and Sin.
            Dim mathevalueWinkel As Double = (Winkel * System.Math.PI) / 180.0R
            ' Ut  sei der einheitsvektor, in richtung der gewünschten Drehachse
            Dim a11 As Double = U.I
            Dim a21 As Double = U.J
            Dim a31 As Double = U.K

            ' M holds the transpose of the right-handed axis-angle rotation matrix, which is why
            ' the products below read M down its columns.
            Dim M11 As Double = System.Math.Cos(mathevalueWinkel) + (a11 * a11) * (1 - System.Math.Cos(mathevalueWinkel))
            Dim M12 As Double = (a21 * a11 * (1 - System.Math.Cos(mathevalueWinkel))) + (a31 * System.Math.Sin(mathevalueWinkel))
            Dim M13 As Double = (a31 * a11 * (1 - System.Math.Cos(mathevalueWinkel))) - (a21 * System.Math.Sin(mathevalueWinkel))
            Dim M21 As Double = (a11 * a21 * (1 - System.Math.Cos(mathevalueWinkel))) - (a31 * System.Math.Sin(mathevalueWinkel))
            Dim M22 As Double = System.Math.Cos(mathevalueWinkel) + (a21 * a21) * (1 - System.Math.Cos(mathevalueWinkel))
            Dim M23 As Double = (a31 * a21 * (1 - System.Math.Cos(mathevalueWinkel))) + (a11 * System.Math.Sin(mathevalueWinkel))
            Dim M31 As Double = (a11 * a31 * (1 - System.Math.Cos(mathevalueWinkel))) + (a21 * System.Math.Sin(mathevalueWinkel))
            Dim M32 As Double = (a21 * a31 * (1 - System.Math.Cos(mathevalueWinkel))) - (a11 * System.Math.Sin(mathevalueWinkel))
            Dim M33 As Double = System.Math.Cos(mathevalueWinkel) + (a31 * a31) * (1 - System.Math.Cos(mathevalueWinkel))

            ' Example: W = (1,0,0), U = (0,0,1) and 90 degrees give cos ≈ 0 and sin = 1, so pV.I =
            ' M11 ≈ 0, pV.J = M12 = 1 and pV.K = M13 = 0. The X axis turns into the Y axis,
            ' counterclockwise as seen from +U.
            pV.I = (M11 * W.I) + (M21 * W.J) + (M31 * W.K)
            pV.J = (M12 * W.I) + (M22 * W.J) + (M32 * W.K)
            pV.K = (M13 * W.I) + (M23 * W.J) + (M33 * W.K)
            Return pV
        End Function

        ''' <summary>
        ''' Projeziere einen Vektor auf eine Ebene.
        ''' </summary>
        ''' <param name="W">The w.</param>
        ''' <param name="NV">The Normvektor der Ebene.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetOrthoganalProjectedVectorToPlane(W As SOLLETIX.Vektor3, NV As SOLLETIX.Vektor3, Optional _NormalizeVector As Boolean = True) As SOLLETIX.Vektor3
            ' The line through the point W along NV meets the origin plane with normal NV at W
            ' minus its NV component, which is the orthogonal projection. Example: W = (1,2,3) and
            ' NV = (0,0,1) give (1,2,0), or (0.447, 0.894, 0) when normalized.
            Dim projLine As New Line(W.ToPoint, NV)
            Dim pV As SOLLETIX.Vektor3

            Dim pl As New Plane(New Point(0.0R, 0.0R, 0.0R), NV)

            Dim pErg As Point = Point3.IntersectLinePlane(projLine, pl)
            ' With the flag False the projected length is kept; the default True returns only the
            ' direction.
            If _NormalizeVector = False Then
                pV = pErg.ToVector
            Else
                pV = pErg.ToVector.Normalize
            End If

            Return pV
        End Function


        ''' <summary>
        ''' Create a PCDPointData Object with coordinates of a Vektor3 Object
        ''' </summary>
        ''' <param name="V"></param>
        ''' <returns>type: PCDLRN.PointData</returns>
        Public Shared Function CreatePointData(V As SOLLETIX.Vektor3) As PointData
            ' A PC-DMIS PointData COM object is created by ProgID through late binding, and the
            ' vector's I, J and K are written into its X, Y and Z.
            Dim result As PointData = CreateObject("PCDLRN.PointData")
            result.X = V.I
            result.Y = V.J
            result.Z = V.K
            Return result
        End Function

        ''' <summary>
        ''' Convert PCD Pointdata to Vektor3
        ''' </summary>
        ''' <param name="PointData"></param>
        ''' <returns></returns>
        Public Shared Function ConvertPointData(PointData As PointData) As SOLLETIX.Vektor3
            Dim V As New SOLLETIX.Vektor3
            With V
                ' A new vector is filled from the I, J and K properties of the PointData.
                .I = PointData.I
                .J = PointData.J
                .K = PointData.K
            End With
            Return V
        End Function

        ''' <summary>
        ''' Gets the PCD workplane.
        ''' </summary>
        ''' <param name="V">The Vektor.</param>
        ''' <param name="IsFlipped">if set to <c>true</c> [is flipped].</param>
        ''' <returns>
        '''   <br />
        ''' </returns>
        ''' <remarks>CountAxis</remarks>
        Public Shared Function GetPCDWorkplane(V As SOLLETIX.Vektor3, Optional IsFlipped As Boolean = False) As Integer
            ' The level-axis code is shifted by one, so codes 0 to 5 become 1 to 6.
            Return GetPCDLevelAxisForVW(V, IsFlipped) + 1

        End Function
        Public Shared Function GetPCDLevelAxis(V As SOLLETIX.Vektor3) As ENUM_AXIS_TYPE
            ' The value 0 is returned when the lookup throws, after a message box.
            Dim erg As ENUM_AXIS_TYPE = 0

            Try
                erg = GetPCDLevelAxisForVW(V, False)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "GetPCDLevelAxis", MessageBoxButton.OK, MessageBoxImage.Exclamation)

            End Try
            Return erg
        End Function



        Public Shared Function GetPCDLevelAxisForVW(V As SOLLETIX.Vektor3, Optional IsFlipped As Boolean = False) As Integer
            Dim erg As Integer = 0

            ' The "<> 0" tests let the zero vector fall through all three blocks.
            If System.Math.Abs(V.I) >= System.Math.Abs(V.J) AndAlso System.Math.Abs(V.I) >= System.Math.Abs(V.K) AndAlso V.I <> 0.0R Then
                If V.I > 0.0R Then
                    If Not [IsFlipped] Then
                        erg = 1
                    Else
                        erg = 4
                    End If
                Else
                    If Not [IsFlipped] Then
                        erg = 4
                    Else
                        erg = 1
                    End If
                End If
                Return erg
            End If
            If System.Math.Abs(V.J) >= System.Math.Abs(V.I) AndAlso System.Math.Abs(V.J) >= System.Math.Abs(V.K) AndAlso V.J <> 0.0R Then
                If V.J > 0.0R Then
                    If Not [IsFlipped] Then
                        erg = 2
                    Else
                        erg = 5
                    End If
                Else
                    If Not [IsFlipped] Then
                        erg = 5
                    Else
                        erg = 2
                    End If
                End If
                Return erg
            End If
            If System.Math.Abs(V.K) >= System.Math.Abs(V.J) AndAlso System.Math.Abs(V.K) >= System.Math.Abs(V.I) AndAlso V.K <> 0.0R Then
                If V.K > 0.0R Then
                    If Not [IsFlipped] Then
                        erg = 0
                    Else
                        erg = 3
                    End If
                Else
                    If Not [IsFlipped] Then
                        erg = 3
                    Else
                        erg = 0
                    End If
                End If
                Return erg
            End If
            ' Only the zero vector reaches this line, and it gets 0, the same code as a positive
            ' K.
            Return erg
        End Function


        ''' <param name="_FeatureOrientVector">The feature orient vector.</param>
        ''' <param name="_PCDLevelAxis">The PCD level axis.</param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Shared Function GetPCDRotateAxisForVW(_FeatureOrientVector As SOLLETIX.Vektor3, Optional _PCDLevelAxis As Object = Nothing) As Integer
            ' The value 0 is returned with a warning box if anything throws.
            Dim erg As Integer = 0
            Dim fName As String = String.Format("{0} - {1}", NameOf(Vektor3), NameOf(GetPCDRotateAxisForVW))
            Try
                ' The orient vector's own level axis is the result unless the caller passes a
                ' level axis that lies on the same coordinate axis.
                Dim ax As ENUM_AXIS_TYPE = GetPCDLevelAxisForVW(_FeatureOrientVector)
                If _PCDLevelAxis IsNot Nothing Then


                    Dim _isEqual As Boolean = False

                    ' Both signs of an axis count as equal, so 1 matches 4, 2 matches 5 and 0
                    ' matches 3. Because _PCDLevelAxis is an Object, these comparisons are
                    ' late-bound.
                    If _PCDLevelAxis = CType(1, ENUM_AXIS_TYPE) OrElse _PCDLevelAxis = CType(4, ENUM_AXIS_TYPE) Then
                        If ax = CType(1, ENUM_AXIS_TYPE) OrElse ax = CType(4, ENUM_AXIS_TYPE) Then
                            _isEqual = True
                            ' Once a pair matches, the GoTo skips the remaining pair checks.
                            GoTo exitTry
                        End If
                    End If
                    If _PCDLevelAxis = CType(2, ENUM_AXIS_TYPE) OrElse _PCDLevelAxis = CType(5, ENUM_AXIS_TYPE) Then
                        If ax = CType(2, ENUM_AXIS_TYPE) OrElse ax = CType(5, ENUM_AXIS_TYPE) Then
                            _isEqual = True
                            GoTo exitTry
                        End If
                    End If
                    If _PCDLevelAxis = CType(0, ENUM_AXIS_TYPE) OrElse _PCDLevelAxis = CType(3, ENUM_AXIS_TYPE) Then
                        If ax = CType(0, ENUM_AXIS_TYPE) OrElse ax = CType(3, ENUM_AXIS_TYPE) Then
                            _isEqual = True
                        End If

                    End If
exitTry:
                    If _isEqual = True Then

                        Dim v_new As SOLLETIX.Vektor3 = Nothing

                        ' The level axis component is zeroed and the rest renormalized, so the
                        ' result is the dominant axis within the level plane. Example: orient
                        ' (0.1, 0.3, 0.95) with level axis 0 gives ax = 0; the reduced vector
                        ' (0.1, 0.3, 0), once normalized, has J dominant and positive, so the
                        ' result is 2.
                        Select Case _PCDLevelAxis
                            Case CType(1, ENUM_AXIS_TYPE), CType(4, ENUM_AXIS_TYPE)
                                v_new = New SOLLETIX.Vektor3(0, _FeatureOrientVector.J, _FeatureOrientVector.K).Normalize
                            Case CType(2, ENUM_AXIS_TYPE), CType(5, ENUM_AXIS_TYPE)
                                v_new = New SOLLETIX.Vektor3(_FeatureOrientVector.I, 0, _FeatureOrientVector.K).Normalize
                            Case CType(0, ENUM_AXIS_TYPE), CType(3, ENUM_AXIS_TYPE)
                                v_new = New SOLLETIX.Vektor3(_FeatureOrientVector.I, _FeatureOrientVector.J, 0).Normalize

                        End Select
                        ' The recursive call passes no level axis, so it stops after one level and
                        ' returns the level-axis code of the reduced vector.
                        If v_new IsNot Nothing Then ax = GetPCDRotateAxisForVW(v_new)
                    End If
                End If


                erg = ax
            Catch ex As Exception
                MessageBox.Show(ex.Message, fName, MessageBoxButton.OK, MessageBoxImage.Warning)
            End Try

            Return erg
        End Function


        Public Shared Function GetPCDFeatureVectorAxisForVW(V As SOLLETIX.Vektor3) As Integer
            ' The result is the unflipped code from GetPCDLevelAxisForVW.
            Dim erg As Integer = GetPCDLevelAxisForVW(V)

            Return erg
        End Function

        Public Shared Function GetPCDOriginAxisForVW(V As SOLLETIX.Vektor3) As Integer
            Dim erg As Integer = -1
            ' Each sign pair collapses onto its lower code: 1 and 4 become 1, 2 and 5 become 2,
            ' and 0 and 3 become 0. Example: (0,0,-1) has code 3 and is reported as 0.
            ' GetPCDLevelAxisForVW only returns 0 to 5, so the start value -1 is never returned.
            Select Case GetPCDLevelAxisForVW(V)
                Case 1, 4
                    erg = 1


                Case 2, 5
                    erg = 2
                Case 0, 3
                    erg = 0

            End Select
            Return erg
        End Function


        Public Shared Function GetVectorFromAxisType(_axisType As ENUM_AXIS_TYPE) As Common.Math.SOLLETIX.Vektor3
            Dim vBack As Common.Math.SOLLETIX.Vektor3 = Nothing
            Try
                ' These cases invert the codes of GetPCDLevelAxisForVW; any other value leaves
                ' vBack as Nothing.
                Select Case _axisType
                    Case CType(4, ENUM_AXIS_TYPE)
                        vBack = New Common.Math.SOLLETIX.Vektor3(-1, 0, 0)
                    Case CType(1, ENUM_AXIS_TYPE)
                        vBack = New Common.Math.SOLLETIX.Vektor3(1, 0, 0)
                    Case CType(5, ENUM_AXIS_TYPE)
                        vBack = New Common.Math.SOLLETIX.Vektor3(0, -1, 0)
                    Case CType(2, ENUM_AXIS_TYPE)
                        vBack = New Common.Math.SOLLETIX.Vektor3(0, 1, 0)
                    Case CType(3, ENUM_AXIS_TYPE)
                        vBack = New Common.Math.SOLLETIX.Vektor3(0, 0, -1)
                    Case CType(0, ENUM_AXIS_TYPE)
                        vBack = New Common.Math.SOLLETIX.Vektor3(0, 0, 1)

                End Select
            Catch ex As Exception
                MessageBox.Show(ex.Message, "GetVectorFromAxisType()", MessageBoxButton.OK, MessageBoxImage.Exclamation)
            End Try

            Return vBack
        End Function
        ''' <summary>
        ''' Converts a Vektor3 to CaD Coordinates
        ''' </summary>
        ''' <param name="V"></param>
        ''' <param name="DMISMatrix">CadToPart Matrix</param>
        ''' <returns>W.A.I. Vektor3 with values in CAD Coordinates</returns>
        Public Shared Function VectorToPCDCADCoordinates(V As SOLLETIX.Vektor3, DMISMatrix As PCDLRN.DmisMatrix, PCDLevelPlane As PCDLRN.ENUM_AXIS_TYPE) As SOLLETIX.Vektor3
            ' The vector goes into a PointData, through the given matrix's forward transform with
            ' fixed type and plane arguments, and back out through ConvertPointData.
            Dim pdV = CreatePointData(V)
            DMISMatrix.TransformDataForward(pdV, CType(1, ENUM_TRANSFORMATION_TYPES), CType(0, ENUM_PLANE_TYPE))

            Dim vW As New SOLLETIX.Vektor3
            vW = ConvertPointData(pdV)
            Return vW
        End Function
        ''' <summary>
        ''' Berechnet den lokalen Vektor (Local Coordinates)
        ''' mit der Key Plane Fuction wird ein Punkt berechnet
        ''' Point1 Punkt geht durch 0,0,0
        ''' aus Point1 und  Orientitung (PointDatanormal) Punkt2 wird berechnet
        ''' </summary>
        ''' <param name="V"></param>
        ''' <param name="DMISMatrix">CadToPart Matrix</param>
        ''' <returns>W.A.I. Vektor3 with values in Local Coordinates</returns>
        Public Shared Function ToLocalCoordinates(V As SOLLETIX.Vektor3, DMISMatrix As PCDLRN.DmisMatrix, PCDLevelPlane As PCDLRN.ENUM_AXIS_TYPE) As SOLLETIX.Vektor3
            Dim pdV = CreatePointData(V)
            ' Unlike the command overload, only the plane argument is set, taken from
            ' PCDLevelPlane, and the transformation type is left at its default.
            DMISMatrix.TransformDataForward(pdV, , PCDLevelPlane)

            Dim vW As New SOLLETIX.Vektor3
            vW = ConvertPointData(pdV)
            Return vW
        End Function


        ''' <summary>
        ''' Function to convert location vector into local coordinate system.
        ''' konvertierung in ein lokales Koordinatensystem des Ausstgängslevels
        ''' Converts a Vektor3 to local Coordinates. It takes a Vektor3 and the active Command space to create a SOLLETIX Vektor3 with coordinates in Local Coordinates (note: only the active Wkplan).
        ''' </summary>
        ''' <param name="V"></param>
        ''' <param name="Cmd">Pass the command space in which the active command item space is nested.</param>
        ''' <returns>W.A.I. Vektor3 with values in Local Coordinates</returns>
        Public Shared Function ToLocalCoordinates(V As SOLLETIX.Vektor3, Cmd As PCDLRN.Command) As SOLLETIX.Vektor3
            ' A Nothing command yields Nothing instead of a vector.
            If Cmd Is Nothing Then
                Return Nothing
            Else
                Dim Commands As Commands = Cmd.Parent
                ' The insertion point is set after Cmd before CurrentAlignment is read, and it
                ' stays there when the method returns.
                Commands.InsertionPointAfter(Cmd)

                Dim AlignCmd As AlignCmnd
                AlignCmd = Commands.CurrentAlignment.AlignmentCommand
                Dim pdV = CreatePointData(V)

                ' The forward CadToPart transform uses the same fixed arguments as VectorForward.
                AlignCmd.CadToPartMatrix.TransformDataForward(pdV, CType(1, ENUM_TRANSFORMATION_TYPES), CType(0, ENUM_PLANE_TYPE))

                V = ConvertPointData(pdV)
                Return V
            End If
        End Function

        Public Shared Function SindVektorenIdentisch(_P As SOLLETIX.Vektor3, _E As SOLLETIX.Vektor3) As Boolean
            Dim erg As Boolean = False
            Try
                ' Only an exact zero difference counts as identical, with no tolerance, so (1,0,0)
                ' and (1,0,1e-12) differ. The result is False after a warning box if anything
                ' throws.
                Dim d As Double = (_P - _E).Lenght
                If d = 0 Then erg = True
            Catch ex As Exception
                MessageBox.Show(ex.Message, "SindVektorenIdentisch", MessageBoxButton.OK, MessageBoxImage.Warning)

            End Try


            Return erg
        End Function

        Public Shared Function SindVektorenParallel(_P As SOLLETIX.Vektor3, _E As SOLLETIX.Vektor3) As Boolean

            Dim erg As Boolean = False
            Try
                ' Both inputs are normalized first, so length is ignored and only direction is
                ' compared, each component within 1e-6. Example: (2,0,0) and (5,0,0) both become
                ' (1,0,0), giving True, while (-3,0,0) against (2,0,0) gives False here.
                Dim Tolerance As Double = 0.000001
                Dim V_result As New SOLLETIX.Vektor3
                Dim V1_temp As SOLLETIX.Vektor3 = CType(_P.Clone, SOLLETIX.Vektor3).Normalize                  'spaltet nur Einheitsvektor ohne die Länge ab
                Dim V2_temp As New SOLLETIX.Vektor3
                V2_temp = CType(_E.Clone, SOLLETIX.Vektor3).Normalize
                'Ersatz für V1_temp.dist (V2_temp)
                Dim dXkMinusX1 As Double = V1_temp.I - V2_temp.I
                Dim dYkMinusY1 As Double = V1_temp.J - V2_temp.J
                Dim dZkMinusZ1 As Double = V1_temp.K - V2_temp.K
                If (System.Math.Abs(dXkMinusX1) < Tolerance) AndAlso (System.Math.Abs(dYkMinusY1) < Tolerance) AndAlso (System.Math.Abs(dZkMinusZ1) < Tolerance) Then
                    erg = True
                Else
                    erg = False
                End If


            Catch ex As Exception
                MessageBox.Show(ex.Message, "SindVektorenParallel", MessageBoxButton.OK, MessageBoxImage.Warning)

            End Try
            Return erg

        End Function


        Public Shared Function SindVektorenAntiParallel(_P As SOLLETIX.Vektor3, _E As SOLLETIX.Vektor3) As Boolean

            Dim erg As Boolean = False
            Try
                Dim Tolerance As Double = 0.000001
                Dim V1_temp As New SOLLETIX.Vektor3
                V1_temp = CType(_P.Clone, SOLLETIX.Vektor3).Normalize                  'spaltet nur Einheitsvektor ohne die Länge ab
                Dim V2_temp As New SOLLETIX.Vektor3
                V2_temp = CType(_E.Clone, SOLLETIX.Vektor3).Normalize
                'Ersatz für V1_temp.dist (V2_temp)
                Dim dXkMinusX1 As Double = -V1_temp.I - V2_temp.I
                Dim dYkMinusY1 As Double = -V1_temp.J - V2_temp.J
                Dim dZkMinusZ1 As Double = -V1_temp.K - V2_temp.K
                If (System.Math.Abs(dXkMinusX1) < Tolerance) AndAlso (System.Math.Abs(dYkMinusY1) < Tolerance) AndAlso (System.Math.Abs(dZkMinusZ1) < Tolerance) Then
                    erg = True
                Else
                    erg = False
                End If


            Catch ex As Exception
                MessageBox.Show(ex.Message, "SindVektorenAntiParallel", MessageBoxButton.OK, MessageBoxImage.Warning)

            End Try
            Return erg

        End Function

        Public Shared Function GetVectorFromPCDFeature(_cmd As Command, _VectorType As FVECTOR_TYPES, _TheoMeas As FDATA_DATASET) As Common.Math.SOLLETIX.Vektor3
            Dim vFehler As SOLLETIX.Vektor3 = Nothing
            ' A Nothing command returns Nothing right away.
            If _cmd Is Nothing Then Return vFehler
            Dim v As New SOLLETIX.Vektor3
            Dim fCmd As PCDLRN.FeatCmd = _cmd.FeatureCommand
            Dim pDataVect As PCDLRN.PointData = CreateObject("PCDLRN.PointData")

            ' GetVector writes the three components into v through its ByRef arguments. The
            ' normalized vector is returned only when GetVector reports success; otherwise the
            ' result is Nothing.
            Dim bGVec As Boolean = fCmd.GetVector(_VectorType, _TheoMeas, v.I, v.J, v.K)
            If bGVec = True Then vFehler = v.Normalize

            Return vFehler
        End Function

        ''' <summary>
        ''' SOLLETIX Transformation nach CAD Koordinaten.
        ''' </summary>
        Public Class TransformCadToPart

            ''' <summary>
            ''' consturctor
            ''' </summary>
            Public Sub New()

            End Sub

            ''' <summary>
            ''' VectorForward sets the insertion point after Cmd and takes the CadToPart matrix of
            ''' the alignment current there. It then applies the forward transform to curVector
            ''' without reassigning it. On failure, the zero-initialized V is returned after a
            ''' message box.
            ''' </summary>
            Public Shared Function VectorForward(Cmd As Command, ByRef curVector As SOLLETIX.Vektor3) As SOLLETIX.Vektor3
                Dim V As New SOLLETIX.Vektor3
                Try
                    Dim CommandSp As Commands = Cmd.Parent
                    CommandSp.InsertionPointAfter(Cmd)
                    Dim CadMatrix As PCDLRN.DmisMatrix = CommandSp.CurrentAlignment.AlignmentCommand.CadToPartMatrix
                    Dim XYZ = curVector.ToPCDPointData
                    CadMatrix.TransformDataForward(XYZ, CType(1, ENUM_TRANSFORMATION_TYPES), CType(0, ENUM_PLANE_TYPE))
                    V.IJK(XYZ.I, XYZ.J, XYZ.K)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "TransformCADToPart - VectorForward", MessageBoxButton.OK, MessageBoxImage.Exclamation)
                End Try
                Return V
            End Function
            ''' <summary>
            ''' Transform data back.
            ''' </summary>
            ''' <param name="Cmd">The Cmd.</param>
            ''' <param name="curVector">The curpoint.</param>
            Public Shared Function VectorBackward(Cmd As PCDLRN.Command, ByRef curVector As SOLLETIX.Vektor3) As SOLLETIX.Vektor3
                ' On failure, the default V is returned after the message box. As in
                ' VectorForward, the insertion point stays after Cmd.
                Dim V As New SOLLETIX.Vektor3
                Try
                    Dim CommandSp As Commands = Cmd.Parent
                    CommandSp.InsertionPointAfter(Cmd)
                    Dim CadMatrix As PCDLRN.DmisMatrix = CommandSp.CurrentAlignment.AlignmentCommand.CadToPartMatrix
                    ' This normalizes curVector before the transform, then applies the inverse
                    ' transform with the same arguments as VectorForward.
                    Dim XYZ = curVector.Normalize.ToPCDPointData
                    CadMatrix.TransformDataBack(XYZ, CType(1, ENUM_TRANSFORMATION_TYPES), CType(0, ENUM_PLANE_TYPE))
                    V.IJK(XYZ.I, XYZ.J, XYZ.K)

                Catch ex As Exception
                    MessageBox.Show(ex.Message, "VectorBackward", MessageBoxButton.OK, MessageBoxImage.Exclamation)

                End Try
                Return V
            End Function

        End Class


    End Structure
End Namespace
