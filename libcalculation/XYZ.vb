Imports Meta.Numerics.Statistics.Distributions
Imports System.Threading
Imports System.Math

''' <summary>
''' Holds the measured table in the O_ members and the rebuilt table in the T_ members. Callers set
''' O_HorizontalAngles, O_VerticalAngles, O_IntDistr, O_CandelaMultiplier, V0 and V180, then pass an
''' X/Y/Z table such as the one from transformCGtoXYZ to transformXYZtoCG.
''' </summary>
Public Class XYZ
    Implements IDisposable
    ''' <summary>
    ''' The Linear method of this one instance is called by all four quadrant threads that
    ''' create_IntDistr3 starts.
    ''' </summary>
    Dim Interpolation As New CoreFunctions.Interpolations    'save current intensity distribution
    Dim Calculations As New CoreFunctions.Interpolations
    ''' <summary>
    ''' Supplies getTableAngleIndexOf, which gives the C index range of each quadrant.
    ''' </summary>
    Dim DistributionFunctions As New CoreFunctions.DistributionFunctions
    ''' <summary>
    ''' Marker that transformCGtoXYZ writes in place of a zero intensity and
    ''' correct_zero_intensities turns back into 0. It must equal the literal used in
    ''' transformCGtoXYZ.
    ''' </summary>
    Const zero_int As Integer = 999999999
#Region " Eigenschalten"
    'Original luminaire measurement intensity distribution
    Private _O_CandelaMultiplier As Double = 1 'Value
    ''' <summary>
    ''' Multiplies every intensity in transformCGtoXYZ and is divided out again in transformXYZtoCG.
    ''' At 0, every XYZ row becomes (0,0,0), and transformXYZtoCG skips them all.
    ''' </summary>
    Public Property O_CandelaMultiplier As Double
        Get
            Return _O_CandelaMultiplier
        End Get
        Set(ByVal value As Double) 'value=0.1
            _O_CandelaMultiplier = value
        End Set
    End Property
    Private _O_HorizontalAngles() As Double = {} 'Values
    ''' <summary>
    ''' C angles in degrees, matching the first index of O_IntDistr.
    ''' </summary>
    Public Property O_HorizontalAngles() As Double()
        Get
            Return _O_HorizontalAngles
        End Get
        Set(ByVal value As Double())
            _O_HorizontalAngles = value
        End Set
    End Property
    Private _O_VerticalAngles() As Double = {} 'Values
    ''' <summary>
    ''' Gamma angles in degrees, matching the second index of O_IntDistr. transformCGtoXYZ maps
    ''' gamma 0 to -Y and gamma 180 to +Y.
    ''' </summary>
    Public Property O_VerticalAngles() As Double()
        Get
            Return _O_VerticalAngles
        End Get
        Set(ByVal value As Double())
            _O_VerticalAngles = value
        End Set
    End Property
    Private _O_IntDistr(,) As Double = {} ' Values
    ''' <summary>
    ''' Indexed (C index, gamma index). Both dimensions must be at least as long as the angle
    ''' arrays, or transformCGtoXYZ throws IndexOutOfRangeException.
    ''' </summary>
    Public Property O_IntDistr() As Double(,)
        Get
            Return _O_IntDistr
        End Get
        Set(ByVal value As Double(,))
            _O_IntDistr = value
        End Set
    End Property

    'calculated intensity distribution
    Private _T_HorizontalAngles() As Double = {} 'Values
    ''' <summary>
    ''' Create_Transformed_HorizontalAngles assigns the same array instance as O_HorizontalAngles,
    ''' so the rebuilt grid uses the measured C angles.
    ''' </summary>
    Public Property T_HorizontalAngles() As Double()
        Get
            Return _T_HorizontalAngles
        End Get
        Set(ByVal value As Double())
            _T_HorizontalAngles = value
        End Set
    End Property
    Private _T_VerticalAngles() As Double = {} 'Values
    ''' <summary>
    ''' Assigned the same array instance as O_VerticalAngles, so the rebuilt grid uses the measured
    ''' gamma angles.
    ''' </summary>
    Public Property T_VerticalAngles() As Double()
        Get
            Return _T_VerticalAngles
        End Get
        Set(ByVal value As Double())
            _T_VerticalAngles = value
        End Set
    End Property
    Private _T_IntDistr(,) As Double = {} ' Values
    ''' <summary>
    ''' Output grid on the T_ angles. A cell that finds no neighbour in all four directions keeps
    ''' -1, and the first and last gamma columns are always overwritten with V0 and V180.
    ''' </summary>
    Public Property T_IntDistr() As Double(,)
        Get
            Return _T_IntDistr
        End Get
        Set(ByVal value As Double(,))
            _T_IntDistr = value
        End Set
    End Property
    Private _T_IntDistr_datatable As New DataTable
    ''' <summary>
    ''' Scattered points built by transformXYZtoCG with columns C, G, I. correct_zero_intensities
    ''' replaces it with a table whose columns are H, V, I. The sort in create_IntDistr3 names H and
    ''' V, so that replacement must happen first.
    ''' </summary>
    Public Property T_IntDistr_DataTable As DataTable
        Get
            Return Me._T_IntDistr_datatable
        End Get
        Set(value As DataTable)
            Me._T_IntDistr_datatable = value
        End Set
    End Property
    ''' <summary>
    ''' Used as an index into T_HorizontalAngles, not as degrees. With C steps of 15°, index 5 gives
    ''' a ±75° C search window. It is clamped and reassigned on every transformXYZtoCG call.
    ''' </summary>
    Dim H_LIMIT_MAX_DISTANCE_INDEXOF As Integer = 5 'static value 5 degree to find values between distribution
    ''' <summary>
    ''' Index into T_VerticalAngles. With a 5° gamma step, index 15 gives a ±75° window, and
    ''' correct_zero_intensities then mirrors points with gamma ≤ 75 or ≥ 105.
    ''' </summary>
    Dim V_LIMIT_MAX_DISTANCE_INDEXOF As Integer = 15 ' static value 15 degree to find values between distribution (Applies for auto calculation between 10 and 20)
#End Region

    'international: unit test 
    Public Function transformCGtoXYZ()
        ' Converts every (C, gamma, intensity) entry to a point whose distance from the origin is
        ' intensity times the multiplier. Returns an untyped DataTable with Double columns X, Y,
        ' Z.
        Dim X As Double = 0.0
        Dim Y As Double = 0.0
        Dim Z As Double = 0.0
        Dim tilt_angle As Double = 0.0
        Dim spin_angle As Double = 0.0
        Dim tilt_light As Double = 0.0
        Dim XYZ As New DataTable
        Dim cd As Double = 0.0
        XYZ.Columns.Add("X", GetType(Double))
        XYZ.Columns.Add("Y", GetType(Double))
        XYZ.Columns.Add("Z", GetType(Double))
        ' The outer loop runs over C and the inner over gamma, so row k holds C index k \ count_g
        ' and gamma index k Mod count_g.
        Dim count_v As Integer = O_HorizontalAngles.Length
        '0 - stop value
        For CC = 0 To count_v - 1
            Dim count_g As Integer = O_VerticalAngles.Length
            '0 - stop value
            For GG = 0 To count_g - 1
                cd = O_IntDistr(CC, GG)
                ' A zero intensity would give (0,0,0), which has no direction and would be skipped
                ' by transformXYZtoCG. The large marker keeps the direction, so the point survives
                ' and is set back to 0 later.
                If cd = 0 Then
                    cd = 999999999
                End If
                ' Gamma 0 becomes tilt -90°, so Y = -I·m. Example: C=90, gamma=90, I=100, m=1
                ' gives X≈6e-15, Y=0, Z=100.
                tilt_angle = O_VerticalAngles(GG) - 90
                spin_angle = Math.PI * O_HorizontalAngles(CC) / 180
                tilt_light = Math.PI * tilt_angle / 180 'X
                Y = (cd * O_CandelaMultiplier) * Math.Sin(tilt_light)
                X = (cd * O_CandelaMultiplier) * Math.Cos(spin_angle) * Math.Cos(tilt_light)
                Z = (cd * O_CandelaMultiplier) * Math.Sin(spin_angle) * Math.Cos(tilt_light)
                XYZ.Rows.Add(X, Y, Z)
            Next
        Next
        Return XYZ
    End Function

    'international: unit test 
    Public Function transformXYZtoCG(ByVal XYZ As DataTable)
        ' Recovers C, gamma and intensity for each row and adds the points to a new point table.
        ' It then sets the T_ angle grids, pads the table, and interpolates every grid cell.
        ' Returns T_IntDistr.
        Dim X As Double = 0.0
        Dim Y As Double = 0.0
        Dim Z As Double = 0.0
        Dim cd As Double = 0.0 'total intensity
        Dim g As Double = 0.0 ' vertical degree
        Dim C As Double = 0.0 'horizontal degree
        Dim zhight As Integer = 0
        Dim total_intensity As Double = 0.0
        Dim corrected_angles(1) As Double
        ' A new table is created on each call, so points from an earlier call are not carried
        ' over.
        Me.T_IntDistr_DataTable = New DataTable
        T_IntDistr_DataTable.Columns.Add("C", GetType(Double))
        T_IntDistr_DataTable.Columns.Add("G", GetType(Double))
        T_IntDistr_DataTable.Columns.Add("I", GetType(Double))
        For rowindex = 0 To XYZ.Rows.Count - 1
            ' Rounding to 10 decimals turns residues such as the 6e-15 from cos(90°) into exact 0.
            ' The exact-zero branches of CG_Correction depend on this.
            X = Math.Round(XYZ.Rows(rowindex)(0), 10)
            Y = Math.Round(XYZ.Rows(rowindex)(1), 10)
            Z = Math.Round(XYZ.Rows(rowindex)(2), 10)
            ' A zero vector has no direction, and Y/cd would be 0/0.
            If (X = 0 And Y = 0 And Z = 0) Then
                Continue For
            End If
            total_intensity = (Math.Sqrt(X ^ 2 + Y ^ 2 + Z ^ 2))
            cd = total_intensity / O_CandelaMultiplier
            ' Atan only covers -90..90; CG_Correction moves the value into the right quarter from
            ' the signs of X and Z. With X=0 the quotient is ±Infinity, giving ±90. With Z also 0
            ' it is NaN, which the X=0 branches overwrite.
            C = Math.Round(Math.Atan((Z / X)) / PI * 180, 1)
            ' Example with multiplier 1: Y=-100 and cd=100 give asin(-1) = -90°, so g = 0.
            g = Math.Round(Math.Asin(Y / total_intensity) / PI * 180, 1) + 90
            corrected_angles = CG_Correction(X, Y, Z, C, g)
            ' C and gamma are kept to 0.1° and intensity to 0.01.
            T_IntDistr_DataTable.Rows.Add(Math.Round(corrected_angles(0), 1), Math.Round(corrected_angles(1), 1), Math.Round(cd, 2))
        Next
        ' The angle grids and window indexes must be set first, because correct_zero_intensities
        ' reads them. correct_zero_intensities must run before create_IntDistr3, which sorts on
        ' its H and V columns.
        Create_Transformed_HorizontalAngles()
        Create_Transformed_VerticalAngles()
        correct_zero_intensities()
        create_IntDistr3()
        Return T_IntDistr
    End Function
    'international: unit test 
    Public Function getMirroredIntensityVectorInCg(ByVal C As Double, ByVal g As Double, ByVal intensity As Double)
        ' Reflects one intensity through the origin and returns {C, gamma, intensity}. Example:
        ' C=0, gamma=0, I=100 gives Z≈0 (rounded), Y=-100, X=0. Negated, Y becomes 100, so g =
        ' asin(1)+90 = 180. CG_Correction sets C to 0, giving {0, 180, 100}.
        Dim transformedIntensityVector() As Double = {0.0, 0.0, intensity}
        Dim spin_angle As Double = 0.0
        Dim tilt_angle As Double = 0.0
        'transform angles to rad.
        Dim cd As Double = intensity
        spin_angle = C * Math.PI / 180.0                      'vertical rotation
        tilt_angle = (g - 90) * Math.PI / 180.0               'horizontal rotation

        ' Rounding to 5 decimals clears cos(90°) residues so the exact-zero branches of
        ' CG_Correction can match.
        Dim Z As Double = Math.Round(cd * Math.Cos(spin_angle) * Math.Cos(tilt_angle), 5)   'destination in x-axis is reversed
        Dim Y As Double = Math.Round(cd * Math.Sin(tilt_angle), 5)        'destination of light on y-axis
        Dim X As Double = Math.Round(cd * Math.Sin(spin_angle) * Math.Cos(tilt_angle), 5)
        Z = -1 * Z
        Y = -1 * Y
        X = -1 * X
        ' For a zero vector the result keeps the given intensity but reports C=0 and gamma=0, not
        ' the input angles.
        If (Z = 0 And Y = 0 And X = 0) Then
        Else
            cd = (Math.Sqrt(Math.Pow(Z, 2) + Math.Pow(Y, 2) + Math.Pow(X, 2)))
            ' Here Z holds the cos C part and X the sin C part, so Atan(X/Z) matches Atan(Z/X) in
            ' transformXYZtoCG. This is also why the arguments go to CG_Correction in (Z, Y, X)
            ' order.
            C = Math.Round(Math.Atan(X / Z) / PI * 180, 1)
            g = Math.Round(Math.Asin(Y / cd) / PI * 180, 1) + 90
            Dim corrected_angles() As Double = CG_Correction(Z, Y, X, C, g)
            transformedIntensityVector = {corrected_angles(0), corrected_angles(1), cd}
        End If
        Return transformedIntensityVector
    End Function

    ''' <summary>
    ''' Turns one intensity into a vector and applies three plane rotations, each by the negated
    ''' angle, in the fixed order tilt, spin, rotate. Because plane rotations do not commute,
    ''' changing that order changes the result. Returns {C, gamma, intensity}, or {0, 0, intensity}
    ''' for a zero vector.
    ''' </summary>
    Public Function getTransformedIntensityVectorInCg(ByVal C As Double, ByVal g As Double, ByVal intensity As Double, ByVal rotateAngle As Double, ByVal tiltAngle As Double, ByVal spinAngle As Double)
        Dim transformedIntensityVector() As Double = {0.0, 0.0, intensity}
        Dim spin_angle As Double = 0.0
        Dim tilt_angle As Double = 0.0
        'transform angles to rad.
        Dim cd As Double = intensity
        spin_angle = C * Math.PI / 180.0                      'vertical rotation
        tilt_angle = (g - 90) * Math.PI / 180.0               'horizontal rotation

        Dim Z As Double = Math.Round(cd * Math.Cos(spin_angle) * Math.Cos(tilt_angle), 5)   'destination in x-axis is reversed
        Dim Y As Double = Math.Round(cd * Math.Sin(tilt_angle), 5)        'destination of light on y-axis
        Dim X As Double = Math.Round(cd * Math.Sin(spin_angle) * Math.Cos(tilt_angle), 5)
        'transform tilt correct
        Dim transform_tiltAngle As Double = -1 * tiltAngle * Math.PI / 180
        ' Rotation in the Z-Y plane. Example: tiltAngle=90 gives Z' = -Y and Y' = Z, so a downward
        ' beam (Y=-I) becomes Z'=I, Y'=0. That yields C=0, gamma=90.
        Dim transform_tiltZ As Double = Z * Math.Cos(transform_tiltAngle) - Y * -1 * Math.Sin(transform_tiltAngle)
        Dim transform_tiltY As Double = Z * -1 * Math.Sin(transform_tiltAngle) + Y * Math.Cos(transform_tiltAngle)
        Dim transform_tiltX As Double = X
        'transform spin correct
        Dim transform_spinAngle As Double = -1 * spinAngle * Math.PI / 180
        Dim transform_spinZ As Double = transform_tiltZ
        ' Rotation in the Y-X plane; Z passes through unchanged.
        Dim transform_spinY As Double = transform_tiltY * Math.Cos(transform_spinAngle) - transform_tiltX * -1 * Math.Sin(transform_spinAngle)
        Dim transform_spinX As Double = transform_tiltY * -1 * Math.Sin(transform_spinAngle) + transform_tiltX * Math.Cos(transform_spinAngle)
        'transform rotate correct
        Dim transform_rotateAngle As Double = -1 * rotateAngle * Math.PI / 180
        ' Rotation in the Z-X plane; Y passes through unchanged. Example: rotateAngle=90 gives Z'
        ' = -X and X' = Z, so a point at C=0 (Z=I, X=0) moves to X'=I, which gives C=90.
        Dim transform_rotateZ As Double = transform_spinZ * Math.Cos(transform_rotateAngle) + transform_spinX * Math.Sin(transform_rotateAngle)
        Dim transform_rotateY As Double = transform_spinY
        Dim transform_rotateX As Double = transform_spinZ * -1 * Math.Sin(transform_rotateAngle) + transform_spinX * Math.Cos(transform_rotateAngle)
        Z = transform_rotateZ
        Y = transform_rotateY
        X = transform_rotateX
        If (Z = 0 And Y = 0 And X = 0) Then
        Else
            cd = (Math.Sqrt(Math.Pow(Z, 2) + Math.Pow(Y, 2) + Math.Pow(X, 2)))
            C = Math.Round(Math.Atan(X / Z) / PI * 180, 1)
            g = Math.Round(Math.Asin(Y / cd) / PI * 180, 1) + 90
            Dim corrected_angles() As Double = CG_Correction(Z, Y, X, C, g)
            transformedIntensityVector = {corrected_angles(0), corrected_angles(1), cd}
        End If
        Return transformedIntensityVector
    End Function

    ''' <summary>
    ''' Maps the Atan result into 0..360 from the signs of the cos C part (first argument) and the
    ''' sin C part (third argument). G is returned unchanged. Example: first -1, third -1 gives Atan
    ''' 45, +180, so C=225. First 1, third -1 gives -45, +360, so C=315.
    ''' </summary>
    Private Function CG_Correction(ByVal X As Double, ByVal Y As Double, ByVal Z As Double, ByVal C As Double, ByVal G As Double)
        If (X < 0 And Y < 0 And Z < 0) Then
            C = C + 180
        ElseIf (X < 0 And Y < 0 And Z = 0) Then
            C = C + 180
        ElseIf (X < 0 And Y < 0 And Z > 0) Then
            C = C + 180
        ElseIf (X < 0 And Y = 0 And Z < 0) Then
            C = C + 180
        ElseIf (X < 0 And Y = 0 And Z = 0) Then
            C = C + 180
        ElseIf (X < 0 And Y = 0 And Z > 0) Then
            C = C + 180
        ElseIf (X < 0 And Y > 0 And Z < 0) Then
            C = C + 180
        ElseIf (X < 0 And Y > 0 And Z = 0) Then
            C = 180
        ElseIf (X < 0 And Y > 0 And Z > 0) Then
            C = C + 180
        ElseIf (X = 0 And Y < 0 And Z < 0) Then
            ' With no cos C part, C is set directly from the sign of the sin C part: 90 or 270.
            ' When both parts are zero, the beam is vertical and C is set to 0.
            C = 270
        ElseIf (X = 0 And Y < 0 And Z = 0) Then
            C = 0
        ElseIf (X = 0 And Y < 0 And Z > 0) Then
            C = 90
        ElseIf (X = 0 And Y = 0 And Z < 0) Then
            C = 270
        ElseIf (X = 0 And Y = 0 And Z = 0) Then
            ''no correction no zero check done before
        ElseIf (X = 0 And Y = 0 And Z > 0) Then
            C = 90
        ElseIf (X = 0 And Y > 0 And Z < 0) Then
            C = 270
        ElseIf (X = 0 And Y > 0 And Z = 0) Then
            C = 0
        ElseIf (X = 0 And Y > 0 And Z > 0) Then
            C = 90
        ElseIf (X > 0 And Y < 0 And Z < 0) Then
            ' A positive cos part with a negative sin part gives a negative Atan result, lifted
            ' into 270..360.
            C += 360
        ElseIf (X > 0 And Y < 0 And Z = 0) Then
        ElseIf (X > 0 And Y < 0 And Z > 0) Then
            '' no correction
        ElseIf (X > 0 And Y = 0 And Z < 0) Then
            C += 360
        ElseIf (X > 0 And Y = 0 And Z = 0) Then
            ''No correction  
        ElseIf (X > 0 And Y = 0 And Z > 0) Then
            ''' no correction to do 
        ElseIf (X > 0 And Y > 0 And Z < 0) Then
            C += 360
        ElseIf (X > 0 And Y > 0 And Z = 0) Then
        ElseIf (X > 0 And Y > 0 And Z > 0) Then
            'no correction 
        End If
        ' Folds the two out-of-range values that the branches can leave back onto 270 and 90.
        If (C = 450) Then
            C = 270
        End If
        If (C = -90) Then
            C = 90
        End If
        Dim corrected_angles() As Double = {C, G}
        Return corrected_angles
    End Function

#Region "DataCleaning"
    ''' <summary>
    ''' Restores zero intensities and copies points into a table with columns H, V, I. It adds
    ''' mirrored copies of points near both poles and ±360 copies of points near the C ends. This
    ''' lets calcIntDistrBetweenHsRange find neighbours beyond gamma 0/180 and C 0/360.
    ''' </summary>
    Private Sub correct_zero_intensities()
        Dim T_IntDistr_copy As New DataTable
        T_IntDistr_copy.Columns.Add("H", GetType(Double))
        T_IntDistr_copy.Columns.Add("V", GetType(Double))
        T_IntDistr_copy.Columns.Add("I", GetType(Double))
        Dim rowindex As Integer
        For rowindex = 0 To T_IntDistr_DataTable.Rows.Count - 1
            ' Exact comparison with the marker. Only values that come back as exactly 999999999
            ' are reset.
            If T_IntDistr_DataTable.Rows(rowindex)(2) = zero_int Then
                T_IntDistr_DataTable.Rows(rowindex)(2) = 0
            End If
            T_IntDistr_copy.Rows.Add(T_IntDistr_DataTable.Rows(rowindex)(0), T_IntDistr_DataTable.Rows(rowindex)(1), T_IntDistr_DataTable.Rows(rowindex)(2))
            'detect if added degrees has to be negative for vertical component 
            If T_IntDistr_DataTable.Rows(rowindex)(1) <= T_VerticalAngles(V_LIMIT_MAX_DISTANCE_INDEXOF) Then
                Dim H_value = T_IntDistr_DataTable.Rows(rowindex)(0)
                ' C=180 falls into this branch and becomes 360; C=360 falls into the next one and
                ' becomes 180. C outside 0..360 gets no copy.
                If H_value = 0 OrElse (H_value >= 0 AndAlso H_value <= 180) Then
                    T_IntDistr_copy.Rows.Add(Math.Round(T_IntDistr_DataTable.Rows(rowindex)(0), 1) + 180, -1 * Math.Round(T_IntDistr_DataTable.Rows(rowindex)(1), 1), T_IntDistr_DataTable.Rows(rowindex)(2))
                ElseIf H_value = 180 OrElse (H_value >= 180 AndAlso H_value <= 360) OrElse H_value = 360 Then
                    T_IntDistr_copy.Rows.Add(Math.Round(T_IntDistr_DataTable.Rows(rowindex)(0), 1) - 180, -1 * Math.Round(T_IntDistr_DataTable.Rows(rowindex)(1), 1), T_IntDistr_DataTable.Rows(rowindex)(2))
                End If
            End If
            ' Near gamma 180 the copy gets 360 - gamma. Example: (30, 170, I) adds (210, 190, I).
            ' If the window is 90° or more, a point can get both copies.
            If T_IntDistr_DataTable.Rows(rowindex)(1) >= (180 - T_VerticalAngles(V_LIMIT_MAX_DISTANCE_INDEXOF)) Then
                Dim H_value = T_IntDistr_DataTable.Rows(rowindex)(0)
                If H_value = 0 OrElse (H_value >= 0 AndAlso H_value <= 180) Then
                    T_IntDistr_copy.Rows.Add(Math.Round(T_IntDistr_DataTable.Rows(rowindex)(0), 1) + 180, 360 - Math.Round(T_IntDistr_DataTable.Rows(rowindex)(1), 1), T_IntDistr_DataTable.Rows(rowindex)(2))
                ElseIf H_value = 180 OrElse (H_value >= 180 AndAlso H_value <= 360) OrElse H_value = 360 Then
                    T_IntDistr_copy.Rows.Add(Math.Round(T_IntDistr_DataTable.Rows(rowindex)(0), 1) - 180, 360 - Math.Round(T_IntDistr_DataTable.Rows(rowindex)(1), 1), T_IntDistr_DataTable.Rows(rowindex)(2))
                End If
            End If
        Next
        ' VB evaluates the loop end once, so rows added here are not visited again and no copy is
        ' wrapped twice.
        For rowindex = 0 To T_IntDistr_copy.Rows.Count - 1
            ' With C steps of 15° and index 5, T_HorizontalAngles(4)=60, so points with C ≤ 60 are
            ' copied to C+360. At least two horizontal angles are needed for these indexes to
            ' exist.
            If T_IntDistr_copy.Rows(rowindex)(0) <= T_HorizontalAngles(H_LIMIT_MAX_DISTANCE_INDEXOF - 1) Then
                T_IntDistr_copy.Rows.Add(Math.Round(T_IntDistr_copy.Rows(rowindex)(0) + 360, 1), Math.Round(T_IntDistr_copy.Rows(rowindex)(1), 1), T_IntDistr_copy.Rows(rowindex)(2))
            End If
            ' With 24 C angles (0..345), T_HorizontalAngles(19)=285, so points with C ≥ 285 are
            ' copied to C-360.
            If T_IntDistr_copy.Rows(rowindex)(0) >= T_HorizontalAngles(T_HorizontalAngles.Length - H_LIMIT_MAX_DISTANCE_INDEXOF) Then
                T_IntDistr_copy.Rows.Add(Math.Round(T_IntDistr_copy.Rows(rowindex)(0) - 360, 1), Math.Round(T_IntDistr_copy.Rows(rowindex)(1), 1), T_IntDistr_copy.Rows(rowindex)(2))
            End If
        Next
        ' The old point table is emptied, and the property then points to the padded copy.
        T_IntDistr_DataTable.Clear()
        T_IntDistr_DataTable = T_IntDistr_copy
    End Sub

