''' <summary>
''' BUG Rating System for LED Luminaires
''' TM-15-11 ANSI/IESNA
''' 
''' ==========================================================================
''' Backlight:  B0 to B5  Ratings are based on BH, BM, and BL respectively.
'''             The highest value of the three ratings is chosen. Lower is better.
'''             High levels of back light with luminaire mounted near the property line,
'''             in the foreground of the view of the luminaire.
''' ==========================================================================
''' U-Value:  U0 to U5.  
'''           Higher levels of uplight with luminaire mounted high on a pole and distant
'''           from the public way reduce contrast and visibility by higher luminance from
'''           sky glow.
''' ==========================================================================
''' Glare:  G0 to G5.  Lower is better.
'''         Luminaires meeting lower glare ratings provide greater cutoff.
'''         Luminaires mounted high on a pole and visible beyond the property line.
'''         Obtrusive glare is produced by high luminaire intensity into the house windows,
'''         at high angles. Backlight contributes to obtrusive glare,
'''         while uplight has relatively little effect on glare.
''' </summary>
Public Class BUG
    ''' <summary>
    ''' The angle lists and the intensity table are passed by reference to both the classifier in
    ''' BUG and the flux calculation in BUG_ZonalLumens. An array set here is the caller's
    ''' own array, so later changes to it show up in the next calculation.
    ''' </summary>
    Dim _O_HorizontalAngles() As Double = New Double() {}
    Public Property O_HorizontalAngles() As Double()
        Get
            Return _O_HorizontalAngles
        End Get
        Set(ByVal value As Double())
            _O_HorizontalAngles = value
        End Set
    End Property

    Dim _O_VerticalAngles() As Double = New Double() {}
    Public Property O_VerticalAngles() As Double()
        Get
            Return _O_VerticalAngles
        End Get
        Set(ByVal value As Double())
            _O_VerticalAngles = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty two-dimensional array, zero by zero, until a table is assigned.
    ''' </summary>
    Dim _O_IntDistr(,) As Double = New Double(-1, -1) {}
    Public Property O_IntDistr() As Double(,)
        Get
            Return _O_IntDistr
        End Get
        Set(ByVal value As Double(,))
            _O_IntDistr = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 1 and is passed only to the flux calculation, not to the lateral classifier.
    ''' </summary>
    Dim _O_HType As Integer = 1
    Public Property O_HType As Integer
        Get
            Return _O_HType
        End Get
        Set(value As Integer)
            _O_HType = value
        End Set
    End Property

    Dim _O_VType As Integer = 1
    Public Property O_VType As Integer
        Get
            Return _O_VType
        End Get
        Set(value As Integer)
            _O_VType = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 1, so the table values are used as given; it goes to both the classifier and the
    ''' flux calculation.
    ''' </summary>
    Dim _O_CandelaMultiplier As Double = 1

    Public Property O_CandelaMultiplier As Double
        Get
            Return _O_CandelaMultiplier
        End Get
        Set(value As Double)
            _O_CandelaMultiplier = value
        End Set
    End Property

    ''' <summary>
    ''' Only BUG_ZonalLumens fills these zone fluxes, in lumens, and the index functions read
    ''' them. BUG must therefore run after BUG_ZonalLumens, or every zone reads 0 and the
    ''' rating comes out B0-U0-G0.
    ''' </summary>
    Dim FH As Double    'Front High Candela Zone
    Dim FM As Double    'Front Mid Candela Zone
    Dim FL As Double    'Front Low Candela Zone
    Dim FVH As Double   'Front Very High Candela Zone
    Dim BH As Double    'Back High Candela Zone
    Dim BVH As Double   'Back Very High Candela Zone
    Dim BM As Double    'Back Mid Candela Zone
    Dim BL As Double    'Back Low Candela Zone
    Dim UL As Double = 0    'Uplight Low Candela Zone
    Dim UH As Double = 0    'Uplight High Candela Zone
    ''' <summary>
    ''' Set by BUG from the lateral classifier and read only by get_G_index to pick its
    ''' threshold set for the back high zone.
    ''' </summary>
    Dim IESNA_luminaire_type_class As String

    ''' <summary>
    ''' Builds the rating string from the largest band found in each family; it computes no flux
    ''' itself and relies on the zone fields already being filled.
    ''' </summary>
    Public ReadOnly Property BUG As String
        Get

        ' A new classifier is made on every call and given the same angles, table and multiplier
        ' as the flux calculation.
        Dim lateral_intensity_distribution As New LuminaireClassification.IESNA()

        lateral_intensity_distribution.O_HorizontalAngles = O_HorizontalAngles
        lateral_intensity_distribution.O_VerticalAngles = O_VerticalAngles
        lateral_intensity_distribution.O_IntDistr = O_IntDistr
        lateral_intensity_distribution.O_CandelaMultiplier = O_CandelaMultiplier

        ' Must run before the index calls below, since get_G_index chooses its back high
        ' thresholds from this class.
        IESNA_luminaire_type_class = lateral_intensity_distribution.lateral_IntDistr_class
        Dim result As String = "B" & get_B_index().ToString & "-U" & get_U_index().ToString & "-G" & get_G_index().ToString

        Return result
        End Get
    End Property

    ''' <summary>
    ''' Each zone flux falls into one band from 0 to 5, and the backlight rating is the worst
    ''' (largest) of the three zone bands. For example, BH = 800, BM = 300 and BL = 50 give bands 2,
    ''' 1 and 0, so B2.
    ''' </summary>
    Private Function get_B_index()
        Dim B As Integer = 0
        Dim BH_index As Integer = 0
        Dim BM_index As Integer = 0
        Dim BL_index As Integer = 0


        ' Upper band edges are inclusive: BH = 110 stays band 0, while 110.1 is band 1.
        If BH <= 110 Then BH_index = 0
        If BH > 110 And BH <= 550 Then BH_index = 1
        If BH > 500 And BH <= 1000 Then BH_index = 2
        If BH > 1000 And BH <= 2500 Then BH_index = 3
        If BH > 2500 And BH <= 5000 Then BH_index = 4
        If BH > 5000 Then BH_index = 5

        ' The mid zone uses higher thresholds than the high and low zones, so BM = 900 lumens
        ' still rates only band 1.
        If BM <= 220 Then BM_index = 0
        If BM > 220 And BM <= 1000 Then BM_index = 1
        If BM > 1000 And BM <= 2500 Then BM_index = 2
        If BM > 2500 And BM <= 5000 Then BM_index = 3
        If BM > 5000 And BM <= 8500 Then BM_index = 4
        If BM > 8500 Then BM_index = 5

        If BL <= 110 Then BL_index = 0
        If BL > 110 And BL <= 500 Then BL_index = 1
        If BL > 500 And BL <= 1000 Then BL_index = 2
        If BL > 1000 And BL <= 2500 Then BL_index = 3
        If BL > 2500 And BL <= 5000 Then BL_index = 4
        If BL > 5000 Then BL_index = 5

        ' A running maximum over the three bands, so the order of the comparisons does not change
        ' the result.
        B = BH_index
        If B < BM_index Then B = BM_index
        If B < BL_index Then B = BL_index

        Return B

    End Function

    ''' <summary>
    ''' The uplight band is the worse of the low and high uplight bands. Because these zones are
    ''' rounded to whole lumens, 0.4 lm becomes 0 and rates band 0, while 0.6 lm becomes 1 and rates
    ''' band 1. Math.Round's default rounding to even also sends 0.5 to 0.
    ''' </summary>
    Private Function get_U_index()
        Dim U As Integer = 0
        Dim UH_index As Integer = 0
        Dim UL_index As Integer = 0

        ' Only an exact 0 gives band 0 here; any positive flux, however small, rates at least band
        ' 1.
        If UH = 0 Then UH_index = 0
        If UH > 0 And UH <= 10 Then UH_index = 1
        If UH > 10 And UH <= 50 Then UH_index = 2
        If UH > 50 And UH <= 500 Then UH_index = 3
        If UH > 500 And UH <= 1000 Then UH_index = 4
        If UH > 1000 Then UH_index = 5

        If UL = 0 Then UL_index = 0
        If UL > 0 And UL <= 10 Then UL_index = 1
        If UL > 10 And UL <= 50 Then UL_index = 2
        If UL > 50 And UL <= 500 Then UL_index = 3
        If UL > 500 And UL <= 1000 Then UL_index = 4
        If UL > 1000 Then UL_index = 5

        ' The same running-maximum rule as the backlight, over two bands.
        U = UH_index
        If U < UL_index Then U = UL_index

        Return U
    End Function

    ''' <summary>
    ''' The glare band is the largest of four zone bands: front very high, back very high, front
    ''' high and back high. For example, FVH = 50, BVH = 5, FH = 2000 and BH = 100 give bands 1, 0,
    ''' 2 and 0, so G2.
    ''' </summary>
    Private Function get_G_index()
        Dim G As Integer = 0
        Dim FVH_index As Integer = 0
        Dim BVH_index As Integer = 0
        Dim FH_index As Integer = 0
        Dim FL_index As Integer = 0
        Dim BH_index As Integer = 0

        'Does Not Apply to Type V Luminaires
        'Glare ranking is done for front high intensity below 60 degree vertical
        'and also at 90 vertical,
        If IESNA_luminaire_type_class <> "Type V" And IESNA_luminaire_type_class <> "Type VS" Then

            ' The very-high zones use the same threshold ladder on both branches.
            If FVH <= 10 Then FVH_index = 0
            If FVH > 10 And FVH <= 100 Then FVH_index = 1
            If FVH > 100 And FVH <= 225 Then FVH_index = 2
            If FVH > 225 And FVH <= 500 Then FVH_index = 3
            If FVH > 500 And FVH <= 750 Then FVH_index = 4
            If FVH > 750 Then FVH_index = 5

            If BVH <= 10 Then BVH_index = 0
            If BVH > 10 And BVH <= 100 Then BVH_index = 1
            If BVH > 100 And BVH <= 225 Then BVH_index = 2
            If BVH > 225 And BVH <= 500 Then BVH_index = 3
            If BVH > 500 And BVH <= 750 Then BVH_index = 4
            If BVH > 750 Then BVH_index = 5


            ' Front high uses the same ladder on both branches; FH = 660 stays band 0, while 660.1
            ' is band 1.
            If FH <= 660 Then FH_index = 0
            If FH > 660 And FH <= 1800 Then FH_index = 1
            If FH > 1800 And FH <= 5000 Then FH_index = 2
            If FH > 5000 And FH <= 7500 Then FH_index = 3
            If FH > 7500 And FH <= 12000 Then FH_index = 4
            If FH > 12000 Then FH_index = 5

            ' Outside Type V and VS, back high is banded on the tighter backlight thresholds, so
            ' BH = 600 already rates band 2.
            If BH <= 110 Then BH_index = 0
            If BH > 110 And BH <= 500 Then BH_index = 1
            If BH > 500 And BH <= 1000 Then BH_index = 2
            If BH > 1000 And BH <= 2500 Then BH_index = 3
            If BH > 2500 And BH <= 5000 Then BH_index = 4
            If BH > 5000 Then BH_index = 5
        Else
            'Type V or VS Luminaires

            'Glare ranking is done for front high intensity below 60 degree vertical
            'and also at 90 vertical,
            If FVH <= 10 Then FVH_index = 0
            If FVH > 10 And FVH <= 100 Then FVH_index = 1
            If FVH > 100 And FVH <= 225 Then FVH_index = 2
            If FVH > 225 And FVH <= 500 Then FVH_index = 3
            If FVH > 500 And FVH <= 750 Then FVH_index = 4
            If FVH > 750 Then FVH_index = 5

            If BVH <= 10 Then BVH_index = 0
            If BVH > 10 And BVH <= 100 Then BVH_index = 1
            If BVH > 100 And BVH <= 225 Then BVH_index = 2
            If BVH > 225 And BVH <= 500 Then BVH_index = 3
            If BVH > 500 And BVH <= 750 Then BVH_index = 4
            If BVH > 750 Then BVH_index = 5

            If FH <= 660 Then FH_index = 0
            If FH > 660 And FH <= 1800 Then FH_index = 1
            If FH > 1800 And FH <= 5000 Then FH_index = 2
            If FH > 5000 And FH <= 7500 Then FH_index = 3
            If FH > 7500 And FH <= 12000 Then FH_index = 4
            If FH > 12000 Then FH_index = 5

            ' For Type V and VS, back high is banded on the front high thresholds instead, so the
            ' same BH = 600 rates band 0 here. This ladder is the only place where the class
            ' string changes the result.
            If BH <= 660 Then BH_index = 0
            If BH > 660 And BH <= 1800 Then BH_index = 1
            If BH > 1800 And BH <= 5000 Then BH_index = 2
            If BH > 5000 And BH <= 7500 Then BH_index = 3
            If BH > 7500 And BH <= 12000 Then BH_index = 4
            If BH > 12000 Then BH_index = 5
        End If


        ' The glare rating is the maximum of the four bands, whichever branch set them.
        G = FVH_index
        If G < BVH_index Then G = BVH_index
        If G < FH_index Then G = FH_index
        If G < BH_index Then G = BH_index

        Return G
    End Function

    ''' <summary>
    ''' Besides returning the array, this method stores every zone flux in the fields that BUG
    ''' reads, so it must be called first.
    ''' </summary>
    Public ReadOnly Property BUG_ZonalLumens As Double()
        Get
        ' BUG_ZonalLumens returns an array with luminous flux in each BUG Zone
        ' Zone_Order_Array as Double = {FL, FM, FH, FVH, BL, BM, BH, BVH, UL, UH}
        Dim CalculateFlux As New Calculation
        CalculateFlux.O_HType = O_HType
        CalculateFlux.O_VType = O_VType
        CalculateFlux.O_HorizontalAngles = O_HorizontalAngles
        CalculateFlux.O_VerticalAngles = O_VerticalAngles
        CalculateFlux.O_CandelaMultiplier = _O_CandelaMultiplier
        CalculateFlux.O_IntDistr = O_IntDistr

        ' Bounds on the one Calculation object persist between TotalLumen calls, so each step
        ' resets only the bounds that change. The horizontal range set here stays in force for all
        ' four vertical bands below it.
        CalculateFlux.Set_Start_HorizontalAngleIndex = 0
        CalculateFlux.Set_End_HorizontalAngleIndex = 90
        CalculateFlux.Set_Start_VerticalAngleIndex = 0
        CalculateFlux.Set_End_VerticalAngleIndex = 30
        ' The vertical bands are 0–30, 30–60, 60–80 and 80–90 for low, mid, high and very high,
        ' and each band shares its edge value with the next.
        Dim FL1 As Double = CalculateFlux.TotalLumen()

        CalculateFlux.Set_Start_VerticalAngleIndex = 30
        CalculateFlux.Set_End_VerticalAngleIndex = 60
        Dim FM1 As Double = CalculateFlux.TotalLumen()

        CalculateFlux.Set_Start_VerticalAngleIndex = 60
        CalculateFlux.Set_End_VerticalAngleIndex = 80
        Dim FH1 As Double = CalculateFlux.TotalLumen()

        CalculateFlux.Set_Start_VerticalAngleIndex = 80
        CalculateFlux.Set_End_VerticalAngleIndex = 90
        Dim FVH1 As Double = CalculateFlux.TotalLumen()


        ' The front zone spans both sides of horizontal 0, so it is measured as 0–90 plus 270–360,
        ' and the two halves are summed below.
        CalculateFlux.Set_Start_HorizontalAngleIndex = 270
        CalculateFlux.Set_End_HorizontalAngleIndex = 360

        CalculateFlux.Set_Start_VerticalAngleIndex = 0
        CalculateFlux.Set_End_VerticalAngleIndex = 30
        Dim FL2 As Double = CalculateFlux.TotalLumen()

        CalculateFlux.Set_Start_VerticalAngleIndex = 30
        CalculateFlux.Set_End_VerticalAngleIndex = 60
        Dim FM2 As Double = CalculateFlux.TotalLumen()

        CalculateFlux.Set_Start_VerticalAngleIndex = 60
        CalculateFlux.Set_End_VerticalAngleIndex = 80
        Dim FH2 As Double = CalculateFlux.TotalLumen()

        CalculateFlux.Set_Start_VerticalAngleIndex = 80
        CalculateFlux.Set_End_VerticalAngleIndex = 90
        Dim FVH2 As Double = CalculateFlux.TotalLumen()

        ' Front and back fluxes are kept to 0.1 lumen, which is enough for the fractional
        ' thresholds used in the index functions.
        FL = Math.Round(FL1 + FL2, 1)
        FM = Math.Round(FM1 + FM2, 1)
        FH = Math.Round(FH1 + FH2, 1)
        FVH = Math.Round(FVH1 + FVH2, 1)


        ' The back zone is the single range 90–270 between the two front halves; its result is not
        ' summed with anything.
        CalculateFlux.Set_Start_HorizontalAngleIndex = 90
        CalculateFlux.Set_End_HorizontalAngleIndex = 270

        CalculateFlux.Set_Start_VerticalAngleIndex = 0
        CalculateFlux.Set_End_VerticalAngleIndex = 30
        Dim BL1 As Double = CalculateFlux.TotalLumen()


        CalculateFlux.Set_Start_VerticalAngleIndex = 30
        CalculateFlux.Set_End_VerticalAngleIndex = 60
        Dim BM1 As Double = CalculateFlux.TotalLumen()

        CalculateFlux.Set_Start_VerticalAngleIndex = 60
        CalculateFlux.Set_End_VerticalAngleIndex = 80
        Dim BH1 As Double = CalculateFlux.TotalLumen()

        CalculateFlux.Set_Start_VerticalAngleIndex = 80
        CalculateFlux.Set_End_VerticalAngleIndex = 90
        Dim BVH1 As Double = CalculateFlux.TotalLumen()

        Me.BL = Math.Round(BL1, 1)
        Me.BM = Math.Round(BM1, 1)
        Me.BH = Math.Round(BH1, 1)
        Me.BVH = Math.Round(BVH1, 1)

        ' Uplight is taken all the way around, horizontal 0–360, over vertical 90–100 for low and
        ' 100–180 for high.
        CalculateFlux.Set_Start_HorizontalAngleIndex = 0
        CalculateFlux.Set_End_HorizontalAngleIndex = 360

        CalculateFlux.Set_Start_VerticalAngleIndex = 90
        CalculateFlux.Set_End_VerticalAngleIndex = 100
        Dim UL1 As Double = CalculateFlux.TotalLumen()

        CalculateFlux.Set_Start_VerticalAngleIndex = 100
        CalculateFlux.Set_End_VerticalAngleIndex = 180
        Dim UH1 As Double = CalculateFlux.TotalLumen()

        ' Uplight is rounded to whole lumens, unlike the other zones, and that rounding decides
        ' the exact-zero test in get_U_index.
        Me.UL = Math.Round(UL1, 0)
        Me.UH = Math.Round(UH1, 0)

        ' The fields are read back in the order given at the top of the method; callers must index
        ' the result by that position.
        Dim Zone_Order_Array() As Double = {FL, FM, FH, FVH, BL, BM, BH, BVH, UL, UH}

        Return Zone_Order_Array
        End Get
    End Property
End Class
