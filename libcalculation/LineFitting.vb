Imports Meta.Numerics.Matrices

''' <summary>
''' Only groups the nested classes; it has no members of its own.
''' </summary>
Public Class LineFitting
    ''' <summary>
    ''' Fits an ellipse to 2-D points by iterative least squares. It starts from the bounding box,
    ''' linearises the implicit ellipse equation about the current parameters, solves weighted
    ''' normal equations for corrections, and repeats. All working state is Shared, so concurrent
    ''' calls overwrite each other's matrices.
    ''' </summary>
    Public Class EllipseFitting

        Private Const TWO_PI As Double = 6.283185307179586
        Private Const HALF_PI As Double = 1.5707963267948966
        Private Const MAX_ITERATIONS As Integer = 50
        ''' <summary>
        ''' has_converged ends the loop once no correction is larger than this; otherwise the loop
        ''' ends through MAX_ITERATIONS.
        ''' </summary>
        Private Const CONVERGENCE_CRITERIA As Double = 0.000000001
        ''' <summary>
        ''' m_provisionals holds x0, y0, a, b and theta as a 5×1 column. m_design holds one row of
        ''' derivatives per point, m_l the per-point misclosures, and m_qweight a diagonal weight
        ''' matrix.
        ''' </summary>
        Private Shared m_provisionals, m_observations, m_design, m_qweight, m_solution, m_l, m_b, m_residuals As RectangularMatrix
        Private Shared m_numUnknowns, m_verbosity, m_numObs As Integer
        ''' <summary>
        ''' Diagnostic text, appended to or replaced according to m_verbosity; Compute does not
        ''' return it.
        ''' </summary>
        Private Shared m_oStream As String = ""

        Private Shared m_maxx As Double = 0
        Private Shared m_maxy As Double = 0
        ''' <summary>
        ''' Reset by Compute, updated in add_observation and read by generate_provisionals for the
        ''' starting guess.
        ''' </summary>
        Private Shared m_minx As Double = 1.0E+18
        Private Shared m_miny As Double = 1.0E+18

        ' input formt: m_points: {{x1, y1}, {x2, y2},...,{xn, yn}}
        ' output formt: m_ellipse: {centerX, centerY, Semi-major Axes, Semi-minor Axes, Rotation Angle}
        Public Shared Function Compute(points As Double(,))

            ' This is the last row index, not the count, which is why every loop runs 0 To
            ' m_numObs inclusive and the matrices have m_numObs + 1 rows.
            m_numObs = points.GetUpperBound(0)

            ' Ties verbosity to the point count: with n points it is n − 1, so level-1 output
            ' needs three or more points and level-2 output four or more.
            m_verbosity = points.GetUpperBound(0)

            ' formulate_matrices builds five design columns regardless of this value, and
            ' has_converged iterates 0 To m_numUnknowns, so it covers all five corrections.
            m_numUnknowns = 4

            resize_matrices()
            m_minx = 1.0E+18 : m_miny = 1.0E+18 : m_maxx = 0 : m_maxy = 0

            Dim xi As Double = 0
            Dim yi As Double = 0

            Dim ellipse As Double(,)
            Dim ell As Double()

            For i As Integer = 0 To m_numObs
                xi = points(i, 0)
                yi = points(i, 1)
                add_observation(i, xi, yi)
            Next

            generate_provisionals()

            Dim iteration As Integer = 0

            Dim converged As Boolean = True

            ' Never ends by itself; it exits on convergence, after MAX_ITERATIONS, or when
            ' evaluate_unknowns returns False.
            Do Until False

                formulate_matrices()

                If m_verbosity > 1 Then
                    m_oStream &= "Provisionals:    " & m_provisionals.ToString & vbCrLf
                    m_oStream &= "l-matrix:        " & m_l.ToString & vbCrLf
                End If

                ' evaluate_unknowns sets True only inside its m_verbosity > 2 branch. With three
                ' or fewer points the loop therefore exits after one pass without applying a
                ' correction, and the result is the normalised bounding-box guess.
                If evaluate_unknowns() Then

                    iteration = iteration + 1

                    evaluate_adjusted_unknowns()

                    If has_converged() Then
                        Exit Do
                    End If

                    If is_degenerate(iteration) Then
                        Exit Do
                    End If
                Else
                    converged = False
                    Exit Do
                End If
            Loop

            ' Runs whether or not the loop converged; the residuals use the last correction vector
            ' and the last design matrix formed.
            normalise_adjusted_unknowns()
            evaluate_residuals()
            ' Writes the adjusted coordinates back into the caller's points array.
            evaluate_adjusted_observations(points)


            ' Calculate ellipse parameters from
            ' m_provisionals(5) = {centerX, centerY, Semi-major Axes, Semi-minor Axes, Rotation Angle}

            ellipse = m_provisionals.ToArray()

            ' Five elements, matching the rows of m_provisionals: x0, y0, a, b, theta. After
            ' normalisation a is not below b beyond tolerance, and theta lies between 0 and 2π.
            ell = New Double(4) {}

            For i As Integer = 0 To ellipse.GetUpperBound(0)
                ell(i) = ellipse(i, 0)
            Next

            Return ell
        End Function

        Private Shared Sub resize_matrices()
            m_residuals = New RectangularMatrix(m_numObs + 1, 1)
            m_design = New RectangularMatrix(m_numObs + 1, m_numUnknowns)
            m_l = New RectangularMatrix(m_numObs + 1, 1)
            ' formulate_matrices rebuilds m_design and m_qweight each iteration at n×5 and n×n, so
            ' these sizes hold only until the first pass.
            m_qweight = New RectangularMatrix(m_numObs + 1, m_numObs)
            m_observations = New RectangularMatrix(m_numObs + 1, 2)
            m_b = New RectangularMatrix(m_numObs + 1, (m_numObs + 1) * 2)
            m_provisionals = New RectangularMatrix(5, 1)
            ' A zero correction, so that a failed first inversion leaves the starting guess.
            m_solution = New RectangularMatrix(5, 1)
        End Sub

        Private Shared Sub add_observation(count As Integer, x As Double, y As Double)

            m_observations(count, 0) = x
            m_observations(count, 1) = y

            If count = 0 Then
                m_minx = x
                m_maxx = x
                m_miny = y
                m_maxy = y
            End If

            m_minx = Math.Min(m_minx, x)
            m_maxx = Math.Max(m_maxx, x)
            m_miny = Math.Min(m_miny, y)
            m_maxy = Math.Max(m_maxy, y)
        End Sub

        Private Shared Sub generate_provisionals()
            Dim x0 As Double = (m_maxx + m_minx) * 0.5
            Dim y0 As Double = (m_maxy + m_miny) * 0.5
            Dim width As Double = m_maxx - m_minx
            Dim height As Double = m_maxy - m_miny
            Dim a As Double = 0.5 * Math.Max(width, height)
            Dim b As Double = 0.5 * Math.Min(width, height)
            ' Example: x from 0 to 10 and y from 0 to 4 give centre (5, 2), a 5, b 2 and theta
            ' atan(0.4) ≈ 0.3805 rad. A zero width makes the ratio infinite and theta π/2, or NaN
            ' when both extents are zero, because Double division does not throw.
            Dim theta As Double = Math.Atan(height / width)

            m_provisionals(0, 0) = x0
            m_provisionals(1, 0) = y0
            m_provisionals(2, 0) = a
            m_provisionals(3, 0) = b
            m_provisionals(4, 0) = theta
        End Sub


        Private Shared Sub formulate_matrices()
            Dim x0 As Double = m_provisionals(0, 0)
            Dim y0 As Double = m_provisionals(1, 0)
            Dim a As Double = m_provisionals(2, 0)
            Dim b As Double = m_provisionals(3, 0)
            Dim sin_theta As Double = Math.Sin(m_provisionals(4, 0))
            Dim cos_theta As Double = Math.Cos(m_provisionals(4, 0))
            Dim a2 As Double = a * a
            Dim b2 As Double = b * b
            Dim xi As Double = 0
            Dim yi As Double = 0
            Dim xbar As Double = 0
            Dim ybar As Double = 0
            Dim denom As Double = 0
            Dim partial_adacent As Double = 0
            Dim partial_opposite As Double = 0

            m_design = New RectangularMatrix(m_numObs + 1, 5)
            m_qweight = New RectangularMatrix(m_numObs + 1, m_numObs + 1)
            m_l = New RectangularMatrix(m_numObs + 1, 1)

            For i As Integer = 0 To m_numObs
                xi = m_observations(i, 0)
                yi = m_observations(i, 1)

                ' The point's offset from the current centre, rotated by theta. F = a²·xbar² +
                ' b²·ybar² − a²·b² is zero exactly on the current ellipse.
                xbar = ((yi - y0) * cos_theta) - ((xi - x0) * sin_theta)
                ybar = ((xi - x0) * cos_theta) + ((yi - y0) * sin_theta)

                ' Columns 0 to 4 are the partial derivatives of F with respect to x0, y0, a, b and
                ' theta; for example, ∂F/∂a = 2a(xbar² − b²). Together with m_l = −F they
                ' linearise F about the current parameters.
                m_design(i, 0) = 2.0 * ((a2 * xbar * sin_theta) - (b2 * ybar * cos_theta))
                m_design(i, 1) = -2.0 * ((b2 * ybar * sin_theta) + (a2 * xbar * cos_theta))
                m_design(i, 2) = 2.0 * a * ((xbar * xbar) - b2)
                m_design(i, 3) = 2.0 * b * ((ybar * ybar) - a2)
                m_design(i, 4) = 2.0 * xbar * ybar * (b2 - a2)

                partial_adacent = 2.0 * ((a2 * xbar * sin_theta) - (b2 * ybar * cos_theta))
                partial_opposite = -2.0 * ((b2 * ybar * sin_theta) + (a2 * xbar * cos_theta))
                denom = partial_adacent * partial_adacent + partial_opposite * partial_opposite

                ' Each point is weighted by one over the sum of squares of two gradient-like
                ' terms, so points where these are large count less. A zero sum yields an infinite
                ' weight, not an exception.
                m_qweight(i, i) = 1 / denom
                m_l(i, 0) = -((a2 * xbar * xbar) + (b2 * ybar * ybar) - (a2 * b2))
            Next
        End Sub

        Private Shared Function evaluate_unknowns() As Boolean

            Dim result As Boolean
            ' Normal equations: N = Aᵀ·W·A (5×5), and the correction is N⁻¹·Aᵀ·W·l.
            Dim qweightdotm_Design = m_qweight * m_design
            Dim m_DesignT_dot_WP As Meta.Numerics.Matrices.SquareMatrix = m_design.Transpose * qweightdotm_Design

            Dim m_Ninverse As Meta.Numerics.Matrices.SquareMatrix
            Dim inversionError As Exception

            Try

                ' Inverting once inside Try only detects a failing inversion; the inverse is
                ' computed again below for its value. Any exception makes the method return False.
                m_DesignT_dot_WP.Inverse()

            Catch ex As Exception
                inversionError = ex
                result = False
                Return result
            End Try

            m_Ninverse = m_DesignT_dot_WP.Inverse

            Dim doesMatrixInversionFail As Boolean = True

            Dim step5 = m_qweight * m_l
            Dim step6 = m_design.Transpose * step5

            m_solution = (m_Ninverse * step6)

            ' result stays False unless this branch runs, which ties success to m_verbosity and so
            ' to having at least four points.
            If m_verbosity > 2 Then
                m_oStream = "Iter. solution   " & m_solution.ToString & vbCrLf
                result = True
            Else
            End If

            Return result

        End Function

        Private Shared Sub evaluate_adjusted_unknowns()
            ' Adds each correction to its parameter, so all five move together every iteration.
            m_provisionals += m_solution

            If m_verbosity > 2 Then
                m_oStream &= "Iter. adj. unknowns" & m_provisionals.ToString & vbCrLf
            End If
        End Sub

        Private Shared Function solve_at(ByVal x As Double, ByVal y As Double)
            Dim centerX As Double = m_provisionals(0, 0)
            Dim centerY As Double = m_provisionals(1, 0)
            Dim semiMajorAxes As Double = m_provisionals(2, 0) * m_provisionals(2, 0)
            Dim semiMinorAxes As Double = m_provisionals(3, 0) * m_provisionals(3, 0)
            Dim sin_theta As Double = Math.Sin(m_provisionals(4, 0))
            Dim cos_theta As Double = Math.Cos(m_provisionals(4, 0))
            Dim xdiff As Double = x - centerX
            Dim ydiff As Double = y - centerY
            Dim xbar As Double = xdiff * cos_theta + ydiff * sin_theta
            Dim ybar As Double = -xdiff * sin_theta + ydiff * cos_theta
            Dim retVal As Double = 1

            Return retVal

        End Function

        Private Shared Sub normalise_adjusted_unknowns()
            ' The angle is reduced modulo 2π and mirrored if it was negative. Example: theta −1
            ' becomes |−1| = 1 and then 2π − 1 ≈ 5.283.
            Dim theta As Double = Math.Abs(m_provisionals(4, 0))
            Dim isAlphaLessThanZero As Boolean = DoubleComparison.is_less_than_zero(m_provisionals(4, 0))
            Dim a As Double = 0
            Dim b As Double = 0
            Do While theta >= TWO_PI
                theta -= TWO_PI
            Loop

            If isAlphaLessThanZero Then
                theta = TWO_PI - theta
            End If

            a = m_provisionals(2, 0)
            b = m_provisionals(3, 0)

            ' If b exceeds a beyond tolerance, the axes swap and theta turns back by π/2. Example:
            ' a 2, b 3, theta 1 gives a 3, b 2 and 1 − 1.5708 = −0.5708, lifted to about 5.712.
            If DoubleComparison.is_greater_than(b, a) Then
                m_provisionals(2, 0) = b
                m_provisionals(3, 0) = a
                theta -= HALF_PI

                If DoubleComparison.is_less_than_zero(theta) Then
                    theta += TWO_PI
                End If
            End If

            m_provisionals(4, 0) = theta
        End Sub

        Private Shared Sub evaluate_residuals()
            ' v = A·x − l, using the correction vector and design matrix from the final pass.
            m_residuals = m_design * m_solution - m_l

            If m_verbosity > 1 Then
                m_oStream &= "Residuals:       " & m_residuals.ToString & vbCrLf
            End If
        End Sub

        ''' <summary>
        ''' The parameter shadows the Shared field of the same name, so the writes below go to the
        ''' caller's array, not to the stored observations.
        ''' </summary>
        Private Shared Sub evaluate_adjusted_observations(m_observations As Double(,))
            Dim vxi As Double = 0
            Dim vyi As Double = 0

            For i As Integer = 0 To m_numObs
                vxi = 0
                vyi = 0

                evaluate_final_residuals(i, vxi, vyi)

                m_observations(i, 0) += vxi
                m_observations(i, 1) += vyi
            Next

            If m_verbosity > 1 Then
                m_oStream &= "Adj. observations" & m_observations.ToString()
            End If
        End Sub

        Private Shared Sub evaluate_final_residuals(i As Integer, ByRef vxi As Double, ByRef vyi As Double)
            ' Each coordinate correction is the design entry for x0 or y0, times the point's
            ' diagonal weight, times its residual; both are returned through ByRef.
            vxi = m_design(i, 0) * m_qweight(i, i) * m_residuals(i, 0)
            vyi = m_design(i, 1) * m_qweight(i, i) * m_residuals(i, 0)
        End Sub

        Private Shared Function has_converged() As Boolean

            For i As Integer = 0 To m_numUnknowns

                If Math.Abs(m_solution(i, 0)) > CONVERGENCE_CRITERIA Then
                    Return False
                End If
            Next

            Return True
        End Function

        Private Shared Function is_degenerate(iteration As Integer) As Boolean
            ' Only enforces the iteration cap; on reaching 50 it replaces the diagnostic text
            ' rather than appending to it.
            Dim retVal As Boolean = (iteration >= MAX_ITERATIONS)

            If retVal Then
                m_oStream = "No solution. Does not converge." & vbCrLf
            End If

            Return retVal
        End Function

    End Class

    Public Class DoubleComparison
        ''' <summary>
        ''' The margin is 1e-9 plus 1e-9 × |b|, so it scales with the second argument only, and
        ''' swapping the arguments can change a result. Example: are_equal(1000, 1000.0000005) is
        ''' True because the margin is about 1.000001e-6.
        ''' </summary>
        Private Const ACCURACY As Double = 0.000000001

        Public Shared Function double_is_zero(a As Double) As Boolean
            Return Math.Abs(a) <= ACCURACY
        End Function

        Public Shared Function is_not_zero(a As Double) As Boolean
            Return Math.Abs(a) > ACCURACY
        End Function

        Public Shared Function are_equal(a As Double, b As Double) As Boolean
            Return Math.Abs(a - b) <= ACCURACY + ACCURACY * Math.Abs(b)
        End Function

        Public Shared Function are_not_equal(a As Double, b As Double) As Boolean
            Return Math.Abs(a - b) > ACCURACY + ACCURACY * Math.Abs(b)
        End Function

        Public Shared Function is_less_than(a As Double, b As Double) As Boolean
            Return a < b - (ACCURACY + ACCURACY * Math.Abs(b))
        End Function

        Public Shared Function is_greater_than(a As Double, b As Double) As Boolean
            Return a > b + (ACCURACY + ACCURACY * Math.Abs(b))
        End Function

        Public Shared Function is_less_than_or_equals(a As Double, b As Double) As Boolean
            Return a <= b + (ACCURACY + ACCURACY * Math.Abs(b))
        End Function

        Public Shared Function is_greater_than_or_equals(a As Double, b As Double) As Boolean
            Return a >= b - (ACCURACY + ACCURACY * Math.Abs(b))
        End Function

        Public Shared Function is_less_than_zero(a As Double) As Boolean
            ' Zero tests use only the absolute 1e-9, so −5e-10 does not count as less than zero.
            Return a < -ACCURACY
        End Function

        Public Shared Function is_greater_than_zero(a As Double) As Boolean
            Return a > ACCURACY
        End Function

        Public Shared Function is_less_than_or_equals_zero(a As Double) As Boolean
            Return a <= ACCURACY
        End Function

        Public Shared Function is_greater_than_or_equals_zero(a As Double) As Boolean
            Return a >= -ACCURACY
        End Function

    End Class

    Public Class PointFinder

        Public Shared Function get_m_max_x(a As Double(,))
            ' The maximum starts from the first row, so an empty array gives 0.
            Dim l_m_max_x As Double = If(a.GetUpperBound(0) >= 0, a(0, 0), 0)

            For index As Integer = 0 To a.GetUpperBound(0)
                l_m_max_x = Math.Max(l_m_max_x, a(index, 0))
            Next

            Return l_m_max_x
        End Function

        Public Shared Function get_m_max_y(a As Double(,))
            Dim l_m_max_y As Double = If(a.GetUpperBound(0) >= 0, a(0, 1), 0)

            For index As Integer = 0 To a.GetUpperBound(0)
                l_m_max_y = Math.Max(l_m_max_y, a(index, 1))
            Next

            Return l_m_max_y

        End Function

        Public Shared Function get_m_min_x(a As Double(,))
            ' The minimum starts from the first row, so an empty array throws
            ' IndexOutOfRangeException.
            Dim l_m_min_x As Double = a(0, 0)

            For index As Integer = 1 To a.GetUpperBound(0)
                l_m_min_x = Math.Min(l_m_min_x, a(index, 0))
            Next

            Return l_m_min_x
        End Function

        Public Shared Function get_m_min_y(a As Double(,))
            Dim l_m_min_y As Double = a(0, 1)

            For index As Integer = 1 To a.GetUpperBound(0)
                l_m_min_y = Math.Min(l_m_min_y, a(index, 1))
            Next

            Return l_m_min_y

        End Function

    End Class


End Class