#End Region

#Region "prepare_tables"

    Private Sub Create_Transformed_HorizontalAngles()
        ' The same array instance as O_HorizontalAngles. The window index is then clamped to the
        ' last valid index.
        T_HorizontalAngles = O_HorizontalAngles  'copy horizontal angles
        '************************detect IndexValue defined Limit
        H_LIMIT_MAX_DISTANCE_INDEXOF = getIndexOfMaximumDistance(T_HorizontalAngles, H_LIMIT_MAX_DISTANCE_INDEXOF)
    End Sub
    Private Sub Create_Transformed_VerticalAngles()
        T_VerticalAngles = O_VerticalAngles 'copy vertical angles
        ' Same instance as O_VerticalAngles; the gamma window index is clamped the same way.
        V_LIMIT_MAX_DISTANCE_INDEXOF = getIndexOfMaximumDistance(T_VerticalAngles, V_LIMIT_MAX_DISTANCE_INDEXOF)
    End Sub
    Private Sub save_measured_elapsed_time(ByVal file_content As String)
        ' File.Create replaces any existing file at this path.
        Dim path As String = "c:\temp\calc_result.txt"
        Dim FileStream As System.IO.FileStream = System.IO.File.Create(path)
        Dim content As Byte() = New System.Text.UTF8Encoding(True).GetBytes(file_content)
        FileStream.Write(content, 0, content.Length)
        FileStream.Close()
    End Sub
