Imports OpenTK
Imports OpenTK.Graphics
''' <summary>
''' Completes a partial photometric dataset by mirroring its angles and intensities into full 0–360°
''' horizontal and 0–180° vertical coverage. The two get_ functions turn raw angle lists into
''' numeric symmetry codes. The Symmetrize_ functions branch on GlobalVariables.Original_HType and
''' Original_VType rather than on their arguments, so those globals must already hold the matching
''' codes. For horizontal code 3, Symmetrize_HorizontalAngles must run before
''' Symmetrize_IntensityTable, because it records the index of 180° in shared state that the
''' intensity mirroring reads. All state is Shared, so calls are not independent of one another.
''' </summary>
Public Class Symmetrization

    ''' <summary>
    ''' Column of the symmetrized table where the first original vertical column lands. It is
    ''' nonzero only for vertical code 2, where the measured 90–180° data fills the upper half.
    ''' </summary>
    Private Shared VerticalStartIndex As Integer = 0
    ''' <summary>
    ''' Upper bound (not count) of the symmetrized vertical dimension, set by
    ''' Symmetrize_IntensityTable before any IntDistrSymmetrization function allocates with it.
    ''' </summary>
    Private Shared Symmetrized_VNumber As Integer = 0
    ''' <summary>
    ''' Upper bound of the symmetrized horizontal dimension; for example 24 for code 0 gives 25
    ''' rows, matching 0°, 15°, … 360°.
    ''' </summary>
    Private Shared Symmetrized_HNumber As Integer = 0
    ''' <summary>
    ''' Each intensity helper allocates a new array here and returns this same array, so a later
    ''' call replaces the reference and leaves the earlier result untouched.
    ''' </summary>
    Private Shared Symmetrized_IntDistrTable(,) As Double = {}

    ''' <summary>
    ''' Index of the last occurrence of each cardinal angle in the most recently scanned horizontal
    ''' list, or -1 if never seen. Nothing resets these, so values persist across calls. Only
    ''' H180_start_index is read, by the 90–270° helpers.
    ''' </summary>
    Private Shared H0_start_index As Integer = -1
    Private Shared H90_start_index As Integer = -1
    Private Shared H180_start_index As Integer = -1
    Private Shared H270_start_index As Integer = -1
    Private Shared H360_start_index As Integer = -1

#Region "Horizontal & Vertical axis symmetrization type"

    ''' <summary>
    ''' Classifies only by the last horizontal angle: 0→0, 90→1, 180→2, 270→3, 360→4. Any other last
    ''' value leaves the default 0, and an empty array throws from Last.
    ''' </summary>
    Public Shared Function get_O_HorizontalSymmetryType(ByVal O_HorizontalAngles() As Double)
        Dim HsymmetryType As Integer = Nothing

        Select Case O_HorizontalAngles.Last
            Case 0.0
                HsymmetryType = 0
            Case 90.0
                HsymmetryType = 1
            Case 180.0
                HsymmetryType = 2
            Case 270.0
                HsymmetryType = 3
            Case 360.0
                HsymmetryType = 4
        End Select

        Return HsymmetryType
    End Function

    ''' <summary>
    ''' Classifies by the first and last vertical angle: 0–90→0, 0–180→1, 90–180→2. Any other range
    ''' falls back to 0, the same code as 0–90.
    ''' </summary>
    Public Shared Function get_O_VerticalSymmetryType(ByVal O_VerticalAngles() As Double)
        Dim O_start = O_VerticalAngles.First
        Dim O_end = O_VerticalAngles.Last
        Dim VsymmetryType As Integer = Nothing

        If O_start = 0.0 And O_end = 90.0 Then
            VsymmetryType = 0
        ElseIf O_start = 0.0 And O_end = 180.0 Then
            VsymmetryType = 1
        ElseIf O_start = 90.0 And O_end = 180.0 Then
            VsymmetryType = 2
        End If

        Return VsymmetryType
    End Function

#End Region

