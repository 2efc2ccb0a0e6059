''' <summary>
''' Interpolation helpers and lookups in one intensity distribution, shared by the calculation,
''' conversion and evaluation code.
''' </summary>
Public Class CoreFunctions

    Public Class Interpolations
        ''' <summary>
        ''' Straight line through (x1, y1) and (x2, y2) at x; outside the two points it extrapolates.
        ''' Written as a weighted mean, so x = x1 gives y1 and x = x2 gives y2 exactly. Two points at
        ''' the same x (XYZ passes such corners) give y1.
        ''' </summary>
        Public Function Linear(x As Double, x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Double
            If x2 = x1 Then Return y1
            Dim t As Double = (x - x1) / (x2 - x1)
            Return y1 * (1 - t) + y2 * t
        End Function

        ''' <summary>
        ''' Natural cubic spline through three points with ascending x: the second derivative is zero
        ''' at x1 and x3, and its value M at x2 makes the two cubic pieces join smoothly. x up to x2
        ''' is read on the first piece, beyond it on the second. Example: (0,0), (1,1), (2,0) gives
        ''' 0.6875 at x = 0.5.
        ''' </summary>
        Public Function CubicSpline(x As Double, x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double) As Double
            Dim h1 As Double = x2 - x1
            Dim h2 As Double = x3 - x2
            Dim M As Double = 3 * ((y3 - y2) / h2 - (y2 - y1) / h1) / (h1 + h2)
            If x <= x2 Then
                Return M * (x - x1) ^ 3 / (6 * h1) + (y1 / h1) * (x2 - x) + (y2 / h1 - M * h1 / 6) * (x - x1)
            End If
            Return M * (x3 - x) ^ 3 / (6 * h2) + (y2 / h2 - M * h2 / 6) * (x3 - x) + (y3 / h2) * (x - x2)
        End Function
    End Class

    ''' <summary>
    ''' Lookups in one table set through O_HorizontalAngles (C, 0 to 360), O_VerticalAngles
    ''' (gamma, 0 = nadir to 180) and O_IntDistr(C index, gamma index). The callers pass the
    ''' symmetrized or resampled tables, which always cover the full 0 to 360 range.
    ''' </summary>
    Public Class DistributionFunctions
        Implements IDisposable
        Private Interpolation As New Interpolations
        Public Property O_HorizontalAngles As Double()
        Public Property O_VerticalAngles As Double()
        Public Property O_IntDistr As Double(,)
        ''' <summary>
        ''' Luminous areas in m²: the downward base, the vertical side seen from C90/C270 and the
        ''' vertical end seen from C0/C180.
        ''' </summary>
        Public Property A_base As Double
        Public Property A_side As Double
        Public Property A_end As Double

        ''' <summary>
        ''' Angles match within 1e-6 degrees, so computed grid angles such as 360 / 51 × 51 still
        ''' find their table entry.
        ''' </summary>
        Public Function isTableAngleExists(angles As Double(), angle As Double) As Boolean
            Return getTableAngleIndexOf(angles, angle) >= 0
        End Function

        ''' <summary>
        ''' First index of the angle in the table, or -1 when it is not there.
        ''' </summary>
        Public Function getTableAngleIndexOf(angles As Double(), angle As Double) As Integer
            Return Array.FindIndex(angles, Function(a) Math.Abs(a - angle) < 0.000001)
        End Function

        ''' <summary>
        ''' Indices of the count table angles closest to angle, in ascending order, ready for
        ''' CubicSpline. Example: {0, 10, 20, 30} and 12 with count 3 gives {0, 1, 2}; ties go to the
        ''' lower index.
        ''' </summary>
        Public Function getNearestHAnglePairsIndexOf(angles As Double(), angle As Double, count As Integer) As Integer()
            Return Enumerable.Range(0, angles.Length).OrderBy(Function(i) Math.Abs(angles(i) - angle)).Take(count).OrderBy(Function(i) i).ToArray()
        End Function

        Public Function getNearestVAnglePairsIndexOf(angles As Double(), angle As Double, count As Integer) As Integer()
            Return getNearestHAnglePairsIndexOf(angles, angle, count)
        End Function

        ''' <summary>
        ''' Bilinear intensity at (C, G): linear in gamma on the two bracketing C planes, then linear
        ''' in C between them. C is taken modulo 360; angles outside the table extrapolate from the
        ''' nearest pair.
        ''' </summary>
        Public Function getIntensityAt(C As Double, G As Double) As Double
            C = ((C Mod 360) + 360) Mod 360
            Dim i As Integer = lowerIndexOf(O_HorizontalAngles, C)
            Dim j As Integer = lowerIndexOf(O_VerticalAngles, G)
            Dim I1 As Double = Interpolation.Linear(G, O_VerticalAngles(j), O_IntDistr(i, j), O_VerticalAngles(j + 1), O_IntDistr(i, j + 1))
            Dim I2 As Double = Interpolation.Linear(G, O_VerticalAngles(j), O_IntDistr(i + 1, j), O_VerticalAngles(j + 1), O_IntDistr(i + 1, j + 1))
            Return Interpolation.Linear(C, O_HorizontalAngles(i), I1, O_HorizontalAngles(i + 1), I2)
        End Function

        ''' <summary>
        ''' Index i of the pair (i, i + 1) that brackets x: the last angle not above x, kept between
        ''' 0 and Length - 2.
        ''' </summary>
        Private Function lowerIndexOf(angles As Double(), x As Double) As Integer
            Dim i As Integer = 0
            While i < angles.Length - 2 AndAlso angles(i + 1) <= x
                i += 1
            End While
            Return i
        End Function

        ''' <summary>
        ''' Projected luminous area seen from (C, G): A_base·cos G + A_end·sin G·|cos C| +
        ''' A_side·sin G·|sin C|. Above the horizon (G over 90) the base term is negative.
        ''' Example: A_base 0.18 alone at G = 60 gives 0.09.
        ''' </summary>
        Public Function get_A(C As Double, G As Double) As Double
            Dim c_rad As Double = C * Math.PI / 180
            Dim g_rad As Double = G * Math.PI / 180
            Return A_base * Math.Cos(g_rad) + A_end * Math.Sin(g_rad) * Math.Abs(Math.Cos(c_rad)) + A_side * Math.Sin(g_rad) * Math.Abs(Math.Sin(c_rad))
        End Function

        ''' <summary>
        ''' Largest intensity over all C planes at gamma V, interpolated when V is not a table angle.
        ''' </summary>
        Public Function get_max_int_at_V(V As Double) As Double
            Return O_HorizontalAngles.Max(Function(h) getIntensityAt(h, V))
        End Function

        ''' <summary>
        ''' Largest table intensity at gamma angles above V; n = 0 includes V itself, any other n
        ''' takes only the angles strictly above it. 0 when the table has no such angle.
        ''' </summary>
        Public Function get_max_int_above_V(V As Double, n As Integer) As Double
            Return maxWhere(Function(g) g > V OrElse (n = 0 AndAlso g = V))
        End Function

        ''' <summary>
        ''' Largest intensity at gamma V1 to V2 inclusive: the table angles in between and the two
        ''' limits themselves.
        ''' </summary>
        Public Function get_max_int_between_V(V1 As Double, V2 As Double) As Double
            Return Math.Max(maxWhere(Function(g) g >= V1 AndAlso g <= V2), Math.Max(get_max_int_at_V(V1), get_max_int_at_V(V2)))
        End Function

        Private Function maxWhere(takeGamma As Func(Of Double, Boolean)) As Double
            Dim result As Double = 0
            For j = 0 To O_VerticalAngles.Length - 1
                If takeGamma(O_VerticalAngles(j)) Then
                    For i = 0 To O_HorizontalAngles.Length - 1
                        result = Math.Max(result, O_IntDistr(i, j))
                    Next
                End If
            Next
            Return result
        End Function

        ''' <summary>
        ''' Nothing to release; the instance only refers to the caller's arrays.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>
    ''' EN 13201-2 classes of a road luminaire. Main.EN13201AndUGR.vb imports this class and fills
    ''' the two shared objects, then reads their classification.
    ''' </summary>
    Public Class Luminaire_classification
        Public Shared calc_IntClass As New IntensityClass
        Public Shared calc_GlareClass As New GlareIndexClass

        ''' <summary>
        ''' Luminous intensity class G*1 to G*6 (Table A.1). Limits in cd/klm at 70° and above, at
        ''' 80° and above and at 90° and above; G*4 and G*5 also need 0 cd above 95°, G*6 0 cd above
        ''' 90°.
        ''' </summary>
        Public Class IntensityClass
            Public Property max_relInt_above_V70 As Double
            Public Property max_relInt_above_V80 As Double
            Public Property max_relInt_at_V90 As Double
            ''' <summary>
            ''' Absolute values in cd above 90° and 95°; totalFlux (lm) turns the first into cd/klm
            ''' for the "90° and above" limit.
            ''' </summary>
            Public Property maxInt_above_V90 As Double
            Public Property maxInt_above_V95 As Double
            Public Property totalFlux As Double

            ''' <summary>
            ''' The strictest class met (1 to 6 for G*1 to G*6), or -1 when none is.
            ''' </summary>
            Public ReadOnly Property EN13201_int_classification As Integer
                Get
                    Dim limit70() As Double = {Double.MaxValue, Double.MaxValue, Double.MaxValue, 500, 350, 350}
                    Dim limit80() As Double = {200, 150, 100, 100, 100, 100}
                    Dim limit90() As Double = {50, 30, 20, 10, 10, 0}
                    Dim rel90 As Double = Math.Max(max_relInt_at_V90, maxInt_above_V90 * 1000 / totalFlux)
                    For c = 6 To 1 Step -1
                        Dim zeroAboveMet As Boolean = c < 4 OrElse If(c = 6, maxInt_above_V90, maxInt_above_V95) = 0
                        If max_relInt_above_V70 <= limit70(c - 1) AndAlso max_relInt_above_V80 <= limit80(c - 1) AndAlso rel90 <= limit90(c - 1) AndAlso zeroAboveMet Then Return c
                    Next
                    Return -1
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Glare index class D0 to D6 (Table A.2), from the glare index I85 / √A in cd/m.
        ''' </summary>
        Public Class GlareIndexClass
            Public Property glare_index_value As Double

            ''' <summary>
            ''' The strictest class met, 1 to 6 for D1 to D6; D0 (0) has no limit.
            ''' </summary>
            Public ReadOnly Property EN13201_glare_classification As Integer
                Get
                    Dim limits() As Double = {7000, 5500, 4000, 2000, 1000, 500}
                    For d = 6 To 1 Step -1
                        If glare_index_value <= limits(d - 1) Then Return d
                    Next
                    Return 0
                End Get
            End Property
        End Class
    End Class

End Class
