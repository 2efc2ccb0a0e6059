Public Class LuminaireClassification
    ''' <summary>
    ''' Classifies one intensity table whose rows follow O_HorizontalAngles and whose columns follow
    ''' O_VerticalAngles. Every classifier reads these properties directly, so all three must be set
    ''' before any function is called, with O_IntDistr sized (horizontal count, vertical count).
    ''' </summary>
    Class IESNA

#Region "Class properties"

        Private _O_HorizontalAngles() As Double = {}       'Original horizontal angles, defines measured slice
        Private _O_VerticalAngles() As Double = {}         'Original vertical angles in a slice, defines intensity points of a slice
        Private _O_IntDistr(,) As Double = New Double(,) {}     'Original intensity distribution data, independent variables: H_angle, V_angle, dependent variable: intensity of light[candela]
        Private _maxInt() As Double = {}
        Private _O_CandelaMultiplier As Double = 1
        ''' <summary>
        ''' cutoff_class_type divides by this. Left at 0, its ratios become infinity or NaN,
        ''' every threshold test there fails, and the result stays Noncutoff.
        ''' </summary>
        Private _O_REL_TotalFLux As Double = 0

        Property O_HorizontalAngles As Double()
            Get
                Return _O_HorizontalAngles
            End Get
            Set(ByVal value As Double())
                _O_HorizontalAngles = value
            End Set
        End Property

        Property O_VerticalAngles As Double()
            Get
                Return _O_VerticalAngles
            End Get
            Set(ByVal value As Double())
                _O_VerticalAngles = value
            End Set
        End Property

        Property O_IntDistr As Double(,)
            Get
                Return _O_IntDistr
            End Get
            Set(ByVal value As Double(,))
                _O_IntDistr = value
            End Set
        End Property

        Property O_CandelaMultiplier As Double
            Get
                Return _O_CandelaMultiplier
            End Get
            Set(value As Double)
                _O_CandelaMultiplier = value
            End Set
        End Property


        Property O_REL_TotalFlux As Double
            Get
                Return _O_REL_TotalFLux
            End Get
            Set(ByVal value As Double)
                _O_REL_TotalFLux = value
            End Set
        End Property

        ''' <summary>
        ''' This is rebuilt on every read: a fresh Calculation is loaded with the current table and
        ''' multiplier, so each read repeats the search. Callers here use element 0 as the peak
        ''' intensity and elements 1 and 2 as a horizontal and a vertical angle in degrees.
        ''' </summary>
        ReadOnly Property maxInt As Double()

            Get

                Dim cal As New Calculation

                cal.O_HorizontalAngles = Me.O_HorizontalAngles

                cal.O_VerticalAngles = Me.O_VerticalAngles

                cal.O_CandelaMultiplier = Me.O_CandelaMultiplier

                cal.O_IntDistr = Me.O_IntDistr

                Return cal.FindMaxIntensity()

            End Get

        End Property

#End Region

