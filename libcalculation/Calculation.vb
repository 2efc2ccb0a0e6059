''' <summary>
''' Holds one luminaire's intensity table, its horizontal and vertical angle arrays and the
''' calculation window as shared state, which every calculation reads. Set the angle arrays and
''' O_IntDistr first: the Set_*AngleIndex setters look their angle up in the arrays as they stand at
''' that moment. O_IntDistr is indexed (horizontal index, vertical index), so its bounds must match
''' the two angle arrays.
''' </summary>
Public Class Calculation
    Implements IDisposable
    ''' <summary>
    ''' Used only by the two STEP5 resamplers to compute the value at each 5° target angle.
    ''' </summary>
    Private Interpolation As New CoreFunctions.Interpolations

    ''' <summary>
    ''' Horizontal angles in degrees, one per first-dimension row of O_IntDistr. The zonal constants
    ''' take differences between neighbours, so the calculations treat the array as ascending.
    ''' </summary>
    Private _O_HorizontalAngles() As Double = New Double() {}
    ''' <summary>
    ''' Vertical angles in degrees, one per second-dimension column of O_IntDistr.
    ''' </summary>
    Private _O_VerticalAngles() As Double = New Double() {}
    ''' <summary>
    ''' Intensity table as [horizontal index, vertical index]. Most methods multiply its values by
    ''' O_CandelaMultiplier, but FindMaxIntensity, GetAngleIdentifierTruthTable,
    ''' GetAdvancedAngleTable and GetAverageIntensityAtSpecialVerticalAngle read them unscaled.
    ''' </summary>
    Private _O_IntDistr(,) As Double = New Double(,) {}
    ''' <summary>
    ''' These four hold table indices stored as Double, not angles. ZonalLumenCalculator converts
    ''' them to Integer loop bounds. The default of 0 for both start and end leaves an empty window.
    ''' </summary>
    Private _Start_HorizontalAngleIndex As Double = 0
    Private _End_HorizontalAngleIndex As Double = 0
    Private _Start_VerticalAngleIndex As Double = 0
    Private _End_VerticalAngleIndex As Double = 0

    Private _O_HType As Integer = 0
    ''' <summary>
    ''' Selects which vertical band ZonalLumenCalculator and CalculateZonalLumens_ForAdvancedTable
    ''' set to zero: 0 for a 0–180° table, 2 for a 0–360° table. Any other value zeroes nothing.
    ''' </summary>
    Private _O_VType As Integer = 0

    ''' <summary>
    ''' Filled by TotalLumen before each run, so these reflect the angle arrays as of the last
    ''' TotalLumen call. Element 0 is always 0.
    ''' </summary>
    Private _ZonalConstans_Horizontal() As Double = New Double() {}
    Private _ZonalConstans_Vertical() As Double = New Double() {}

    ''' <summary>
    ''' Scale factor applied to raw table values. The default of 1 leaves them unchanged.
    ''' </summary>
    Private _O_CandelaMultiplier As Double = 1
    Public Property O_HorizontalAngles() As Double()
        Get
            Return _O_HorizontalAngles
        End Get
        Set(ByVal value As Double())
            _O_HorizontalAngles = value
        End Set
    End Property
    Public Property O_VerticalAngles() As Double()
        Get
            Return _O_VerticalAngles
        End Get
        Set(ByVal value As Double())
            _O_VerticalAngles = value
        End Set
    End Property
    Public Property O_IntDistr As Double(,)
        Get
            Return _O_IntDistr
        End Get
        Set(value As Double(,))
            _O_IntDistr = value
        End Set
    End Property
    ''' <summary>
    ''' The setter takes an angle, not an index, and stores that angle's position in
    ''' O_HorizontalAngles. If the angle is not found, the index becomes 0, the same as the first
    ''' row.
    ''' </summary>
    Public Property Set_Start_HorizontalAngleIndex As Double
        Get
            Return _Start_HorizontalAngleIndex
        End Get
        Set(value As Double)
            _Start_HorizontalAngleIndex = GetIndexInHorizontalAngleTable(value)
        End Set
    End Property
    Public Property Set_End_HorizontalAngleIndex As Double
        Get
            Return _End_HorizontalAngleIndex
        End Get
        Set(value As Double)
            _End_HorizontalAngleIndex = GetIndexInHorizontalAngleTable(value)
        End Set
    End Property
    ''' <summary>
    ''' Same angle-to-index lookup as the horizontal pair, made against O_VerticalAngles.
    ''' GetAdvancedZonalLumensTable overwrites the end index as a side effect.
    ''' </summary>
    Public Property Set_Start_VerticalAngleIndex As Double
        Get
            Return _Start_VerticalAngleIndex
        End Get
        Set(value As Double)
            _Start_VerticalAngleIndex = GetIndexInVerticalAngleTable(value)
        End Set
    End Property
    Public Property Set_End_VerticalAngleIndex As Double
        Get
            Return _End_VerticalAngleIndex
        End Get
        Set(value As Double)
            _End_VerticalAngleIndex = GetIndexInVerticalAngleTable(value)
        End Set
    End Property
    Public Property O_VType As Integer
        Get
            Return _O_VType
        End Get
        Set(value As Integer)
            _O_VType = value
        End Set
    End Property
    Public Property O_HType As Integer
        Get
            Return _O_HType
        End Get
        Set(value As Integer)
            _O_HType = value
        End Set
    End Property
    Public Property Set_ZonalConstans_Horizontal As Double()
        Get
            Return _ZonalConstans_Horizontal
        End Get
        Set(value As Double())
            _ZonalConstans_Horizontal = value
        End Set
    End Property
    Public Property Set_ZonalConstans_Vertical As Double()
        Get
            Return _ZonalConstans_Vertical
        End Get
        Set(value As Double())
            _ZonalConstans_Vertical = value
        End Set
    End Property
    Public Property O_CandelaMultiplier As Double
        Get
            Return _O_CandelaMultiplier
        End Get
        Set(value As Double)
            _O_CandelaMultiplier = value
        End Set
    End Property
    ''' <summary>
    ''' Computes total flux over the current start/end window: it rebuilds both zonal-constant
    ''' arrays, fills the zonal lumen grid and sums it. Cells outside the window stay 0, so a
    ''' default window of 0 to 0 returns 0.
    ''' </summary>
    Public Function TotalLumen()
        Dim CalculatedZonalLumens(O_HorizontalAngles.Length - 1, O_VerticalAngles.Length - 1) As Double
        Dim TotalLumenValue As Double = 0
        ' Both constant arrays must be rebuilt before ZonalLumenCalculator runs, because that
        ' method reads the cached Set_ZonalConstans_* arrays rather than computing them itself.
        CALCZonalConstansHorizontal()
        CALCZonalConstansVertical()
        CalculatedZonalLumens = ZonalLumenCalculator()
        TotalLumenValue = SumCALCULATEDZonalLumens(CalculatedZonalLumens)

        Return TotalLumenValue
    End Function


    Private Sub CALCZonalConstansHorizontal()


        Dim arr(O_HorizontalAngles.Length - 1) As Double

        For i = 1 To O_HorizontalAngles.Length - 1

            ' Azimuth step between neighbouring planes, in radians. For example, planes 0° and 5°
            ' give π·5/180 ≈ 0.0873.
            arr(i) = Math.PI * ((O_HorizontalAngles(i) / 180) - (O_HorizontalAngles(i - 1) / 180))

        Next

        Set_ZonalConstans_Horizontal = arr
    End Sub

    Private Sub CALCZonalConstansVertical()

        Dim arr(O_VerticalAngles.Length - 1) As Double

        For i = 1 To O_VerticalAngles.Length - 1

            arr(i) = Math.Cos(Math.PI * O_VerticalAngles(i - 1) / 180) - Math.Cos(Math.PI * O_VerticalAngles(i) / 180)

        Next
        ' Stores the result of ZonalConstans_Vertical, which applies the same cosine-difference
        ' formula to O_VerticalAngles.
        Set_ZonalConstans_Vertical = ZonalConstans_Vertical()
    End Sub

    ''' <summary>
    ''' Builds a grid of zonal fluxes the size of the angle table. Each cell (h, v) holds the mean
    ''' of its four corner intensities times the cell's solid angle, Δφ·(cos θ(v−1) − cos θ(v)). The
    ''' cell is stored at its upper corner, so row 0 and column 0 stay 0.
    ''' </summary>
    Function ZonalLumenCalculator()
        Dim CalculatedZonalLumen(Set_ZonalConstans_Horizontal.Length - 1, Set_ZonalConstans_Vertical.Length - 1) As Double
        Dim IntensityAvrage As Double = 0
        Dim GoThrough As Integer = 0


        Dim IntensityDist(,) As Double = O_IntDistr

        ' Starting one index past the start keeps h−1 and v−1 inside the window. For start angle 0
        ' and end angle 90 on 5° steps, the loop covers indices 1 to 18.
        For HorizontalIndex As Integer = (Set_Start_HorizontalAngleIndex + 1) To Set_End_HorizontalAngleIndex
            For VerticalIndex As Integer = (Set_Start_VerticalAngleIndex + 1) To Set_End_VerticalAngleIndex
                IntensityAvrage = ((IntensityDist(HorizontalIndex, VerticalIndex) +
                                   IntensityDist(HorizontalIndex - 1, VerticalIndex) +
                                   IntensityDist(HorizontalIndex, VerticalIndex - 1) +
                                   IntensityDist(HorizontalIndex - 1, VerticalIndex - 1)) * O_CandelaMultiplier) / 4

                ' Worked example: corners 100, 120, 110, 130 average to 115. Multiplied by Δφ
                ' 0.0873 and Δcos 0.00381 (0° to 5°), that gives about 0.0383 lm for the cell.
                CalculatedZonalLumen(HorizontalIndex, VerticalIndex) = IntensityAvrage * Set_ZonalConstans_Horizontal(HorizontalIndex) * Set_ZonalConstans_Vertical(VerticalIndex)

            Next
        Next

        ' After the loop, one whole vertical band is cleared across all planes, whether or not it
        ' lay inside the window.
        Select Case O_VType
            Case 0       ' from O to 180°
                ' The Double result is rounded when assigned to Integer. A 37-entry table from 0
                ' to 180° gives (36/2)+1 = 19, the band from 90° to 95°.
                GoThrough = (((Set_ZonalConstans_Vertical.Length - 1) / 2) + 1)
                For i = 0 To Set_ZonalConstans_Horizontal.Length - 1
                    CalculatedZonalLumen(i, GoThrough) = 0
                Next
            Case 2       ' from O to 360°
                ' With a 73-entry table from 0 to 360°, 73/2 − 1 = 35.5, which rounds to even and
                ' gives 36, the band from 175° to 180°.
                GoThrough = ((Set_ZonalConstans_Vertical.Length) / 2) - 1
                For i = 0 To Set_ZonalConstans_Horizontal.Length - 1
                    CalculatedZonalLumen(i, GoThrough) = 0
                Next
        End Select

        Return CalculatedZonalLumen
    End Function

    ''' <summary>
    ''' Plain sum of every grid cell. The zeroed cells outside the window add nothing.
    ''' </summary>
    Function SumCALCULATEDZonalLumens(ByVal CalculatedZonalLumen(,) As Double)
        Dim TotalLumen As Double = 0

        For HorizontalIndex = 0 To CalculatedZonalLumen.GetUpperBound(0)
            For VerticalIndex = 0 To CalculatedZonalLumen.GetUpperBound(1)
                TotalLumen += CalculatedZonalLumen(HorizontalIndex, VerticalIndex)
            Next
        Next


        Return TotalLumen
    End Function

    ''' <summary>
    ''' Exact Double comparison. When an angle appears more than once, the last index wins. When it
    ''' is absent, the result is 0.
    ''' </summary>
    Function GetIndexInHorizontalAngleTable(ByVal Angle As Double)
        Dim Index As Integer = 0
        For i = 0 To O_HorizontalAngles.Length - 1
            If Angle = O_HorizontalAngles(i) Then
                Index = i
            End If
        Next
        Return Index
    End Function

    Function GetIndexInVerticalAngleTable(ByVal Angle As Double)
        Dim Index As Integer = 0
        For i = 0 To O_VerticalAngles.Length - 1
            If Angle = O_VerticalAngles(i) Then
                Index = i
            End If
        Next
        Return Index
    End Function

    ''' <summary>
    ''' Debug aid: shows the grid in a message box, one horizontal row per line, each value rounded
    ''' to 4 decimals.
    ''' </summary>
    Public Sub PRINTArray(ByVal CalculatedZonalLumen(,) As Double)
        Dim str As String = ""
        For i = 0 To CalculatedZonalLumen.GetUpperBound(0)
            str += vbCrLf
            For e = 0 To CalculatedZonalLumen.GetUpperBound(1)
                str += Math.Round((CalculatedZonalLumen(i, e)), 4).ToString + " "
            Next
        Next
        MsgBox(str)
    End Sub
    ''' <summary>
    ''' Shows one line per horizontal row holding that row's total. The sum is reset after each row.
    ''' </summary>
    Public Sub PRINTSummedArray(ByVal CalculatedZonalLumen(,) As Double)
        Dim sum As Double = 0
        Dim str As String = ""
        For i = 0 To CalculatedZonalLumen.GetUpperBound(0)
            For e = 0 To CalculatedZonalLumen.GetUpperBound(1)
                sum += CalculatedZonalLumen(i, e)
            Next
            str += sum.ToString + vbCrLf
            sum = 0
        Next
        MsgBox(str.ToString)
    End Sub

    ''' <summary>
    ''' For each vertical angle, sums the scaled intensities of every plane whose horizontal angle
    ''' appears in Angles, then halves the sum. That is the mean only when exactly two listed angles
    ''' match. Duplicates in Angles are counted twice.
    ''' </summary>
    Function AverageIntensitiesAtSpecifiedAngles(ByVal Angles() As Double)
        Dim AnglesAndAverageIntensityTable(O_VerticalAngles.Length - 1) As Double
        Dim IntensityAvrage As Double = 0
        Dim GoThrough As Integer = 0

        For VerticalIndex = 0 To O_VerticalAngles.Length - 1
            For HorizontalIndex = 0 To O_HorizontalAngles.Length - 1
                For AnglesIndex = 0 To Angles.Length - 1
                    If Angles(AnglesIndex) = O_HorizontalAngles(HorizontalIndex) Then
                        AnglesAndAverageIntensityTable(VerticalIndex) += O_IntDistr(HorizontalIndex, VerticalIndex) * O_CandelaMultiplier
                    End If
                Next
            Next
            ' The result is always divided by 2, whatever the number of matches.
            AnglesAndAverageIntensityTable(VerticalIndex) = AnglesAndAverageIntensityTable(VerticalIndex) / 2
        Next
        Return AnglesAndAverageIntensityTable
    End Function


    ''' <summary>
    ''' Returns {intensity, horizontal angle, vertical angle} of the unscaled peak. Because of
    ''' &lt;=, a tie goes to the last cell scanned. If all values are below 0, the result stays {0,
    ''' 0, 0}.
    ''' </summary>
    Function FindMaxIntensity()
        Dim MaxIntensity(2) As Double
        For HorizontalIndex = 0 To O_HorizontalAngles.Length - 1
            For VerticalIndex = 0 To O_VerticalAngles.Length - 1
                If MaxIntensity(0) <= O_IntDistr(HorizontalIndex, VerticalIndex) Then
                    MaxIntensity(0) = O_IntDistr(HorizontalIndex, VerticalIndex)
                    MaxIntensity(1) = O_HorizontalAngles(HorizontalIndex)
                    MaxIntensity(2) = O_VerticalAngles(VerticalIndex)
                End If
            Next
        Next
        Return MaxIntensity
    End Function

    ''' <summary>
    ''' The parameters shadow the fields of the same name, so the caller's arrays are scanned; only
    ''' O_CandelaMultiplier comes from the instance. The result holds one maximum per vertical
    ''' angle, and each starts from 0.
    ''' </summary>
    Function MaxIntensityAtVerticalAngles(ByVal O_IntDistr(,) As Double, ByVal O_HorizontalAngles() As Double,
                                         ByVal O_VerticalAngles() As Double)
        Dim MaxIntensity(O_VerticalAngles.Length - 1) As Double

        For i = 0 To O_VerticalAngles.Length - 1
            For e = 0 To O_HorizontalAngles.Length - 1
                If MaxIntensity(i) <= O_IntDistr(e, i) * O_CandelaMultiplier Then
                    MaxIntensity(i) = O_IntDistr(e, i) * O_CandelaMultiplier
                End If
            Next
        Next

        Return MaxIntensity
    End Function


    ''' <summary>
    ''' Per vertical angle, averages the scaled intensity over every horizontal plane except the
    ''' last. With planes 0, 10, …, 360 (37 entries), the 360° row is skipped and the divisor is 36.
    ''' </summary>
    Function AverageIntensityTable()

        Dim Table1Rows As Integer = O_VerticalAngles.Length - 1
        Dim Table1Columns As Integer = O_HorizontalAngles.Length - 2

        Dim Table2(Table1Rows) As Double

        For rowIndex = 0 To Table1Columns
            For colIndex = 0 To Table1Rows
                Table2(colIndex) += O_IntDistr(rowIndex, colIndex) * O_CandelaMultiplier
            Next
        Next
        For colIndex = 0 To Table1Rows

            Table2(colIndex) = Table2(colIndex) / (Table1Columns + 1)

        Next
        Return Table2
    End Function

    ''' <summary>
    ''' Marks each cell 1 where the unscaled intensity is at or below the threshold and 0 where it
    ''' is above. GetAdvancedAngleTable uses the result to find crossings.
    ''' </summary>
    Function GetAngleIdentifierTruthTable(ByVal ValueToLookingFor As Double)

        Dim IntensityDist(,) As Double = O_IntDistr
        Dim HorizontalAngles() As Double = O_HorizontalAngles
        Dim VerticalAngles() As Double = O_VerticalAngles
        Dim IntensityTruthTable(O_HorizontalAngles.Length - 1, O_VerticalAngles.Length - 1) As Double

        For rowIndex = 0 To IntensityDist.GetUpperBound(0)
            For colIndex = 0 To IntensityDist.GetUpperBound(1)
                If IntensityDist(rowIndex, colIndex) > ValueToLookingFor Then
                    IntensityTruthTable(rowIndex, colIndex) = 0
                Else
                    IntensityTruthTable(rowIndex, colIndex) = 1
                End If
            Next
        Next

        Return IntensityTruthTable

    End Function

    ''' <summary>
    ''' For each horizontal plane, finds where the truth table flips between neighbouring vertical
    ''' angles and linearly interpolates the angle at which the intensity equals the threshold. A
    ''' plane with no crossing gives 0. With several crossings, the last one wins.
    ''' </summary>
    Function GetAdvancedAngleTable(ByVal ValueToLookingFor As Double, ByVal AngleIdentifierTruthTable(,) As Double)

        Dim HorizontalAngles() As Double = O_HorizontalAngles
        Dim VerticalAngles() As Double = O_VerticalAngles
        Dim InterpolatedAngleTable(HorizontalAngles.Length - 1) As Double
        Dim IntensityDist(,) As Double = O_IntDistr
        Dim AngleSmal As Double = 0
        Dim IntSmal As Double = 0
        Dim AngleLarge As Double = 0
        Dim IntLarge As Double = 0

        ' The last horizontal row is never scanned, so its entry stays 0.
        For rowIndex = 0 To HorizontalAngles.Length - 2
            For colIndex = 0 To VerticalAngles.Length - 2
                ' A flip means one side is above the threshold and the other at or below it. The
                ' two intensities therefore differ, and the division below cannot be by zero.
                If (AngleIdentifierTruthTable(rowIndex, colIndex) = 0 And AngleIdentifierTruthTable(rowIndex, colIndex + 1) = 1 Or
                    AngleIdentifierTruthTable(rowIndex, colIndex) = 1 And AngleIdentifierTruthTable(rowIndex, colIndex + 1) = 0) Then
                    AngleSmal = VerticalAngles(colIndex)
                    AngleLarge = VerticalAngles(colIndex + 1)
                    IntSmal = IntensityDist(rowIndex, colIndex)
                    IntLarge = IntensityDist(rowIndex, colIndex + 1)
                    ' Example: 60° at 500 cd and 65° at 300 cd with a threshold of 400 give 60 +
                    ' (−100·5)/(−200) = 62.5°.
                    InterpolatedAngleTable(rowIndex) = AngleSmal + ((ValueToLookingFor - IntSmal) * (AngleLarge - AngleSmal) / (IntLarge - IntSmal))
                End If
            Next
        Next
        Return InterpolatedAngleTable
    End Function


    ''' <summary>
    ''' Averages unscaled intensity at one vertical angle over all planes except the last. If the
    ''' angle is not found, index stays 0 and the 0° column is averaged instead.
    ''' </summary>
    Function GetAverageIntensityAtSpecialVerticalAngle(ByVal SpecialVerticalAngle As Double)
        Dim index As Integer = 0
        Dim AverageIntensity As Double = 0

        For i = 0 To O_VerticalAngles.Length - 1
            If O_VerticalAngles(i) = SpecialVerticalAngle Then
                index = i

            End If
        Next

        For HIndex = 0 To O_HorizontalAngles.Length - 2
            AverageIntensity += O_IntDistr(HIndex, index)
        Next
        AverageIntensity = AverageIntensity / (O_HorizontalAngles.Length - 1)
        Return AverageIntensity

    End Function

    ''' <summary>
    ''' Interpolates cumulative flux up to a vertical angle that lies between table angles. It runs
    ''' TotalLumen with the end index at the lower and then the upper bracketing angle. It relies on
    ''' the start indices already being set, and it leaves the end vertical index at the upper
    ''' angle. If no bracket is found, it returns 0.
    ''' </summary>
    Public Function GetAdvancedZonalLumensTable(ByVal ValueToLookingFor As Double)
        Dim HorizontalAngles() As Double = O_HorizontalAngles
        Dim VerticalAngles() As Double = O_VerticalAngles
        Dim TotalLumenSector As Double = 0
        Dim TotalLumenSmal As Double = 0
        Dim TotalLumenLarge As Double = 0
        Dim AngleSmal As Double = 0
        Dim AngleLarge As Double = 0

        For colIndex = 0 To VerticalAngles.Length - 2
            ' The bracket is V(c) < value ≤ V(c+1), so a value equal to the first table angle
            ' finds no bracket.
            If O_VerticalAngles(colIndex) < ValueToLookingFor And O_VerticalAngles(colIndex + 1) >= ValueToLookingFor Then
                Set_End_VerticalAngleIndex = O_VerticalAngles(colIndex)
                TotalLumenSmal = TotalLumen()
                Set_End_VerticalAngleIndex = O_VerticalAngles(colIndex + 1)
                TotalLumenLarge = TotalLumen()
                AngleSmal = O_VerticalAngles(colIndex)
                AngleLarge = O_VerticalAngles(colIndex + 1)
                ' Example: 800 lm up to 60° and 900 lm up to 65°, for value 62: 800 + 2·100/5 =
                ' 840 lm.
                TotalLumenSector = TotalLumenSmal + ((ValueToLookingFor - AngleSmal) * (TotalLumenLarge - TotalLumenSmal) / (AngleLarge - AngleSmal))
            End If
        Next

        Return TotalLumenSector
    End Function

    Private _TotalFlux As Double = 0
    ''' <summary>
    ''' Divisor for both CU curves. It must be set before they are called: a value of 0 turns every
    ''' entry into Infinity or NaN.
    ''' </summary>
    Public Property Set_TotalFlux() As Double
        Get
            Return _TotalFlux
        End Get
        Set(ByVal value As Double)
            _TotalFlux = value
        End Set
    End Property
    ''' <summary>
    ''' House-side utilization curve: zonal flux of the whole table, restricted per ratio as in
    ''' GetTruthTableForCUDiagram_HouseSide, divided by Set_TotalFlux. Returns 26 values, for ratios
    ''' 0 to 5 in steps of 0.2.
    ''' </summary>
    Public Function Get_CUDiagram_HouseCurve_Values()
        Dim TotalFluxPerSektor As Double = 0
        Dim CU As Double = 0
        Dim HouseSideIntensity(25) As Double
        Dim CalculatedZonalLumen(,) As Double = New Double(,) {}
        ' Uses the full-table zonal grid, so the start/end window plays no part here.
        CalculatedZonalLumen = CalculateZonalLumens_ForAdvancedTable()

        HouseSideIntensity = GetTruthTableForCUDiagram_HouseSide(CalculatedZonalLumen)
        For i = 0 To HouseSideIntensity.Length - 1
            HouseSideIntensity(i) = HouseSideIntensity(i) / Set_TotalFlux
        Next
        Return HouseSideIntensity

    End Function
    ''' <summary>
    ''' Street-side counterpart of the house curve, built the same way but keeping the planes from
    ''' 0° to 90° and from 270° to 360°.
    ''' </summary>
    Public Function Get_CUDiagram_StreetCurve_Values()
        Dim TotalFluxPerSektor As Double = 0
        Dim CU As Double = 0
        Dim StreetSideIntensity(25) As Double
        Dim CalculatedZonalLumen(,) As Double = New Double(,) {}
        CalculatedZonalLumen = CalculateZonalLumens_ForAdvancedTable()

        StreetSideIntensity = GetTruthTableForCUDiagram_StreetSide(CalculatedZonalLumen)
        For i = 0 To StreetSideIntensity.Length - 1
            StreetSideIntensity(i) = StreetSideIntensity(i) / Set_TotalFlux
        Next
        Return StreetSideIntensity

    End Function


    ''' <summary>
    ''' Copies the zonal grid once per ratio, zeroes cells above the cut-off angle for that ratio
    ''' and cells outside the street-side planes, then sums each copy. The result array is named
    ''' HouseSideIntensity but holds the street-side sums.
    ''' </summary>
    Private Function GetTruthTableForCUDiagram_StreetSide(ByVal Table(,) As Double)
        Dim type1sector As Double() = New Double() {0, 0.2, 0.4, 0.6, 0.8, 1, 1.2, 1.4, 1.6, 1.8, 2, 2.2, 2.4, 2.6, 2.8, 3,
               3.2, 3.4, 3.6, 3.8, 4, 4.2, 4.4, 4.6, 4.8, 5}
        ' One full copy of the grid per ratio, 26 in all, because each ratio clears a different
        ' set of cells.
        Dim TruthTable(type1sector.Length - 1, Table.GetUpperBound(0), Table.GetUpperBound(1)) As Double
        Dim AngleTable(type1sector.Length - 1, O_HorizontalAngles.Length - 1) As Double

        Dim HouseSideIntensity(type1sector.Length - 1) As Double

        'Assign Table Values Into Truthtable
        For sectorIndex = 0 To type1sector.Length - 1
            For HIndex = 0 To O_HorizontalAngles.Length - 1
                For VIndex = 0 To O_VerticalAngles.Length - 1
                    TruthTable(sectorIndex, HIndex, VIndex) = Table(HIndex, VIndex)
                Next
            Next
        Next

        'Create Table Of Vertical Intensity Maximum Values
        For sectorIndex = 0 To type1sector.Length - 1
            For HIndex = 0 To O_HorizontalAngles.Length - 1
                ' Cut-off angle = |atan(ratio / cos H)| in degrees. At H = 0 with ratio 1 this
                ' gives 45°; at H = 60° (cos 0.5) it gives atan 2 ≈ 63.4°. Near 90° the cosine is
                ' close to 0, so the limit approaches 90° for any ratio above 0.
                AngleTable(sectorIndex, HIndex) = Math.Abs(Math.Atan(type1sector(sectorIndex) / Math.Cos((((O_HorizontalAngles(HIndex)) / 180) * Math.PI))) * 180 / Math.PI)
            Next
        Next

        'Delete All Values That Are Not Important For This Diagram
        For sectorIndex = 0 To type1sector.Length - 1
            For HIndex = 0 To O_HorizontalAngles.Length - 1
                For VIndex = 0 To O_VerticalAngles.Length - 1
                    ' Each cell is tested by the vertical angle at its upper edge, since the zonal
                    ' grid stores a band at its upper index.
                    If O_VerticalAngles(VIndex) > AngleTable(sectorIndex, HIndex) Or
                        (90 < O_HorizontalAngles(HIndex) And O_HorizontalAngles(HIndex) < 270) Then
                        TruthTable(sectorIndex, HIndex, VIndex) = 0
                    End If
                    ' The boundary planes at 90° and 270° are halved after the zeroing step. A
                    ' cell kept there therefore contributes half its flux.
                    If O_HorizontalAngles(HIndex) = 90 Or O_HorizontalAngles(HIndex) = 270 Then
                        TruthTable(sectorIndex, HIndex, VIndex) /= 2
                    End If
                Next
            Next
        Next


        For sectorIndex = 0 To type1sector.Length - 1
            For HIndex = 0 To Table.GetUpperBound(0)
                For VIndex = 0 To Table.GetUpperBound(1)
                    HouseSideIntensity(sectorIndex) += TruthTable(sectorIndex, HIndex, VIndex)
                Next
            Next
        Next

        Return HouseSideIntensity
    End Function


    ''' <summary>
    ''' Same procedure as the street side, but it keeps planes from 90° to 270° and halves the 90°
    ''' and 270° boundaries.
    ''' </summary>
    Private Function GetTruthTableForCUDiagram_HouseSide(ByVal Table(,) As Double)
        Dim type1sector As Double() = New Double() {0, 0.2, 0.4, 0.6, 0.8, 1, 1.2, 1.4, 1.6, 1.8, 2, 2.2, 2.4, 2.6, 2.8, 3,
               3.2, 3.4, 3.6, 3.8, 4, 4.2, 4.4, 4.6, 4.8, 5}
        Dim TruthTable(type1sector.Length - 1, Table.GetUpperBound(0), Table.GetUpperBound(1)) As Double
        Dim AngleTable(type1sector.Length - 1, O_HorizontalAngles.Length - 1) As Double

        Dim HouseSideIntensity(type1sector.Length - 1) As Double

        'Assign Table Values Into Truthtable
        For sectorIndex = 0 To type1sector.Length - 1
            For HIndex = 0 To O_HorizontalAngles.Length - 1
                For VIndex = 0 To O_VerticalAngles.Length - 1
                    TruthTable(sectorIndex, HIndex, VIndex) = Table(HIndex, VIndex)
                Next
            Next
        Next

        'Create Table Of Vertical Intensity Maximum Values
        For sectorIndex = 0 To type1sector.Length - 1
            For HIndex = 0 To O_HorizontalAngles.Length - 1
                AngleTable(sectorIndex, HIndex) = Math.Abs(Math.Atan(type1sector(sectorIndex) / Math.Cos((((O_HorizontalAngles(HIndex)) / 180) * Math.PI))) * 180 / Math.PI)
            Next
        Next

        'Delete All Values That Are Not Important For This Diagram
        For sectorIndex = 0 To type1sector.Length - 1
            For HIndex = 0 To O_HorizontalAngles.Length - 1
                For VIndex = 0 To O_VerticalAngles.Length - 1
                    ' Cells whose upper-edge vertical angle exceeds this ratio's cut-off are
                    ' dropped.
                    If O_VerticalAngles(VIndex) > AngleTable(sectorIndex, HIndex) Then
                        TruthTable(sectorIndex, HIndex, VIndex) = 0
                    End If
                    ' Planes below 90° or above 270° are cleared, leaving the half-space from 90°
                    ' to 270°.
                    If O_HorizontalAngles(HIndex) < 90 Then
                        TruthTable(sectorIndex, HIndex, VIndex) = 0
                    End If
                    If O_HorizontalAngles(HIndex) = 90 Then
                        TruthTable(sectorIndex, HIndex, VIndex) /= 2
                    End If
                    If O_HorizontalAngles(HIndex) > 270 Then
                        TruthTable(sectorIndex, HIndex, VIndex) = 0
                    End If
                    If O_HorizontalAngles(HIndex) = 270 Then
                        TruthTable(sectorIndex, HIndex, VIndex) /= 2
                    End If
                Next
            Next
        Next


        For sectorIndex = 0 To type1sector.Length - 1
            For HIndex = 0 To Table.GetUpperBound(0)
                For VIndex = 0 To Table.GetUpperBound(1)
                    HouseSideIntensity(sectorIndex) += TruthTable(sectorIndex, HIndex, VIndex)
                Next
            Next
        Next

        Return HouseSideIntensity
    End Function

    Public Sub ShowDataTable(ByVal DataTable() As Double)
    End Sub
    ''' <summary>
    ''' Opens a non-modal viewer window with one grid row per first index and one column per second
    ''' index.
    ''' </summary>
    Public Sub ShowDataTable(ByVal DataTable(,) As Double)
        Dim DataTableViewer As New DataTableViewer
        DataTableViewer.DataGridView1.RowCount = DataTable.GetUpperBound(0) + 1
        DataTableViewer.DataGridView1.ColumnCount = DataTable.GetUpperBound(1) + 1

        For i = 0 To DataTable.GetUpperBound(0)
            For e = 0 To DataTable.GetUpperBound(1)
                DataTableViewer.DataGridView1.Rows(i).Cells(e).Value = DataTable(i, e)
            Next
        Next

        DataTableViewer.Show()
    End Sub
    ''' <summary>
    ''' Shows only the 2-D slice at first index 20, so the array needs at least 21 entries in its
    ''' first dimension.
    ''' </summary>
    Public Sub ShowDataTable(ByVal DataTable(,,) As Double)
        Dim DataTableViewer As New DataTableViewer
        DataTableViewer.DataGridView1.RowCount = DataTable.GetUpperBound(1) + 1
        DataTableViewer.DataGridView1.ColumnCount = DataTable.GetUpperBound(2) + 1

        For e = 0 To DataTable.GetUpperBound(1)
            For i = 0 To DataTable.GetUpperBound(2)
                DataTableViewer.DataGridView1.Rows(e).Cells(i).Value = DataTable(20, e, i)
            Next
        Next

        DataTableViewer.Show()
    End Sub
    ''' <summary>
    ''' Public version of the horizontal constants. It computes them from the current angles without
    ''' storing them.
    ''' </summary>
    Public Function ZonalConstans_Horizontal()
        Dim _O_HorizontalAngles() As Double = Me.O_HorizontalAngles
        Dim arr(_O_HorizontalAngles.Length - 1) As Double

        For i = 1 To _O_HorizontalAngles.Length - 1

            arr(i) = Math.PI * ((_O_HorizontalAngles(i) / 180) - (_O_HorizontalAngles(i - 1) / 180))

        Next

        Return arr
    End Function

    ''' <summary>
    ''' Cosine difference between neighbouring vertical angles, which gives the solid-angle factor
    ''' of a band. For 0° to 5°: 1 − 0.99619 ≈ 0.00381.
    ''' </summary>
    Public Function ZonalConstans_Vertical()
        Dim _O_VerticalAngles() As Double = Me.O_VerticalAngles
        Dim arr(_O_VerticalAngles.Length - 1) As Double

        For i = 1 To _O_VerticalAngles.Length - 1

            arr(i) = Math.Cos(Math.PI * _O_VerticalAngles(i - 1) / 180) - Math.Cos(Math.PI * _O_VerticalAngles(i) / 180)

        Next

        Return arr
    End Function

    ''' <summary>
    ''' Same zonal-flux grid as ZonalLumenCalculator, but over the whole table regardless of the
    ''' start/end indices, with freshly computed constants.
    ''' </summary>
    Function CalculateZonalLumens_ForAdvancedTable()
        Dim ZonalConstans_Horizontal() As Double = Me.ZonalConstans_Horizontal()
        Dim ZonalConstans_Vertical() As Double = Me.ZonalConstans_Vertical()
        Dim IntensityDistributionTable(,) As Double = O_IntDistr
        Dim CalculatedZonalLumen(ZonalConstans_Horizontal.Length - 1, ZonalConstans_Vertical.Length - 1) As Double
        Dim IntensityAvrage As Double = 0
        Dim GoThrough As Integer = 0

        For HorizontalIndex = 1 To ZonalConstans_Horizontal.Length - 1
            For VerticalIndex = 1 To ZonalConstans_Vertical.Length - 1
                IntensityAvrage = (IntensityDistributionTable(HorizontalIndex, VerticalIndex) +
                                    IntensityDistributionTable(HorizontalIndex - 1, VerticalIndex) +
                                    IntensityDistributionTable(HorizontalIndex, VerticalIndex - 1) +
                                    IntensityDistributionTable(HorizontalIndex - 1, VerticalIndex - 1)) / 4

                ' The multiplier is applied after the constants. The result is the same as scaling
                ' the corners first.
                CalculatedZonalLumen(HorizontalIndex, VerticalIndex) = IntensityAvrage * ZonalConstans_Horizontal(HorizontalIndex) * ZonalConstans_Vertical(VerticalIndex) * O_CandelaMultiplier
            Next
        Next
        Select Case O_VType
            Case 0       ' from O to 180°
                GoThrough = (((ZonalConstans_Vertical.Length - 1) / 2) + 1)
                For i = 0 To ZonalConstans_Horizontal.Length - 1
                    CalculatedZonalLumen(i, GoThrough) = 0
                Next
            ' This case only resets GoThrough, so no band is cleared.
            Case 1      'Each Zonal Light band is only evaluated once
                GoThrough = 0
            Case 2       ' from O to 360°
                GoThrough = ((ZonalConstans_Vertical.Length) / 2) - 1
                For i = 0 To ZonalConstans_Horizontal.Length - 1
                    CalculatedZonalLumen(i, GoThrough) = 0
                Next
        End Select
        Return CalculatedZonalLumen
    End Function



    ''' <summary>
    ''' Resamples the 0°, 90°, 180° and 270° planes, in the order they appear in the table, onto
    ''' vertical angles 0 to 180° in 5° steps. Each 5° target is interpolated from the bracketing
    ''' table pair. Values are unscaled.
    ''' </summary>
    Function Get_IntDistr_STEP5()
        'Create EmptyTable
        Dim Table(3, 36) As Double
        ' Output row counter. A fifth matching plane, for example a duplicate 90°, would overflow
        ' the four rows.
        Dim Hanglecount As Integer = 0
        Dim HangleValue As Integer = 0

        For Hangle = 0 To O_HorizontalAngles.Length - 1
            HangleValue = 0
            If O_HorizontalAngles(Hangle) = 0 Or O_HorizontalAngles(Hangle) = 90 Or
                O_HorizontalAngles(Hangle) = 180 Or O_HorizontalAngles(Hangle) = 270 Then
                For Vangle = 0 To O_VerticalAngles.Length - 1
                    ' The 0° entry starts the 5° sequence at target 5°. If no 0° row exists, the
                    ' first target stays 0°.
                    Select Case O_VerticalAngles(Vangle)
                        Case 0, 0
                            Table(Hanglecount, 0) = O_IntDistr(Hangle, Vangle)
                            HangleValue = 1
                        Case 180, 180
                            Table(Hanglecount, 36) = O_IntDistr(Hangle, Vangle)
                    End Select
                    ' Fills every 5° target between this source angle and the next one, so
                    ' coarser tables (10° steps) are resampled too; Vangle + 1 exists below 180°.
                    While O_VerticalAngles(Vangle) < 180 AndAlso O_VerticalAngles(Vangle) <= (HangleValue * 5) AndAlso O_VerticalAngles(Vangle + 1) > (HangleValue * 5)
                        ' Passes the target angle followed by the two bracketing (angle,
                        ' intensity) pairs.
                        Table(Hanglecount, HangleValue) = Interpolation.Linear(HangleValue * 5, O_VerticalAngles(Vangle), O_IntDistr(Hangle, Vangle), O_VerticalAngles(Vangle + 1), O_IntDistr(Hangle, Vangle + 1))
                        HangleValue += 1
                    End While
                Next
                Hanglecount += 1
            End If
        Next


        Return Table
    End Function
    ''' <summary>
    ''' Same 5° resampling as Get_IntDistr_STEP5, applied to the plane-averaged intensity curve
    ''' instead of individual planes.
    ''' </summary>
    Function Get_AVGIntDistr_STEP5()
        'Create EmptyTable
        Dim Table(36) As Double
        Dim HangleValue As Integer = 0
        Dim TempTable(O_VerticalAngles.Length - 1) As Double
        ' Averages the planes once for every vertical angle, so the resampling below works from a
        ' single 1-D curve.
        For HIndex = 0 To O_VerticalAngles.Length - 1
            TempTable(HIndex) = GetAverageIntensityAtSpecialVerticalAngle(O_VerticalAngles(HIndex))
        Next
        For Vangle = 0 To O_VerticalAngles.Length - 1
            Select Case O_VerticalAngles(Vangle)
                Case 0, 0
                    Table(0) = TempTable(0)
                    HangleValue = 1
                Case 180, 180
                    Table(36) = TempTable(Vangle)
            End Select
            While O_VerticalAngles(Vangle) < 180 AndAlso O_VerticalAngles(Vangle) <= (HangleValue * 5) AndAlso O_VerticalAngles(Vangle + 1) > (HangleValue * 5)
                Table(HangleValue) = Interpolation.Linear(HangleValue * 5, O_VerticalAngles(Vangle), TempTable(Vangle), O_VerticalAngles(Vangle + 1), TempTable(Vangle + 1))
                HangleValue += 1
            End While
        Next

        Return Table
    End Function

#Region "KorrekurFunktionen"
    ''' <summary>
    ''' Kovertiert die Horizontalen Winkel von der Mounting Position = 1 in die Mounting Position = 2
    ''' </summary>
    ''' <param name="eu_H_datatable">Entspricht meist die Asbolute Angles</param>
    Public Function convert_H_EU_to_US_mounting(ByVal eu_H_datatable() As Double) As Double()
        Dim new_H_datatable(eu_H_datatable.Length - 1) As Double
        Dim rowIndex_00 As Integer = -1
        Dim rowIndex_90 As Integer = -1
        Dim rowIndex_180 As Integer = -1
        Dim rowIndex_270 As Integer = -1
        Dim rowIndex_360 As Integer = -1
        ' Records the last position of each key angle. The 180° and 270° positions are found but
        ' not needed for this shift.
        For i = 0 To eu_H_datatable.Length - 1
            If eu_H_datatable(i) = 0 Then
                rowIndex_00 = i
            End If
            If eu_H_datatable(i) = 90 Then
                rowIndex_90 = i
            End If
            If eu_H_datatable(i) = 180 Then
                rowIndex_180 = i
            End If
            If eu_H_datatable(i) = 270 Then
                rowIndex_270 = i
            End If
            If eu_H_datatable(i) = 360 Then
                rowIndex_360 = i
            End If
        Next

        Dim newindex As Integer = 0
        ' Rotates by −90°. Example: 0, 90, 180, 270, 360 becomes 0, 90, 180 from this loop and
        ' then 270, 360 from the next. It expects a table that runs from 0 to 360 and contains 90.
        For i = rowIndex_90 To (rowIndex_360 - 1)
            new_H_datatable(newindex) = eu_H_datatable(i) - 90
            newindex += 1
        Next
        ' Row 90 is written again here as 360, which replaces the dropped 360 row and keeps the
        ' result the same length.
        For i = rowIndex_00 To (rowIndex_90)
            new_H_datatable(newindex) = eu_H_datatable(i) + 270
            newindex += 1
        Next

        Return new_H_datatable
    End Function

    ''' <summary>
    ''' Kovertiert die Horizontalen Winkel von der Mounting Position = 2 in die Mounting Position = 1
    ''' </summary>
    ''' <param name="us_H_datatable">Entspricht meist die Asbolute Angles</param>
    Public Function convert_H_US_to_EU_mounting(ByVal us_H_datatable() As Double) As Double()
        Dim new_H_datatable(us_H_datatable.Length - 1) As Double
        Dim rowIndex_00 As Integer = -1
        Dim rowIndex_90 As Integer = -1
        Dim rowIndex_180 As Integer = -1
        Dim rowIndex_270 As Integer = -1
        Dim rowIndex_360 As Integer = -1
        For i = 0 To us_H_datatable.Length - 1
            If us_H_datatable(i) = 0 Then
                rowIndex_00 = i
            End If
            If us_H_datatable(i) = 90 Then
                rowIndex_90 = i
            End If
            If us_H_datatable(i) = 180 Then
                rowIndex_180 = i
            End If
            If us_H_datatable(i) = 270 Then
                rowIndex_270 = i
            End If
            If us_H_datatable(i) = 360 Then
                rowIndex_360 = i
            End If
        Next

        Dim newindex As Integer = 0
        ' Rotates by +90°. Rows from 270 up to but not including 360 become 0 onward, then rows
        ' from 0 to 270 become 90 to 360. The table must contain 0, 270 and 360.
        For i = rowIndex_270 To (rowIndex_360 - 1)
            new_H_datatable(newindex) = us_H_datatable(i) - 270
            newindex += 1
        Next
        For i = rowIndex_00 To (rowIndex_270)
            new_H_datatable(newindex) = us_H_datatable(i) + 90
            newindex += 1
        Next

        Return new_H_datatable
    End Function

    ''' <summary>
    ''' Kovertiert die Intenstitäts Distribution von der Mounting Position = 2 in die Mounting Position = 1
    ''' </summary>
    ''' <param name="us_H_datatable">Bezieht sich auf die Akualisierte Mounting Position 2</param>
    ''' <param name="us_IntDistr_datatable">Bezieht sich auf die Intensitätsdistribution auf der Mounting Position 2</param>
    Public Function convert_intDistr_US_to_EU_mounting(ByVal us_H_datatable() As Double,
                           ByVal us_IntDistr_datatable(,) As Double) As Double(,)
        ' Reorders whole rows in the same sequence convert_H_US_to_EU_mounting uses for the
        ' angles, so rows stay aligned with their converted angles. Intensity values are copied
        ' unchanged.
        Dim new_IntDistr_datatable(us_IntDistr_datatable.GetUpperBound(0), us_IntDistr_datatable.GetUpperBound(1)) As Double
        Dim rowIndex_00 As Integer = -1
        Dim rowIndex_90 As Integer = -1
        Dim rowIndex_180 As Integer = -1
        Dim rowIndex_270 As Integer = -1
        Dim rowIndex_360 As Integer = -1
        For i = 0 To us_H_datatable.Length - 1
            If us_H_datatable(i) = 0 Then
                rowIndex_00 = i
            End If
            If us_H_datatable(i) = 90 Then
                rowIndex_90 = i
            End If
            If us_H_datatable(i) = 180 Then
                rowIndex_180 = i
            End If
            If us_H_datatable(i) = 270 Then
                rowIndex_270 = i
            End If
            If us_H_datatable(i) = 360 Then
                rowIndex_360 = i
            End If
        Next

        Dim newindex As Integer = 0
        For i = rowIndex_270 To (rowIndex_360 - 1)
            For e = 0 To us_IntDistr_datatable.GetUpperBound(1)
                new_IntDistr_datatable(newindex, e) = us_IntDistr_datatable(i, e)
            Next
            newindex += 1
        Next
        ' Row 270 is copied a second time, now as the last row, just as its angle reappears as
        ' 360.
        For i = rowIndex_00 To (rowIndex_270)
            For e = 0 To us_IntDistr_datatable.GetUpperBound(1)
                new_IntDistr_datatable(newindex, e) = us_IntDistr_datatable(i, e)
            Next
            newindex += 1
        Next


        Return new_IntDistr_datatable
    End Function

    ''' <summary>
    ''' Kovertiert die Intenstitäts Distribution von der Mounting Position = 1 in die Mounting Position = 2
    ''' </summary>
    ''' <param name="eu_H_datatable">Bezieht sich auf die Akualisierte Mounting Position 1</param>
    ''' <param name="eu_IntDistr_datatable">Bezieht sich auf die Intensitätsdistribution auf der Mounting Position 1</param>
    Public Function convert_intDistr_EU_to_US_mounting(ByVal eu_H_datatable() As Double,
                       ByVal eu_IntDistr_datatable(,) As Double) As Double(,)
        ' Row-reordering counterpart of convert_H_EU_to_US_mounting. The result keeps the input's
        ' bounds and copies values unchanged.
        Dim new_IntDistr_datatable(eu_IntDistr_datatable.GetUpperBound(0), eu_IntDistr_datatable.GetUpperBound(1)) As Double
        Dim rowIndex_00 As Integer = -1
        Dim rowIndex_90 As Integer = -1
        Dim rowIndex_180 As Integer = -1
        Dim rowIndex_270 As Integer = -1
        Dim rowIndex_360 As Integer = -1
        For i = 0 To eu_H_datatable.Length - 1
            If eu_H_datatable(i) = 0 Then
                rowIndex_00 = i
            End If
            If eu_H_datatable(i) = 90 Then
                rowIndex_90 = i
            End If
            If eu_H_datatable(i) = 180 Then
                rowIndex_180 = i
            End If
            If eu_H_datatable(i) = 270 Then
                rowIndex_270 = i
            End If
            If eu_H_datatable(i) = 360 Then
                rowIndex_360 = i
            End If
        Next

        Dim newindex As Integer = 0
        For i = rowIndex_90 To (rowIndex_360 - 1)
            For e = 0 To eu_IntDistr_datatable.GetUpperBound(1)
                new_IntDistr_datatable(newindex, e) = eu_IntDistr_datatable(i, e)
            Next
            newindex += 1
        Next
        ' Rows 0 to 90 are appended after the rows from 90 to before 360. Row 90 therefore appears
        ' twice, matching the angle list.
        For i = rowIndex_00 To (rowIndex_90)
            For e = 0 To eu_IntDistr_datatable.GetUpperBound(1)
                new_IntDistr_datatable(newindex, e) = eu_IntDistr_datatable(i, e)
            Next
            newindex += 1
        Next

        Return new_IntDistr_datatable
    End Function
#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Set once Dispose(Boolean) has run, so repeated calls do nothing.
    ''' </summary>
    Private disposedValue As Boolean ' Dient zur Erkennung redundanter Aufrufe.

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The class holds no unmanaged resources, so the only work done is setting the flag.
        If Not Me.disposedValue Then
            If disposing Then

            End If
            Me.disposedValue = True
        End If
    End Sub


    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ändern Sie diesen Code nicht. Fügen Sie oben in Dispose(disposing As Boolean) Bereinigungscode ein.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