#End Region

#Region "angles_calculation"

    Private Sub calcIntDistrBetweenC0_C90()
        ' Both bounding indexes are inclusive, so the C90, C180 and C270 columns are each computed
        ' by the two threads on either side.
        calcIntDistrBetweenHsRange(DistributionFunctions.getTableAngleIndexOf(T_HorizontalAngles, 0), DistributionFunctions.getTableAngleIndexOf(T_HorizontalAngles, 90))
    End Sub
    Private Sub calcIntDistrBetweenC90_C180()
        calcIntDistrBetweenHsRange(DistributionFunctions.getTableAngleIndexOf(T_HorizontalAngles, 90), DistributionFunctions.getTableAngleIndexOf(T_HorizontalAngles, 180))
    End Sub
    Private Sub calcIntDistrBetweenC180_C270()
        calcIntDistrBetweenHsRange(DistributionFunctions.getTableAngleIndexOf(T_HorizontalAngles, 180), DistributionFunctions.getTableAngleIndexOf(T_HorizontalAngles, 270))
    End Sub
    Private Sub calcIntDistrBetweenC270_C360()
        calcIntDistrBetweenHsRange(DistributionFunctions.getTableAngleIndexOf(T_HorizontalAngles, 270), DistributionFunctions.getTableAngleIndexOf(T_HorizontalAngles, 360))
    End Sub

    ''' <summary>
    ''' Adds pole points, sorts the points by H then V, fills T_IntDistr with -1, and interpolates
    ''' each C quadrant on its own thread. It waits for all four threads, then writes V0 and V180
    ''' into the first and last gamma columns.
    ''' </summary>
    Private Sub create_IntDistr3()
        '***********************add static values 0 and 180 for measured V0 and V180 values
        addValueForV0_V180()
        '************************sortView (H and V values)
        Dim dataview As DataView = T_IntDistr_DataTable.DefaultView
        ' The scan in calcIntDistrBetweenHsRange skips, stops and resumes by position, so it needs
        ' points in ascending H, then V order.
        dataview.Sort = "H ASC, V ASC"
        T_IntDistr_DataTable = dataview.ToTable
        ' A new array on each call. -1 marks cells that interpolation has not filled.
        ReDim T_IntDistr(0 To T_HorizontalAngles.Length - 1, 0 To T_VerticalAngles.Length - 1) 'create with values -1 the measured intensity table
        For index_H = 0 To T_IntDistr.GetUpperBound(0)
            For index_V = 0 To T_IntDistr.GetUpperBound(1)
                T_IntDistr(index_H, index_V) = -1
            Next
        Next

        ' The threads share T_IntDistr_DataTable and the Interpolation instance for reading, and
        ' write to T_IntDistr on their own C indexes.
        Dim new_thread As New Thread(AddressOf calcIntDistrBetweenC0_C90)
        Dim new_thread2 As New Thread(AddressOf calcIntDistrBetweenC90_C180)
        Dim new_thread3 As New Thread(AddressOf calcIntDistrBetweenC180_C270)
        Dim new_thread4 As New Thread(AddressOf calcIntDistrBetweenC270_C360)
        new_thread.Start()
        new_thread2.Start()
        new_thread3.Start()
        new_thread4.Start()
        ' Returns only when all four threads have finished.
        While new_thread.IsAlive Or new_thread2.IsAlive Or new_thread3.IsAlive Or new_thread4.IsAlive

        End While

        new_thread.Abort()
        new_thread2.Abort()
        new_thread3.Abort()
        new_thread4.Abort()


        '************************************************************************************************************************
        'for G0 and Gmax

        For h_index = 0 To T_HorizontalAngles.Length - 1
            ' Overwrites whatever interpolation produced at the first and last gamma index,
            ' treating them as gamma 0 and 180. V0 and V180 must be set before transformXYZtoCG;
            ' both default to 0.
            T_IntDistr(h_index, 0) = Math.Round(V0, 2)
            T_IntDistr(h_index, T_VerticalAngles.Length - 1) = Math.Round(V180, 2)
        Next
    End Sub
    ''' <summary>
    ''' For each grid cell in the C index range, finds the nearest point in each of four directions:
    ''' H≤/V≤, H&lt;/V≥, H&gt;/V≤ and H&gt;/V≥. It interpolates along V on the left pair and on the
    ''' right pair, moves each pair to its H at the target V, and then interpolates along H.
    ''' </summary>
    Private Sub calcIntDistrBetweenHsRange(ByVal H_start As Integer, ByVal H_end As Integer)
        Dim additionalVcheck As Boolean = False
        Dim linearIntVmin As Double
        Dim linearIntVmax As Double
        Dim Vmin As Double
        Dim intermeditateVmin As Double
        Dim intermeditateVmax As Double
        Dim Vmax As Double
        Dim linearIntHmin As Double
        Dim linearIntHmax As Double
        Dim Hmin As Double
        Dim Hmax As Double
        Dim IntMin As Double
        Dim scanStartRow As Integer = 0
        Dim target_H_value As Double
        Dim target_V_value As Double

        Dim file_content As String = ""
        ' Layout {H, V, intensity, distance}. The large distance means no point has been found
        ' yet, and any real distance replaces it.
        Dim corner_ent() As Double = {0, 0, 0, 999999999999999}
        Dim corner_one() As Double = {0, 0, 0, 999999999999999}
        Dim corner_two() As Double = {0, 0, 0, 999999999999999}
        Dim corner_three() As Double = {0, 0, 0, 999999999999999}
        Dim pythagorasDist As Double = 0.0
        Dim ent_corners_H(,) As Double = {}
        ' Copies the sorted table into a plain array, keeping its row order.
        ReDim ent_corners_H(0 To T_IntDistr_DataTable.Rows.Count - 1, 0 To 2)
        For index = 0 To T_IntDistr_DataTable.Rows.Count - 1
            ent_corners_H(index, 0) = T_IntDistr_DataTable.Rows(index)(0)
            ent_corners_H(index, 1) = T_IntDistr_DataTable.Rows(index)(1)
            ent_corners_H(index, 2) = T_IntDistr_DataTable.Rows(index)(2)
        Next
        Dim Hmin_H_index As Double = 0.0
        Dim Hmax_H_index As Double = 0.0
        Dim Vmin_V_index As Double = 0.0
        Dim Vmax_V_index As Double = 0.0
        For H_linker_wert = H_start To H_end  'index_H    
            ' C window: target C ± the angle at H_LIMIT_MAX_DISTANCE_INDEXOF.
            Hmin_H_index = T_HorizontalAngles(H_linker_wert) - (T_HorizontalAngles(H_LIMIT_MAX_DISTANCE_INDEXOF))
            Hmax_H_index = T_HorizontalAngles(H_linker_wert) + (T_HorizontalAngles(H_LIMIT_MAX_DISTANCE_INDEXOF))
            target_H_value = T_HorizontalAngles(H_linker_wert)
            For V_linker_wert = 0 To T_VerticalAngles.Length - 1 ' index_V            
                ' Gamma window: target gamma ± the angle at V_LIMIT_MAX_DISTANCE_INDEXOF.
                Vmin_V_index = T_VerticalAngles(V_linker_wert) - (T_VerticalAngles(V_LIMIT_MAX_DISTANCE_INDEXOF))
                Vmax_V_index = T_VerticalAngles(V_linker_wert) + (T_VerticalAngles(V_LIMIT_MAX_DISTANCE_INDEXOF))

                target_V_value = T_VerticalAngles(V_linker_wert)
                ' The start row changes only once per call, because additionalVcheck is never
                ' reset. Every later scan in this call starts from that row.
                For ind = scanStartRow To ent_corners_H.GetUpperBound(0)
                    Hmin = ent_corners_H(ind, 0)
                    Vmin = ent_corners_H(ind, 1)
                    ' Skips points that lie both before the C window and below the gamma window.
                    If (Vmin < Vmin_V_index And Hmin < Hmin_H_index) Then
                        Continue For
                    End If
                    ' Stops the scan once a point lies past both windows.
                    If (Vmin > Vmax_V_index And Hmin > Hmax_H_index) Then
                        Exit For
                    End If
                    If (Vmin >= Vmax_V_index And Hmin >= Hmin_H_index) And additionalVcheck = False Then
                        scanStartRow = ind
                        additionalVcheck = True
                    End If
                    'use second & third (v) 
                    If (Hmin = target_H_value And Vmin = target_V_value) Then
                        ' An exact match copies the intensity. Since rows are sorted by H
                        ' ascending, no point with H above the target has been seen yet, so
                        ' corner_two and corner_three still hold the large distance. The check
                        ' below therefore leaves this value in place.
                        T_IntDistr(H_linker_wert, V_linker_wert) = ent_corners_H(ind, 2)
                        Exit For
                    End If
                    ' Distance in degree space, mixing C and gamma differences with equal weight.
                    pythagorasDist = Math.Sqrt((target_H_value - Hmin) ^ 2 + (target_V_value - Vmin) ^ 2)
                    ' A point with V equal to the target can qualify for two corners on the same
                    ' side. A point with H equal to the target only qualifies for corner_ent.
                    If (Hmin <= target_H_value And Vmin <= target_V_value) Then
                        If pythagorasDist < corner_ent(3) Then
                            corner_ent = {ent_corners_H(ind, 0), ent_corners_H(ind, 1), ent_corners_H(ind, 2), pythagorasDist}
                        End If
                    End If
                    If (Hmin < target_H_value And Vmin >= target_V_value) Then
                        If pythagorasDist < corner_one(3) Then
                            corner_one = {ent_corners_H(ind, 0), ent_corners_H(ind, 1), ent_corners_H(ind, 2), pythagorasDist}
                        End If
                    End If
                    If (Hmin > target_H_value And Vmin <= target_V_value) Then
                        If pythagorasDist < corner_two(3) Then
                            corner_two = {ent_corners_H(ind, 0), ent_corners_H(ind, 1), ent_corners_H(ind, 2), pythagorasDist}
                        End If
                    End If
                    If (Hmin > target_H_value And Vmin >= target_V_value) Then
                        If pythagorasDist < corner_three(3) Then
                            corner_three = {ent_corners_H(ind, 0), ent_corners_H(ind, 1), ent_corners_H(ind, 2), pythagorasDist}
                        End If
                    End If
                Next
                ' If any corner is still empty, the cell keeps its earlier value, -1 after
                ' create_IntDistr3 fills the grid.
                If corner_ent(3) = 999999999999999 Or corner_one(3) = 999999999999999 Or corner_two(3) = 999999999999999 Or corner_three(3) = 999999999999999 Then
                Else
                    'interpolate vertical target value 
                    linearIntVmin = Interpolation.Linear(target_V_value, corner_ent(1), corner_ent(2), corner_one(1), corner_one(2))
                    ' Interpolation.Linear receives the target V and the (V, intensity) pairs of
                    ' the right corners, as it did for the left corners above.
                    linearIntVmax = Interpolation.Linear(target_V_value, corner_two(1), corner_two(2), corner_three(1), corner_three(2))
                    'get linear horizontal corner
                    'm-angle
                    intermeditateVmin = Math.Atan2(corner_one(1) - corner_ent(1), (corner_one(0) - corner_ent(0)))
                    'mx 
                    If intermeditateVmin = 0.0 Then
                        ' Atan2(ΔV, ΔH) is the slope angle of the line through the left corners.
                        ' Dividing the target's V offset by its tangent gives the H offset at the
                        ' target V. Example: (30,10) and (45,20) with target V 15 gives 5/(10/15)
                        ' = 7.5, so IntMin = 37.5.
                        Hmin = 0.0
                    End If
                    If intermeditateVmin <> 0.0 Then
                        Hmin = (target_V_value - corner_ent(1)) / Math.Tan((intermeditateVmin))
                    End If
                    'to coplanar value
                    IntMin = corner_ent(0) + Hmin
                    'calculate triangle height
                    intermeditateVmax = Math.Atan2(corner_three(1) - corner_two(1), (corner_three(0) - corner_two(0)))
                    If intermeditateVmax = 0.0 Then
                        ' When both right corners have the same V and the second has the larger or
                        ' same H, Atan2 is 0 and the right H is corner_two's H.
                        Hmax = 0.0
                    End If
                    If (intermeditateVmax <> 0.0) Then
                        Hmax = (target_V_value - corner_two(1)) / Math.Tan((intermeditateVmax))
                    End If
                    ' Converts the offset into an absolute C value for the right side.
                    Hmax = corner_two(0) + Hmax
                    ' Interpolates along C between the left line at IntMin and the right line at
                    ' Hmax, then rounds to 0.1.
                    T_IntDistr(H_linker_wert, V_linker_wert) = Interpolation.Linear(target_H_value, IntMin, linearIntVmin, Hmax, linearIntVmax)
                    T_IntDistr(H_linker_wert, V_linker_wert) = Math.Round(T_IntDistr(H_linker_wert, V_linker_wert), 1)
                End If
                'alle Werte reset
                IntMin = 0.0
                linearIntVmin = 0.0
                linearIntVmax = 0.0
                Vmin = 0.0
                intermeditateVmin = 0.0
                intermeditateVmax = 0.0
                Vmax = 0.0
                linearIntHmin = 0.0
                linearIntHmax = 0.0
                Hmin = 0.0
                Hmax = 0.0
                ' The corners must be reset for each cell, or a nearer corner from the previous
                ' cell would win the distance test.
                corner_ent = {0, 0, 0, 999999999999999}
                corner_one = {0, 0, 0, 999999999999999}
                corner_two = {0, 0, 0, 999999999999999}
                corner_three = {0, 0, 0, 999999999999999}
            Next
        Next
    End Sub
    Private Sub calc_G0_and_G180_value_3()
        ' An array assignment copies the reference, so T_IntDistr_copy and T_IntDistr are the same
        ' array. The writes below change it, and the final assignment returns the same instance.
        Dim T_IntDistr_copy As Double(,) = T_IntDistr 'copy & back
        Dim G0_values(0 To T_HorizontalAngles.Length - 1) As Double
        Dim G180_values(0 To T_HorizontalAngles.Length - 1) As Double
        Dim G0_value As Double = 0.0
        Dim G180_value As Double = 0.0
        For rowindex = 0 To T_HorizontalAngles.Length - 1
            G0_values(rowindex) = T_IntDistr(rowindex, 0)
        Next
        G0_value = G0_values.Max()
        For rowindex = 0 To T_HorizontalAngles.Length - 2
            ' Reads the second-to-last gamma column for all but the last C row. The unfilled last
            ' slot keeps its default 0 and is included in Max.
            G180_values(rowindex) = T_IntDistr(rowindex, T_VerticalAngles.Length - 2)
        Next
        G180_value = G180_values.Max()
        For rowindex = 0 To T_HorizontalAngles.Length - 1
            T_IntDistr(rowindex, 0) = G0_value
            T_IntDistr(rowindex, T_VerticalAngles.Length - 1) = G180_value
        Next
        T_IntDistr = T_IntDistr_copy 'copy & back
    End Sub
    Private Sub addValueForV0_V180()
        For HH = 0 To T_HorizontalAngles.Length - 1
            ' Pole points at gamma 0 and 180 for each grid C. They are added after padding, so
            ' they are neither mirrored nor wrapped.
            T_IntDistr_DataTable.Rows.Add(T_HorizontalAngles(HH), 0, V0)
            T_IntDistr_DataTable.Rows.Add(T_HorizontalAngles(HH), 180, V180)
        Next
    End Sub