#Region "Class Functions"

        ''' <summary>
        ''' Returns a lateral type from the widest half-maximum reach. It then lets an even lumen
        ''' spread across eight horizontal sectors replace that type with Type VS or Type V.
        ''' </summary>
        ReadOnly Property lateral_IntDistr_class As String
            Get

            Dim cal As New Calculation

            Dim BG() As Double = New Double((Me.O_HorizontalAngles.Length - 1)) {}

            Dim halfmaxIntensity As Double = 0.5 * Me.maxInt()(0)

            Dim H_angles_radian As Double = 0

            Dim V_angles_radian As Double = 0

            Dim B As Double = 0

            For i = 0 To Me.O_HorizontalAngles.Length - 1

                ' Each slice is scanned from its last vertical angle backwards. Every value at or
                ' below half maximum overwrites BG(i), and the first value above it ends the scan,
                ' so BG(i) keeps the reach at the innermost angle of that trailing low run. If the
                ' last value already exceeds half maximum, BG(i) stays 0.
                For j = Me.O_VerticalAngles.Length - 1 To 0 Step -1

                    If O_IntDistr(i, j) > halfmaxIntensity Then Exit For

                    If O_IntDistr(i, j) <= halfmaxIntensity Then

                        H_angles_radian = Me.O_HorizontalAngles(i) / 180 * Math.PI

                        V_angles_radian = Me.O_VerticalAngles(j) / 180 * Math.PI

                        ' Example: vertical 60° and horizontal 0° give |tan 60° · cos 0°| =
                        ' 1.7321, which falls in Type II (1.0 ≤ B < 1.75).
                        BG(i) = Math.Tan(V_angles_radian) * Math.Cos(H_angles_radian)

                        BG(i) = Math.Abs(BG(i))

                        BG(i) = Math.Round(BG(i), 4)

                    End If

                Next

            Next

            B = BG.Max

            Dim sResult = ""

            ' The four ranges meet end to end and B is never negative after Math.Abs, so exactly
            ' one of these sets sResult.
            If 0 <= B And B < 1.0 Then
                sResult = "Type I"
            End If

            If 1.0 <= B And B < 1.75 Then
                sResult = "Type II"
            End If

            If 1.75 <= B And B < 2.75 Then
                sResult = "Type III"
            End If

            If 2.75 <= B Then
                sResult = "Type IV"
            End If

            Dim lumen(7) As Double

            cal.O_HorizontalAngles = Me.O_HorizontalAngles

            cal.O_VerticalAngles = Me.O_VerticalAngles

            cal.O_CandelaMultiplier = Me.O_CandelaMultiplier

            cal.O_IntDistr = Me.O_IntDistr

            ' The vertical range stays fixed while the horizontal range steps through eight equal
            ' 45-wide spans from 0 to 360. Each TotalLumen read uses the start and end values set
            ' just before it.
            cal.Set_Start_VerticalAngleIndex = 0
            cal.Set_End_VerticalAngleIndex = 180

            cal.Set_Start_HorizontalAngleIndex = 0
            cal.Set_End_HorizontalAngleIndex = 45

            lumen(0) = Math.Round(cal.TotalLumen, 0)

            cal.Set_Start_HorizontalAngleIndex = 45
            cal.Set_End_HorizontalAngleIndex = 90

            lumen(1) = Math.Round(cal.TotalLumen, 0)

            cal.Set_Start_HorizontalAngleIndex = 90
            cal.Set_End_HorizontalAngleIndex = 135

            lumen(2) = Math.Round(cal.TotalLumen, 0)

            cal.Set_Start_HorizontalAngleIndex = 135
            cal.Set_End_HorizontalAngleIndex = 180

            lumen(3) = Math.Round(cal.TotalLumen, 0)

            cal.Set_Start_HorizontalAngleIndex = 180
            cal.Set_End_HorizontalAngleIndex = 225

            lumen(4) = Math.Round(cal.TotalLumen, 0)

            cal.Set_Start_HorizontalAngleIndex = 225
            cal.Set_End_HorizontalAngleIndex = 270

            lumen(5) = Math.Round(cal.TotalLumen, 0)

            cal.Set_Start_HorizontalAngleIndex = 270
            cal.Set_End_HorizontalAngleIndex = 315

            lumen(6) = Math.Round(cal.TotalLumen, 0)

            cal.Set_Start_HorizontalAngleIndex = 315
            cal.Set_End_HorizontalAngleIndex = 360

            lumen(7) = Math.Round(cal.TotalLumen, 0)

            Dim lumen_average As Double = lumen.Average

            Dim lumen_min As Double = lumen.Min

            Dim lumen_max As Double = lumen.Max

            ' Ratios are rounded to two decimals before scaling, so deviations move in
            ' whole-percent steps. Example: sectors averaging 1000 with a minimum of 950 and a
            ' maximum of 1040 give 5 and 4, which yields Type VS.
            Dim lower_deviation_percent As Double = 100 - (Math.Round(lumen_min / lumen_average, 2) * 100)

            Dim upper_deviation_percent As Double = (Math.Round(lumen_max / lumen_average, 2) * 100) - 100

            ' These checks run after the lateral type and overwrite it, and the Type V test comes
            ' last and wins. Because deviations are whole percents, its 0.5 limit is met only when
            ' both rounded ratios equal 1.00. With all sectors at zero the ratios are NaN, both
            ' tests fail, and the lateral type stands.
            If lower_deviation_percent <= 10.0 And upper_deviation_percent <= 10.0 Then
                sResult = "Type VS"
            End If

            If lower_deviation_percent <= 0.5 And upper_deviation_percent <= 0.5 Then
                sResult = "Type V"
            End If

            Return sResult

            End Get
        End Property

        ReadOnly Property vertical_IntDistr_class As String
            Get

            'The definition of classes refer to "The IESNA Lighting Handbook Reference & Application", P.99, Table 4-12 & P.100, Figure 4-17
            'and the class has every equivalent non-continuous ranges

            'A horizontal angle intersects the maximum intensity and the vertical angle with the half intensity 
            'of the maximum, is the only thing needed, when the ratio is being calculated.

            Dim maxIntValues() As Double = Me.maxInt

            'Convert angle[degree] to angle[radian]

            Dim hangle As Double = maxIntValues(1) / 180 * Math.PI

            ' Example: a peak at horizontal 90° with vertical 70° gives |tan 70° · sin 90°| =
            ' 2.7475, which is classed Medium.
            Dim vangle As Double = maxIntValues(2) / 180 * Math.PI

            'Calculate ratio

            Dim ratio As Double

            ratio = Math.Abs(Math.Round(Math.Tan(vangle) * Math.Sin(hangle), 4))

            Dim sResult As String = ""

            ' The ranges do not overlap, so any non-negative ratio lands in exactly one of them.
            If 0 <= ratio And ratio < 1 Then
                sResult = "Very short"
            End If

            If 1 <= ratio And ratio < 2.25 Then
                sResult = "Short"
            End If

            If 2.25 <= ratio And ratio < 3.75 Then
                sResult = "Medium"
            End If

            If 3.75 <= ratio And ratio < 6 Then
                sResult = "Long"
            End If

            If 6 <= ratio Then
                sResult = "Very long"
            End If

            Return sResult

            End Get
        End Property

        ''' <summary>
        ''' Takes the largest intensity over all slices in the band from 80° up to but not including
        ''' 90°, and the largest at 90° and above. Each is then scaled to candela per 1000 units of
        ''' O_REL_TotalFlux.
        ''' </summary>
        ReadOnly Property cutoff_class_type As String
            Get

            Dim sResult As String = "Noncutoff"

            'Find the maximum intensities starting from both 80th and 90.0 th vertical angles

            Dim max_80 As Double = 0
            Dim max_90 As Double = 0

            For i = 0 To Me.O_HorizontalAngles.Length - 1

                For j = 0 To Me.O_VerticalAngles.Length - 1

                    If 80.0 <= Me.O_VerticalAngles(j) Then
                        If Me.O_VerticalAngles(j) < 90.0 Then
                            If max_80 < Me.O_IntDistr(i, j) Then
                                max_80 = Me.O_IntDistr(i, j)
                            End If

                        End If
                    End If

                    If 90 <= Me.O_VerticalAngles(j) Then
                        If max_90 < Me.O_IntDistr(i, j) Then
                            max_90 = Me.O_IntDistr(i, j)
                        End If
                    End If


                Next

            Next

            ' Example: a flux of 10000 with max_80 = 900 and max_90 = 200 gives ratios of 90 and
            ' 20, which is Cutoff.
            Dim ratio_80 As Double = Math.Round(max_80 * Me.O_CandelaMultiplier * 1000 / O_REL_TotalFlux, 0)
            Dim ratio_90 As Double = Math.Round(max_90 * Me.O_CandelaMultiplier * 1000 / O_REL_TotalFlux, 0)

            ' The tests run from loosest to strictest, and each later match overwrites the earlier
            ' one, so the strictest class met is returned. Full cutoff needs ratio_90 to round to
            ' exactly 0.
            If ratio_80 <= 200 And ratio_90 <= 50 Then
                sResult = "Semicutoff"
            End If

            If ratio_80 <= 100 And ratio_90 <= 25 Then
                sResult = "Cutoff"
            End If

            If ratio_80 <= 100 And ratio_90 = 0 Then
                sResult = "Full cutoff"
            End If

            Return sResult

            End Get
        End Property


#End Region

    End Class


    Class CIE

    End Class


End Class