#Region "Angles Symmetrization"

    ''' <summary>
    ''' Records where the cardinal angles sit, then picks the mirroring by
    ''' GlobalVariables.Original_HType. Code 0 ignores the input, and code 4 returns it unchanged.
    ''' </summary>
    Public Shared Function Symmetrize_HorizontalAngles(ByVal HorizontalAngles() As Double)

        Dim Symmetrized_HorizontalAngles() As Double = {}

        ' Exact Double equality is used, so an angle stored as 180.0000001 would not set
        ' H180_start_index.
        For I = 0 To HorizontalAngles.Length - 1
            Select Case HorizontalAngles(I)
                Case 0.0
                    H0_start_index = I
                Case 90.0
                    H90_start_index = I
                Case 180.0
                    H180_start_index = I
                Case 270.0
                    H270_start_index = I
                Case 360.0
                    H360_start_index = I
            End Select
        Next

        Select Case GlobalVariables.Original_HType
            Case 0
                Symmetrized_HorizontalAngles = HorizontalAnglesSymmetrize0_0(HorizontalAngles)

            Case 1
                Symmetrized_HorizontalAngles = HorizontalAnglesSymmetrize0_90(HorizontalAngles)

            Case 2
                Symmetrized_HorizontalAngles = HorizontalAnglesSymmetrize0_180(HorizontalAngles)

            Case 3
                Symmetrized_HorizontalAngles = HorizontalAnglesSymmetrize90_270(HorizontalAngles)

            Case 4
                Symmetrized_HorizontalAngles = HorizontalAngles
        End Select

        Return Symmetrized_HorizontalAngles
    End Function

    Private Shared Function HorizontalAnglesSymmetrize0_0(ByVal HorizontalAngles() As Double)

        Dim H_step As Integer = 15  'symmetrized angle step
        ' The input is ignored and a fixed 15° grid is built. 360 / 15 = 24 is the upper bound,
        ' giving 25 values 0, 15, … 360, which matches Symmetrized_HNumber = 24.
        Dim Symmetrized_HorizontalAngles((360 / H_step)) As Double
        For I = 0 To Symmetrized_HorizontalAngles.Length - 1
            Symmetrized_HorizontalAngles(I) = I * H_step
        Next

        HorizontalAnglesSymmetrize0_0 = Symmetrized_HorizontalAngles
    End Function

    ''' <summary>
    ''' Expects ascending 0…90°. With n = Length - 1 the output has 4n + 1 slots; e.g. 0, 45, 90 (n
    ''' = 2) yields 0, 45, 90, 135, 180, 225, 270, 315, 360. The 90° and 180° slots are each written
    ''' twice with the same value, which joins the quadrants without duplicates.
    ''' </summary>
    Private Shared Function HorizontalAnglesSymmetrize0_90(ByVal HorizontalAngles() As Double)

        '1st quadrant (0;90)
        Dim HorizAnglesNumber_4Quadrant As Integer = HorizontalAngles.Length - 1
        Dim Symmetrized_HorizontalAngles((HorizAnglesNumber_4Quadrant * 4)) As Double
        For I = 0 To HorizAnglesNumber_4Quadrant     '1st quadrant (0;90)
            Symmetrized_HorizontalAngles(I) = HorizontalAngles(I)
            Symmetrized_HorizontalAngles(HorizAnglesNumber_4Quadrant * 2 - I) = 180 - HorizontalAngles(I)  '2st quadrant (90;180)
            Symmetrized_HorizontalAngles(HorizAnglesNumber_4Quadrant * 2 + I) = 180 + HorizontalAngles(I)  '3st quadrant (180;270)
            Symmetrized_HorizontalAngles(HorizAnglesNumber_4Quadrant * 4 - I) = 360 - HorizontalAngles(I)  '4st quadrant (270;360)
        Next

        HorizontalAnglesSymmetrize0_90 = Symmetrized_HorizontalAngles
    End Function

    Private Shared Function HorizontalAnglesSymmetrize0_180(ByVal HorizontalAngles() As Double)

        Dim Hnumber_180 As Integer = HorizontalAngles.Length - 1
        Dim Hnumber_360 As Integer = Hnumber_180 * 2
        Dim Symmetrized_HorizontalAngles((Hnumber_360)) As Double
        For I = 0 To Hnumber_180     '(0;180)
            Symmetrized_HorizontalAngles(I) = HorizontalAngles(I)
            Symmetrized_HorizontalAngles(Hnumber_360 - I) = 360 - HorizontalAngles(I)  '(180;360)
        Next

        HorizontalAnglesSymmetrize0_180 = Symmetrized_HorizontalAngles
    End Function

    ''' <summary>
    ''' Expects ascending 90…270° with 180° at index k = H180_start_index, which only
    ''' Symmetrize_HorizontalAngles sets, so it must have scanned this same list. Each input angle
    ''' keeps its value and moves to slot k + I, and its mirror image fills the other half.
    ''' </summary>
    Private Shared Function HorizontalAnglesSymmetrize90_270(ByVal O_HorizontalAngles() As Double)

        Dim Hnumber_180 As Integer = O_HorizontalAngles.Length - 1
        Dim Hnumber_360 As Integer = Hnumber_180 * 2
        Dim Symmetrized_HorizontalAngles(Hnumber_360) As Double

        For I = 0 To Hnumber_180
            ' Angles up to 180 reflect about 90° into slot k - I; e.g. 90, 180, 270 (k = 1) puts
            ' 90 in slot 1 and 0 in slot 0.
            If O_HorizontalAngles(I) <= 180 Then
                Symmetrized_HorizontalAngles(H180_start_index + I) = O_HorizontalAngles(I)  '2st quadrant (90;180)
                Symmetrized_HorizontalAngles(H180_start_index - I) = 180 - O_HorizontalAngles(I)
            End If
            ' Angles above 180 reflect about 270° as 540 - a; in the same example 270 maps to
            ' itself in slot 3.
            If O_HorizontalAngles(I) > 180 Then
                Symmetrized_HorizontalAngles(H180_start_index + I) = O_HorizontalAngles(I)
                Symmetrized_HorizontalAngles(Hnumber_360 + H180_start_index - I) = 540 - O_HorizontalAngles(I)
            End If
        Next
        ' In the example 90, 180, 270 the loop fills only slots 0–3, so the closing 360° is set
        ' here.
        Symmetrized_HorizontalAngles(Hnumber_360) = 360
        HorizontalAnglesSymmetrize90_270 = Symmetrized_HorizontalAngles

    End Function


    ''' <summary>
    ''' Branches on GlobalVariables.Original_VType, not on the angles. Code 1 (already 0–180°)
    ''' returns the same array, and an unlisted code returns an empty array.
    ''' </summary>
    Public Shared Function Symmetrize_VerticalAngles(ByVal VerticalAngles() As Double)
        Dim Simmetrized_VerticalAngles() As Double = {}

        Select Case GlobalVariables.Original_VType
            Case 0
                Simmetrized_VerticalAngles = VerticalAnglesSymmetrize0_90(VerticalAngles)

            Case 1
                Simmetrized_VerticalAngles = VerticalAngles

            Case 2
                Simmetrized_VerticalAngles = VerticalAnglesSymmetrize90_180(VerticalAngles)
        End Select

        Return Simmetrized_VerticalAngles
    End Function

    ''' <summary>
    ''' Appends 90 + a for each angle rather than mirroring, so the upper half repeats the lower
    ''' half's spacing. For example, 0, 45, 90 gives 0, 45, 90, 135, 180, with slot n written by
    ''' both I = n and I = 0.
    ''' </summary>
    Private Shared Function VerticalAnglesSymmetrize0_90(ByVal VerticalAngles() As Double)
        Dim Symmetrized_VerticalAngles((VerticalAngles.Length - 1) * 2) As Double

        For I = 0 To VerticalAngles.Length - 1
            Symmetrized_VerticalAngles(I) = VerticalAngles(I)
            Symmetrized_VerticalAngles((VerticalAngles.Length - 1) + I) = 90 + VerticalAngles(I)
        Next

        VerticalAnglesSymmetrize0_90 = Symmetrized_VerticalAngles
    End Function

    ''' <summary>
    ''' Mirrors about 90°: the original angles fill the upper half from slot n, and 180 - a fills
    ''' downward. For example, 90, 135, 180 gives 0, 45, 90, 135, 180.
    ''' </summary>
    Private Shared Function VerticalAnglesSymmetrize90_180(ByVal VerticalAngles() As Double)
        Dim Symmetrized_VerticalAngles((VerticalAngles.Length - 1) * 2) As Double

        For I = 0 To VerticalAngles.Length - 1
            Symmetrized_VerticalAngles((VerticalAngles.Length - 1) + I) = VerticalAngles(I)
            Symmetrized_VerticalAngles((VerticalAngles.Length - 1) - I) = 180 - VerticalAngles(I)
        Next

        VerticalAnglesSymmetrize90_180 = Symmetrized_VerticalAngles
    End Function


#End Region

#Region "Intensity Symmetrization"

    ''' <summary>
    ''' Sizes the result from the input's upper bounds (dimension 0 = horizontal planes, 1 =
    ''' vertical angles) and the global codes, storing the sizes in shared fields that the helpers
    ''' read.
    ''' </summary>
    Public Shared Function Symmetrize_IntensityTable(ByVal IntensityTable(,) As Double)

        Dim O_HnumberIndex As Integer = IntensityTable.GetUpperBound(0)
        Dim O_VnumberIndex As Integer = IntensityTable.GetUpperBound(1)

        ' For codes 0 and 2 the vertical upper bound doubles; e.g. 10 measured columns (bound 9)
        ' become bound 18. Only the original columns are copied later, at VerticalStartIndex + J,
        ' so the other half keeps the zeros of the new array.
        Select Case GlobalVariables.Original_VType
            Case 0
                Symmetrized_VNumber = (O_VnumberIndex * 2)
                VerticalStartIndex = 0
            Case 1
                Symmetrized_VNumber = O_VnumberIndex
                VerticalStartIndex = 0
            Case 2
                Symmetrized_VNumber = (O_VnumberIndex * 2)
                ' 2 × bound / 2 is exact, so the start equals the original bound: with bound 9,
                ' the measured 90–180° columns fill columns 9…18.
                VerticalStartIndex = Symmetrized_VNumber / 2
        End Select

        Select Case GlobalVariables.Original_HType
            Case 0
                ' Fixed to match the 25-angle 15° grid from HorizontalAnglesSymmetrize0_0.
                Symmetrized_HNumber = 24

                Symmetrized_IntDistrTable = IntDistrSymmetrization0_0(IntensityTable)

            Case 1
                ' Uses the same 4n upper bound as HorizontalAnglesSymmetrize0_90, so the rows line
                ' up with the symmetrized angles.
                Symmetrized_HNumber = O_HnumberIndex * 4

                Symmetrized_IntDistrTable = IntDistrSymmetrization0_90(IntensityTable)

            Case 2
                Symmetrized_HNumber = O_HnumberIndex * 2

                Symmetrized_IntDistrTable = IntDistrSymmetrization0_180(IntensityTable)

            Case 3
                Symmetrized_HNumber = O_HnumberIndex * 2

                Symmetrized_IntDistrTable = IntDistrSymmetrization90_270(IntensityTable)

            Case 4
                Symmetrized_HNumber = O_HnumberIndex

                Symmetrized_IntDistrTable = IntDistrSymmetrization0_360(IntensityTable)
        End Select
        Return (Symmetrized_IntDistrTable)
    End Function

    ''' <summary>
    ''' Copies the single row 0 into every one of the 25 rows, so every horizontal plane gets the
    ''' same curve.
    ''' </summary>
    Private Shared Function IntDistrSymmetrization0_0(ByVal Original_IntensityTable(,) As Double)
        'Original_IntensityTable=1 row a lot of columns
        'Allocate new array for Symmetrized arrays
        Symmetrized_IntDistrTable = New Double(Symmetrized_HNumber, Symmetrized_VNumber) {}

        For I = 0 To Symmetrized_HNumber
            For J = 0 To Original_IntensityTable.GetUpperBound(1)
                Symmetrized_IntDistrTable(I, VerticalStartIndex + J) = Original_IntensityTable(0, J)
            Next
        Next

        IntDistrSymmetrization0_0 = Symmetrized_IntDistrTable
    End Function

    Private Shared Function IntDistrSymmetrization0_90(ByVal Original_IntensityTable(,) As Double)
        'Original_IntensityTable=1+ row a lot of columns
        'Allocate new array for Symmetrized arrays
        Symmetrized_IntDistrTable = New Double(Symmetrized_HNumber, Symmetrized_VNumber) {}
        Dim H_endIndex As Integer = Original_IntensityTable.GetUpperBound(0)
        Dim V_endIndex As Integer = Original_IntensityTable.GetUpperBound(1)
        For I = 0 To H_endIndex
            For J = 0 To V_endIndex
                Symmetrized_IntDistrTable(I, VerticalStartIndex + J) = Original_IntensityTable(I, J)
                Symmetrized_IntDistrTable(H_endIndex * 2 - I, VerticalStartIndex + J) = Original_IntensityTable(I, J)
                Symmetrized_IntDistrTable(H_endIndex * 2 + I, VerticalStartIndex + J) = Original_IntensityTable(I, J)
                Symmetrized_IntDistrTable(H_endIndex * 4 - I, VerticalStartIndex + J) = Original_IntensityTable(I, J)
            Next
        Next
        IntDistrSymmetrization0_90 = Symmetrized_IntDistrTable
    End Function

    Private Shared Function IntDistrSymmetrization0_180(ByVal Original_IntensityTable(,) As Double)

        'Original_IntensityTable=1+row a lot of columns
        'Allocate new array for Symmetrized arrays
        Symmetrized_IntDistrTable = New Double(Symmetrized_HNumber, Symmetrized_VNumber) {}

        For I = 0 To Original_IntensityTable.GetUpperBound(0)
            For J = 0 To Original_IntensityTable.GetUpperBound(1)
                Symmetrized_IntDistrTable(I, VerticalStartIndex + J) = Original_IntensityTable(I, J)
                Symmetrized_IntDistrTable(Symmetrized_HNumber - I, VerticalStartIndex + J) = Original_IntensityTable(I, J)
            Next
        Next

        IntDistrSymmetrization0_180 = Symmetrized_IntDistrTable
    End Function

    ''' <summary>
    ''' Tests the row index against H180_start_index instead of the angle, which matches the angle
    ''' function's ≤180 test only when rows are in ascending angle order. Rows up to 180° mirror
    ''' about 90° into row k - I, and later rows mirror about 270°.
    ''' </summary>
    Private Shared Function IntDistrSymmetrization90_270(ByVal O_IntDistTable(,) As Double)
        Symmetrized_IntDistrTable = New Double(Symmetrized_HNumber, Symmetrized_VNumber) {}

        Dim H_endIndex As Integer = O_IntDistTable.GetUpperBound(0)
        Dim V_endIndex As Integer = O_IntDistTable.GetUpperBound(1)

        For I = 0 To H_endIndex
            For J = 0 To V_endIndex
                If I <= H180_start_index Then
                    Symmetrized_IntDistrTable(H180_start_index + I, VerticalStartIndex + J) = O_IntDistTable(I, J)
                    Symmetrized_IntDistrTable(H180_start_index - I, VerticalStartIndex + J) = O_IntDistTable(I, J)
                End If
                If I > H180_start_index Then
                    Symmetrized_IntDistrTable(H180_start_index + I, VerticalStartIndex + J) = O_IntDistTable(I, J)
                    Symmetrized_IntDistrTable(Symmetrized_HNumber + H180_start_index - I, VerticalStartIndex + J) = O_IntDistTable(I, J)
                End If
            Next
        Next

        ' Closes the circle by copying the 0° row into the 360° row, which the loop above never
        ' reaches, as in the angle version.
        For I = 0 To Symmetrized_IntDistrTable.GetUpperBound(1)
            Symmetrized_IntDistrTable(Symmetrized_HNumber, I) = Symmetrized_IntDistrTable(0, I)
        Next
        IntDistrSymmetrization90_270 = Symmetrized_IntDistrTable

    End Function

    ''' <summary>
    ''' The data is already full, so rows are copied unchanged and only the columns shift by
    ''' VerticalStartIndex.
    ''' </summary>
    Private Shared Function IntDistrSymmetrization0_360(ByVal Original_IntensityTable(,) As Double)
        Symmetrized_IntDistrTable = New Double(Symmetrized_HNumber, Symmetrized_VNumber) {}
        Dim H_endIndex As Integer = Original_IntensityTable.GetUpperBound(0)
        Dim V_endIndex As Integer = Original_IntensityTable.GetUpperBound(1)
        For I = 0 To H_endIndex
            For J = 0 To V_endIndex
                Symmetrized_IntDistrTable(I, VerticalStartIndex + J) = Original_IntensityTable(I, J)
            Next
        Next
        IntDistrSymmetrization0_360 = Symmetrized_IntDistrTable
    End Function

#End Region

End Class