#End Region
    Private _V0 As Double = 0.0
    Private _V180 As Double = 0.0
    Property V0 As Double
        Get
            ' Stored and returned to two decimals; setting 12.3456 reads back 12.35.
            Return Math.Round(_V0, 2)
        End Get
        Set(value As Double)
            _V0 = Math.Round(value, 2)
        End Set
    End Property
    Property V180 As Double
        Get
            Return Math.Round(_V180, 2)
        End Get
        Set(value As Double)
            _V180 = Math.Round(value, 2)
        End Set
    End Property
    Private Function getIndexOfMaximumDistance(ByVal arr() As Double, ByVal val As Double) As Integer
        ' Returns val clamped to the last valid index. Example: val 15 gives 15 with 37 angles and
        ' 9 with 10 angles. An empty array gives -1, and because val always comes from the integer
        ' fields, the Else branch is never reached.
        If arr.Length - 1 <= val Then
            Return arr.Length - 1
        ElseIf arr.Length - 1 > val Then
            Return val
        Else
            Return -1
        End If
    End Function

#Region "IDisposable Support"
    ''' <summary>
    ''' Dispose only sets this flag; no resources are released.
    ''' </summary>
    Private disposedValue As Boolean ' Dient zur Erkennung redundanter Aufrufe.

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
            Me.disposedValue = True
        End If
    End Sub

    ' Dieser Code wird von Visual Basic hinzugefügt, um das Dispose-Muster richtig zu implementieren.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie Bereinigungscode oben in der Überladung von Dispose(disposing As Boolean) ein.
        Dispose(True)
        ' There is no finalizer, so this call only has an effect for derived classes that add one.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
