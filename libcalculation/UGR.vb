Imports System.Data.OleDb
Imports Meta.Numerics.Matrices
''' <summary>
''' Every member is Shared, so the class holds one luminaire at a time. Callers set H_angles and
''' V_angles, then total_flux, then IntDistr, the three luminous areas, downlight_flux and
''' zonal_flux, and finally call get_UGR. Each get_UGR run overwrites all the working fields.
''' </summary>
Public Class UGR


    ''' <summary>
    ''' Horizontal angles that index the first dimension of _IntDistr. The bracketing lookup in
    ''' get_intensity_values_for_viewing_directions expects them in ascending order.
    ''' </summary>
    Private Shared _H_Angles() As Double = {}
    ''' <summary>
    ''' Vertical angles that index the second dimension of _IntDistr, also expected in ascending
    ''' order.
    ''' </summary>
    Private Shared _V_Angles() As Double = {}
    ''' <summary>
    ''' Intensities indexed (horizontal, vertical) and normalised by the IntDistr setter to a flux
    ''' of 1000 units.
    ''' </summary>
    Private Shared _IntDistr(,) As Double = {}
    ''' <summary>
    ''' The three luminous areas are combined with the per-position coefficients from table2 in
    ''' get_RUG_crosswise and get_RUG_endwise to give the area seen from each position.
    ''' </summary>
    Private Shared _luminous_base_area As Double = 0
    Private Shared _luminous_side_area As Double = 0
    Private Shared _luminous_end_area As Double = 0
    ''' <summary>
    ''' get_UGR sets this to 1000 / total_flux, rounded to three places, and every flux term is
    ''' scaled by it; for example, total_flux 2000 gives 0.5.
    ''' </summary>
    Private Shared _Fs As Double = 0
    Private Shared _downlight_flux As Double = 0
    Private Shared _up_flux As Double = 0
    Private Shared _zonal_flux() As Double = {}
    ''' <summary>
    ''' Ten-degree zone fluxes copied from zonal_flux(0) to zonal_flux(8). calc_zonal_flux sums them
    ''' into the cumulative terms.
    ''' </summary>
    Private Shared _zonal_flux_0_10 As Double = 0
    Private Shared _zonal_flux_10_20 As Double = 0
    Private Shared _zonal_flux_20_30 As Double = 0
    Private Shared _zonal_flux_30_40 As Double = 0
    Private Shared _zonal_flux_40_50 As Double = 0
    Private Shared _zonal_flux_50_60 As Double = 0
    Private Shared _zonal_flux_60_70 As Double = 0
    Private Shared _zonal_flux_70_80 As Double = 0
    Private Shared _zonal_flux_80_90 As Double = 0
    Private Shared _total_flux As Double = 0
    Private Shared _total_bare_lamp_flux As Double = 0


    ''' <summary>
    ''' Rlo is calc_Rlo rounded, Rdlo is the downward part of it, and Rulo below is their
    ''' difference.
    ''' </summary>
    Private Shared Rlo As Double = 0
    Private Shared Rdlo As Double = 0
    Private Shared scale_factor As Double = 0 'H15, G15
    Private Shared Rulo As Double = 0 'H17, I17

    ''' <summary>
    ''' Cumulative zonal fluxes scaled by Fs. calc_zonal_flux fills them once per get_UGR call, and
    ''' they are reused for every room.
    ''' </summary>
    Private Shared flux_zL1 As Double = 0
    Private Shared flux_zl2 As Double = 0
    Private Shared flux_zl3 As Double = 0
    Private Shared flux_zl4 As Double = 0
    Private Shared flux_zl As Double = 0
    ''' <summary>
    ''' Per-room weights that set_geometric_factor_values copies from columns 1 to 4 of table4.
    ''' </summary>
    Private Shared Fgl1 As Double = 0
    Private Shared Fgl2 As Double = 0
    Private Shared Fgl3 As Double = 0
    Private Shared Fgl4 As Double = 0

    ''' <summary>
    ''' Direct shares reaching floor, walls and ceiling for the current room. Fdf and Fdw add up to
    ''' Rdlo, and Fdc equals Rulo.
    ''' </summary>
    Private Shared Fdf As Double = 0
    Private Shared Fdw As Double = 0
    Private Shared Fdc As Double = 0

    Private Shared Ftfw As Double = 0 'number associated with floor
    Private Shared Ftww As Double = 0 'number associated with wall
    Private Shared Ftcw As Double = 0 'number associated with ceiling
    ''' <summary>
    ''' Sum of the three direct shares, each weighted by its transfer factor, rounded to four
    ''' places.
    ''' </summary>
    Private Shared fuwid As Double = 0

    ''' <summary>
    ''' B comes from column 3 of table3 for the current room. Ewid = fuwid × B is the value that
    ''' both ratings are measured against.
    ''' </summary>
    Private Shared B As Double = 0
    Private Shared Ewid As Double = 0

    ''' <summary>
    ''' Row count for dt_crosswise and dt_endwise, taken from column 1 of table3.
    ''' </summary>
    Private Shared luminaires_number As Integer = 0

    ''' <summary>
    ''' One row per luminaire position, with seven columns: horizontal angle, vertical angle, weight
    ''' (-1 marks a row that is skipped), projection coefficients for the base, side and end areas,
    ''' and the interpolated intensity.
    ''' </summary>
    Private Shared dt_crosswise(,) As Double = {}
    Private Shared dt_endwise(,) As Double = {}


    Shared Property H_angles As Double()
        Get
            Return _H_Angles
        End Get
        Set(value As Double())
            _H_Angles = value
        End Set
    End Property

    Shared Property V_angles As Double()
        Get
            Return _V_Angles
        End Get
        Set(value As Double())
            _V_Angles = value
        End Set
    End Property

    Shared Property IntDistr() As Double(,)
        Get
            Return _IntDistr
        End Get
        Set(value As Double(,))
            ' The stored matrix is sized from the current angle lists, so H_angles and V_angles
            ' must be set first, and value must be at least that large.
            ReDim _IntDistr(H_angles.Length - 1, V_angles.Length - 1)
            For i = 0 To H_angles.Length - 1
                For j = 0 To V_angles.Length - 1
                    ' Rescales each value to a flux of 1000 units using total_flux, which must
                    ' already be set; for example, 250 with total_flux 5000 becomes 50.
                    _IntDistr(i, j) = (value(i, j) / total_flux) * 1000
                Next
            Next
        End Set
    End Property

    Shared Property luminous_base_area As Double
        Get
            Return _luminous_base_area
        End Get
        Set(value As Double)
            _luminous_base_area = value
        End Set
    End Property

    Shared Property luminous_side_area As Double
        Get
            Return _luminous_side_area
        End Get
        Set(value As Double)
            _luminous_side_area = value
        End Set
    End Property

    Shared Property luminous_end_area As Double
        Get
            Return _luminous_end_area
        End Get
        Set(value As Double)
            _luminous_end_area = value
        End Set
    End Property

    Shared Property Fs As Double
        Get
            Return _Fs
        End Get
        Set(value As Double)
            _Fs = value
        End Set
    End Property

    Shared Property downlight_flux As Double
        Get
            Return _downlight_flux
        End Get
        Set(value As Double)
            _downlight_flux = value
        End Set
    End Property

    Shared Property up_flux As Double
        Get
            Return _up_flux
        End Get
        Set(value As Double)
            _up_flux = value
        End Set
    End Property
    Shared Property total_flux As Double
        Get
            Return _total_flux
        End Get
        Set(value As Double)
            _total_flux = value
        End Set
    End Property

    Shared Property total_bare_lamp_flux As Double
        Get
            Return _total_bare_lamp_flux
        End Get
        Set(value As Double)
            _total_bare_lamp_flux = value
        End Set
    End Property

    Shared Property zonal_flux() As Double()

        Get
            Return _zonal_flux
        End Get
        Set(value As Double())
            ' Only the first nine elements are read: index 0 is the 0 to 10 zone, up to index 8
            ' for 80 to 90. A shorter array throws IndexOutOfRangeException.
            _zonal_flux_0_10 = value(0)
            _zonal_flux_10_20 = value(1)
            _zonal_flux_20_30 = value(2)
            _zonal_flux_30_40 = value(3)
            _zonal_flux_40_50 = value(4)
            _zonal_flux_50_60 = value(5)
            _zonal_flux_60_70 = value(6)
            _zonal_flux_70_80 = value(7)
            _zonal_flux_80_90 = value(8)
            _zonal_flux = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without a return type, so callers receive the Double(,) table as Object. The table
    ''' has 19 rows, one per room_indexes pair. It has ten columns: crosswise ratings in 0 to 4 and
    ''' endwise ratings in 5 to 9, one for each column of transfer_factor_values.
    ''' </summary>
    Shared Function get_UGR()

        ' GetUpperBound(1) of transfer_factor_values is 4, so the second bound is 4 * 2 + 1 = 9,
        ' which gives ten columns, five per viewing direction.
        Dim ugr_table(room_indexes.GetUpperBound(0), transfer_factor_values.GetUpperBound(1) * 2 + 1) As Double


        ' calc_Rlo returns 1, so Rlo is 1 and Fs reduces to 1000 / total_flux; for example, Fs is
        ' 0.5 when total_flux is 2000.
        Rlo = Math.Round(calc_Rlo(), 2)
        Fs = Math.Round(Rlo * 1000 / total_flux, 3)
        ' Example: downlight_flux 900 with Fs 0.5 gives Rdlo 0.45, so Rulo is 0.55.
        Rdlo = Math.Round(calc_Rdlo(), 2)
        Rulo = Math.Round((Rlo - Rdlo), 2)

        ' Must come after Fs is assigned, because every cumulative zonal term is multiplied by Fs.
        calc_zonal_flux()

        ' The outer loop runs over the five transfer-factor columns and the inner loop over the 19
        ' rooms. Index j selects the row in room_indexes, table3, table4 and
        ' transfer_factor_values, so their rows must stay in the same order.
        For i = 0 To transfer_factor_values.GetUpperBound(1)
            For j = 0 To room_indexes.GetUpperBound(0)
                set_geometric_factor_values(j)

                ' Example for room 0, with every zone at 100, Fs 0.5 and downlight_flux 900: 206.5
                ' × 0.69 + 300 × 0.109 + 377.35 × 0.085 + 450 × -0.016 ≈ 200.06.
                flux_zl = flux_zL1 * Fgl1 + flux_zl2 * Fgl2 + flux_zl3 * Fgl3 + flux_zl4 * Fgl4

                ' Continuing the example: Fdf is 0.2, Fdw is 0.45 − 0.2 = 0.25, and Fdc is 0.55.
                Fdf = Math.Round((flux_zl / 1000), 3)
                Fdw = Math.Round((Rdlo - Fdf), 3)
                Fdc = Math.Round((Rulo), 3)


                set_utilization_factor(j, i)

                ' With the room 0, column 0 factors 0.22, 0.422 and 0.646, fuwid = 0.044 + 0.1055
                ' + 0.3553 = 0.5048. With B at 125, Ewid becomes 63.1.
                fuwid = Math.Round((Fdf * Ftfw + Fdw * Ftww + Fdc * Ftcw), 4)
                set_B_value(j)
                Ewid = Math.Round((fuwid * B), 2)
                set_luminaires_number(j)

                ' ReDim discards the previous room's rows. set_table then fills exactly
                ' luminaires_number rows, because table3's count equals twice the number of
                ' positions matched in table2.
                ReDim dt_crosswise(luminaires_number - 1, 6)
                ReDim dt_endwise(luminaires_number - 1, 6)

                ' Must run before the interpolation, which reads the angles written here and
                ' stores its results in column 6.
                set_table(room_indexes(j, 0), room_indexes(j, 1))
                get_intensity_values_for_viewing_directions()

                ugr_table(j, i) = get_RUG_crosswise()
                ' Endwise results sit five columns to the right of the crosswise ones.
                ugr_table(j, i + 5) = get_RUG_endwise() 'i + number of columns in transfer_factor_values(k, l) 

            Next
        Next

        Return ugr_table

    End Function

    Private Shared Sub calc_zonal_flux()

        Dim flux_0_40 As Double = _zonal_flux_0_10 + _zonal_flux_10_20 + _zonal_flux_20_30 + _zonal_flux_30_40 'N43
        Dim flux_0_60 As Double = flux_0_40 + _zonal_flux_40_50 + _zonal_flux_50_60 'N42
        Dim flux_0_70 As Double = flux_0_60 + _zonal_flux_60_70
        ' Example with every zone at 100 and Fs at 0.5: flux_zL1 = (400 + 13) × 0.5 = 206.5,
        ' flux_zl2 = 600 × 0.5 = 300, and flux_zl3 = (700 + 54.7) × 0.5 = 377.35. Each is rounded
        ' to two places.
        flux_zL1 = Math.Round((flux_0_40 + 0.13 * _zonal_flux_40_50) * Fs, 2)
        flux_zl2 = Math.Round((flux_0_60) * Fs, 2)
        flux_zl3 = Math.Round((flux_0_70 + 0.547 * _zonal_flux_70_80) * Fs, 2)
        ' Uses downlight_flux directly rather than a zone sum, so that property must be set before
        ' get_UGR is called.
        flux_zl4 = Math.Round((downlight_flux) * Fs, 2)

    End Sub


    ''' <summary>
    ''' Always returns 1, which makes Rlo equal 1 in get_UGR.
    ''' </summary>
    Private Shared Function calc_Rlo() As Double

        Return 1

    End Function


    ''' <summary>
    ''' Depends on Fs, so it is only meaningful after get_UGR has set Fs.
    ''' </summary>
    Private Shared Function calc_Rdlo() As Double

        Return downlight_flux * Fs / 1000
    End Function

    Private Shared Function calc_scale_factor() As Double

        Return 1

    End Function

    ''' <summary>
    ''' i is the room row. Column 0 of table4 is not read here.
    ''' </summary>
    Private Shared Sub set_geometric_factor_values(ByVal i As Integer)

        Fgl1 = table4(i, 1)
        Fgl2 = table4(i, 2)
        Fgl3 = table4(i, 3)
        Fgl4 = table4(i, 4)

    End Sub

    ''' <summary>
    ''' Picks the floor, wall and ceiling transfer factors for one room row and one of the five
    ''' columns.
    ''' </summary>
    Private Shared Sub set_utilization_factor(ByVal room_index As Integer, ByVal transfer_factor_values_index As Integer)

        Ftfw = transfer_factor_values(room_index, transfer_factor_values_index, 0)
        Ftww = transfer_factor_values(room_index, transfer_factor_values_index, 1)
        Ftcw = transfer_factor_values(room_index, transfer_factor_values_index, 2)
    End Sub

    Private Shared Sub set_B_value(ByVal i As Integer)
        ' Column 3 of table3; for example, 125 for the first room.
        B = table3(i, 3)
    End Sub

    Private Shared Sub set_luminaires_number(ByVal i As Integer)
        ' Column 1 of table3 holds the position count; for example, 4 for the 2 × 2 room and 96
        ' for the 12 × 8 room.
        luminaires_number = CInt(table3(i, 1))
    End Sub


    ''' <summary>
    ''' Room sizes as pairs, passed to set_table as ROOM_X and ROOM_Y.
    ''' </summary>
    Private Shared room_indexes(,) As Integer = {
      {2, 2}, {2, 3}, {2, 4}, {2, 6}, {2, 8}, {2, 12},
      {4, 2}, {4, 3}, {4, 4}, {4, 6}, {4, 8}, {4, 12},
      {8, 4}, {8, 6}, {8, 8}, {8, 12},
      {12, 4}, {12, 6}, {12, 8}}

    ''' <summary>
    ''' Indexed (room, column, surface), where surfaces 0, 1 and 2 are read as the floor, wall and
    ''' ceiling factors.
    ''' </summary>
    Private Shared transfer_factor_values(,,) As Double = {
      {
       {0.22, 0.422, 0.646},
       {0.188, 0.217, 0.553},
       {0.198, 0.38, 0.445},
       {0.172, 0.198, 0.386},
       {0.157, 0.181, 0.227}
      },
      {
       {0.199, 0.376, 0.571},
       {0.173, 0.196, 0.497},
       {0.178, 0.338, 0.393},
       {0.157, 0.179, 0.346},
       {0.141, 0.162, 0.203}
      },
      {
       {0.187, 0.351, 0.531},
       {0.164, 0.184, 0.465},
       {0.166, 0.314, 0.365},
       {0.148, 0.167, 0.324},
       {0.132, 0.151, 0.19}
      },
      {
       {0.174, 0.322, 0.488},
       {0.154, 0.171, 0.432},
       {0.154, 0.287, 0.335},
       {0.138, 0.155, 0.301},
       {0.123, 0.139, 0.176}
      },
      {
       {0.167, 0.307, 0.466},
       {0.149, 0.164, 0.415},
       {0.147, 0.273, 0.32},
       {0.133, 0.147, 0.288},
       {0.118, 0.132, 0.169}
      },
      {
       {0.16, 0.29, 0.443},
       {0.143, 0.156, 0.397},
       {0.141, 0.257, 0.304},
       {0.128, 0.14, 0.276},
       {0.113, 0.124, 0.161}
      },
      {
       {0.187, 0.351, 0.531},
       {0.164, 0.184, 0.465},
       {0.166, 0.314, 0.364},
       {0.148, 0.167, 0.324},
       {0.132, 0.151, 0.19}
      },
      {
       {0.158, 0.295, 0.439},
       {0.142, 0.159, 0.393},
       {0.14, 0.263, 0.301},
       {0.126, 0.143, 0.272},
       {0.112, 0.128, 0.159}
      },
      {
       {0.142, 0.265, 0.389},
       {0.129, 0.144, 0.351},
       {0.125, 0.235, 0.267},
       {0.114, 0.129, 0.244},
       {0.1, 0.115, 0.142}
      },
      {
       {0.124, 0.23, 0.335},
       {0.114, 0.127, 0.307},
       {0.108, 0.204, 0.23},
       {0.1, 0.113, 0.212},
       {0.087, 0.101, 0.124}
      },
      {
       {0.115, 0.211, 0.307},
       {0.106, 0.117, 0.283},
       {0.1, 0.187, 0.211},
       {0.093, 0.104, 0.196},
       {0.081, 0.092, 0.114}
      },
      {
       {0.105, 0.19, 0.279},
       {0.098, 0.106, 0.259},
       {0.091, 0.167, 0.191},
       {0.085, 0.094, 0.179},
       {0.074, 0.083, 0.104}
      },
      {
       {0.115, 0.211, 0.307},
       {0.106, 0.117, 0.283},
       {0.1, 0.187, 0.211},
       {0.093, 0.104, 0.196},
       {0.081, 0.092, 0.114}
      },
      {
       {0.094, 0.175, 0.247},
       {0.088, 0.098, 0.231},
       {0.081, 0.154, 0.169},
       {0.076, 0.087, 0.158},
       {0.066, 0.077, 0.092}
      },
      {
       {0.083, 0.155, 0.215},
       {0.078, 0.088, 0.203},
       {0.071, 0.137, 0.147},
       {0.067, 0.078, 0.14},
       {0.058, 0.069, 0.081}
      },
      {
       {0.071, 0.133, 0.183},
       {0.067, 0.076, 0.174},
       {0.061, 0.117, 0.125},
       {0.058, 0.067, 0.12},
       {0.049, 0.059, 0.069}
      },
      {
       {0.105, 0.19, 0.279},
       {0.098, 0.106, 0.259},
       {0.091, 0.167, 0.191},
       {0.085, 0.094, 0.179},
       {0.074, 0.083, 0.104}
      },
      {
       {0.083, 0.153, 0.216},
       {0.078, 0.086, 0.204},
       {0.071, 0.134, 0.148},
       {0.068, 0.077, 0.14},
       {0.058, 0.067, 0.081}
      },
      {
       {0.071, 0.133, 0.183},
       {0.067, 0.076, 0.174},
       {0.061, 0.117, 0.125},
       {0.058, 0.067, 0.12},
       {0.049, 0.059, 0.069}
      }
    }

    ''' <summary>
    ''' Each row holds two position coordinates that set_table matches, then the horizontal angle,
    ''' the vertical angle, the weight (-1 to skip), and the base, side and end projection
    ''' coefficients.
    ''' </summary>
    Private Shared table2(,) As Double = {
        {0.5, 0.5, 45.0, 35.26, -1, 0.8165, 0.4082, 0.4082},
        {0.5, 1.5, 18.43, 57.69, 0.00412, 0.5345, 0.8018, 0.2673},
        {0.5, 2.5, 11.31, 68.58, 0.00541, 0.3651, 0.9129, 0.1826},
        {0.5, 3.5, 8.13, 74.21, 0.00473, 0.2722, 0.9526, 0.1361},
        {0.5, 4.5, 6.34, 77.55, 0.00386, 0.2157, 0.9705, 0.1078},
        {0.5, 5.5, 5.19, 79.74, 0.0038, 0.1782, 0.98, 0.0891},
        {0.5, 6.5, 4.4, 81.28, 0.00243, 0.1516, 0.9855, 0.0758},
        {0.5, 7.5, 3.81, 82.42, 0.00197, 0.1319, 0.9891, 0.0659},
        {0.5, 8.5, 3.37, 83.3, 0.00163, 0.1166, 0.9915, 0.0583},
        {0.5, 9.5, 3.01, 84.0, 0.00137, 0.1045, 0.9931, 0.0523},
        {0.5, 10.5, 2.73, 84.57, 0.00116, 0.0947, 0.9944, 0.0474},
        {0.5, 11.5, 2.49, 85.03, 0.001, 0.0865, 0.9953, 0.0433},
        {1.5, 0.5, 71.57, 57.69, -1, 0.5345, 0.2673, 0.8018},
        {1.5, 1.5, 45.0, 64.76, 0.00155, 0.4264, 0.6396, 0.6396},
        {1.5, 2.5, 30.96, 71.07, 0.00294, 0.3244, 0.8111, 0.4867},
        {1.5, 3.5, 23.2, 75.29, 0.00329, 0.254, 0.889, 0.381},
        {1.5, 4.5, 18.43, 78.1, 0.00292, 0.2063, 0.9283, 0.3094},
        {1.5, 5.5, 15.26, 80.05, 0.00249, 0.1728, 0.9503, 0.2592},
        {1.5, 6.5, 12.99, 81.47, 0.0029, 0.1482, 0.9636, 0.2224},
        {1.5, 7.5, 11.31, 82.55, 0.00177, 0.1296, 0.9723, 0.1945},
        {1.5, 8.5, 10.01, 83.39, 0.0015, 0.1151, 0.9782, 0.1726},
        {1.5, 9.5, 8.97, 84.06, 0.00129, 0.1034, 0.9825, 0.1551},
        {1.5, 10.5, 8.13, 84.61, 0.00111, 0.0939, 0.9856, 0.1408},
        {1.5, 11.5, 7.43, 85.07, 0.00097, 0.0859, 0.9879, 0.1289},
        {2.5, 0.5, 78.69, 68.58, -1, 0.3651, 0.1826, 0.9129},
        {2.5, 1.5, 59.04, 71.07, 0.00053, 0.3244, 0.4867, 0.8111},
        {2.5, 2.5, 45.0, 74.21, 0.00119, 0.2722, 0.6804, 0.6804},
        {2.5, 3.5, 35.54, 76.91, 0.00166, 0.2265, 0.7926, 0.5661},
        {2.5, 4.5, 29.05, 79.01, 0.00183, 0.1907, 0.8581, 0.4767},
        {2.5, 5.5, 24.44, 80.6, 0.00176, 0.1633, 0.8981, 0.4082},
        {2.5, 6.5, 21.04, 81.83, 0.00159, 0.1421, 0.9239, 0.3553},
        {2.5, 7.5, 18.43, 82.79, 0.0014, 0.1255, 0.9412, 0.3137},
        {2.5, 8.5, 16.39, 83.56, 0.00124, 0.1122, 0.9533, 0.2804},
        {2.5, 9.5, 14.74, 84.19, 0.0019, 0.1013, 0.9621, 0.2532},
        {2.5, 10.5, 13.39, 84.71, 0.00096, 0.0923, 0.9687, 0.2306},
        {2.5, 11.5, 12.26, 85.14, 0.00084, 0.0847, 0.9737, 0.2117},
        {3.5, 0.5, 81.87, 74.21, -1, 0.2722, 0.1361, 0.9526},
        {3.5, 1.5, 66.8, 75.29, 0.00024, 0.254, 0.381, 0.889},
        {3.5, 2.5, 54.46, 76.91, 0.00053, 0.2265, 0.5661, 0.7926},
        {3.5, 3.5, 45.0, 78.58, 0.00083, 0.198, 0.6931, 0.6931},
        {3.5, 4.5, 37.87, 80.05, 0.0015, 0.1728, 0.7775, 0.6047},
        {3.5, 5.5, 32.47, 81.28, 0.00115, 0.1516, 0.8339, 0.5307},
        {3.5, 6.5, 28.3, 82.29, 0.00113, 0.1342, 0.8725, 0.4698},
        {3.5, 7.5, 25.02, 83.11, 0.0016, 0.12, 0.8996, 0.4198},
        {3.5, 8.5, 22.38, 83.79, 0.00099, 0.1081, 0.9193, 0.3785},
        {3.5, 9.5, 20.22, 84.36, 0.0009, 0.0983, 0.9338, 0.344},
        {3.5, 10.5, 18.43, 84.84, 0.00081, 0.09, 0.9448, 0.3149},
        {3.5, 11.5, 16.93, 85.24, 0.00073, 0.0829, 0.9534, 0.2902},
        {4.5, 0.5, 83.66, 77.55, -1, 0.2157, 0.1078, 0.9705},
        {4.5, 1.5, 71.57, 78.1, 0.00015, 0.2063, 0.3094, 0.9283},
        {4.5, 2.5, 60.95, 79.01, 0.00027, 0.1907, 0.4767, 0.8581},
        {4.5, 3.5, 52.13, 80.05, 0.00045, 0.1728, 0.6047, 0.7775},
        {4.5, 4.5, 45.0, 81.07, 0.00059, 0.1552, 0.6985, 0.6985},
        {4.5, 5.5, 39.29, 81.99, 0.00072, 0.1393, 0.7664, 0.6271},
        {4.5, 6.5, 34.7, 82.79, 0.00077, 0.1255, 0.8157, 0.5647},
        {4.5, 7.5, 30.96, 83.48, 0.00078, 0.1136, 0.8519, 0.5112},
        {5.5, 0.5, 84.81, 79.74, -1, 0.1782, 0.0891, 0.98},
        {5.5, 1.5, 74.74, 80.05, -1, 0.1728, 0.2592, 0.9503},
        {5.5, 2.5, 65.56, 80.6, 0.00017, 0.1633, 0.4082, 0.8981},
        {5.5, 3.5, 57.53, 81.28, 0.00026, 0.1516, 0.5307, 0.8339},
        {5.5, 4.5, 50.71, 81.99, 0.00036, 0.1393, 0.6271, 0.7664},
        {5.5, 5.5, 45.0, 82.67, 0.00044, 0.1275, 0.7013, 0.7013},
        {5.5, 6.5, 40.24, 83.3, 0.00052, 0.1166, 0.7582, 0.6415},
        {5.5, 7.5, 36.25, 83.86, 0.00056, 0.1069, 0.8018, 0.588}
    }

    ''' <summary>
    ''' Rows follow room_indexes. Only columns 1 and 3 are read.
    ''' </summary>
    Private Shared table3(,) As Double = {
        {1, 4, 32, 125},
        {1.2, 6, 40, 150},
        {1.33, 8, 48, 166.67},
        {1.5, 12, 64, 187.5},
        {1.6, 16, 80, 200},
        {1.71, 24, 112, 214.29},
        {1.33, 8, 48, 166.67},
        {1.71, 12, 56, 214.29},
        {2.0, 16, 64, 250},
        {2.4, 24, 80, 300},
        {2.67, 32, 96, 333.33},
        {3.0, 48, 128, 375},
        {2.67, 32, 96, 333.33},
        {3.43, 48, 112, 428.57},
        {4.0, 64, 128, 500},
        {4.8, 96, 160, 600},
        {3, 48, 128, 375},
        {4, 72, 144, 500},
        {4.8, 96, 160, 600}
    }

    ''' <summary>
    ''' Rows follow room_indexes. Columns 1 to 4 are the weights for the four cumulative zonal
    ''' fluxes.
    ''' </summary>
    Private Shared table4(,) As Double = {
        {1, 0.69, 0.109, 0.085, -0.016},
        {1.2, 0.578, 0.2, 0.127, -0.018},
        {1.33, 0.528, 0.218, 0.17, -0.017},
        {1.5, 0.485, 0.215, 0.222, -0.012},
        {1.6, 0.466, 0.207, 0.249, -0.006},
        {1.71, 0.448, 0.198, 0.272, 0.005},
        {1.33, 0.528, 0.218, 0.17, -0.017},
        {1.71, 0.394, 0.275, 0.268, -0.02},
        {2.0, 0.338, 0.257, 0.351, -0.018},
        {2.4, 0.296, 0.203, 0.449, -0.006},
        {2.67, 0.28, 0.165, 0.499, 0.006},
        {3.0, 0.264, 0.125, 0.541, 0.027},
        {2.67, 0.28, 0.165, 0.499, 0.006},
        {3.43, 0.248, 0.058, 0.628, 0.032},
        {4.0, 0.239, -0.012, 0.69, 0.058},
        {4.8, 0.232, -0.084, 0.74, 0.098},
        {3.0, 0.264, 0.125, 0.541, 0.027},
        {4, 0.238, -0.003, 0.677, 0.063},
        {4.8, 0.232, -0.084, 0.74, 0.098}
       }


    ''' <summary>
    ''' Builds the position rows for one room size. Every table2 row found in the grid is written
    ''' twice: at index n in the first half, and as a mirrored copy at index m in the second half.
    ''' </summary>
    Private Shared Sub set_table(ByVal ROOM_X As Integer, ByVal ROOM_Y As Integer)
        Dim venue_x As Double = 0.0
        Dim venue_y As Double = 0.0
        Dim h As Integer = 2
        Dim n As Integer = 0
        ' m starts halfway through the arrays, so the mirrored copies land after the direct ones.
        Dim m As Integer = CInt(ROOM_X * ROOM_Y / 2)
        For i = 2 To ROOM_X + 1
            ' venue_x steps by 0.5 (0.5, 1.0, 1.5 and so on), while table2's first coordinate only
            ' takes the values 0.5, 1.5, 2.5 and so on, so only every other i finds a row. For
            ' ROOM_X 4 and ROOM_Y 2, four positions match, so n ends at 4 and m runs from 4 to 7,
            ' filling the eight rows that table3 gives.
            venue_x = i / 2 - 0.5
            For j = 2 To ROOM_Y + 1
                ' venue_y steps by 1, from 0.5 to ROOM_Y − 0.5.
                venue_y = j - 1.5
                For k = 0 To table2.GetUpperBound(0)
                    ' Exact equality works here because every compared value is a multiple of one
                    ' half, which Double represents exactly.
                    If (table2(k, 0) = venue_x AndAlso table2(k, 1) = venue_y) Then

                        dt_crosswise(n, 0) = table2(k, 2)
                        dt_crosswise(n, 1) = table2(k, 3)
                        dt_crosswise(n, 2) = table2(k, 4)
                        dt_crosswise(n, 3) = table2(k, 5)
                        dt_crosswise(n, 4) = table2(k, 6)
                        dt_crosswise(n, 5) = table2(k, 7)
                        dt_crosswise(n, 6) = 0
                        ' The crosswise mirror reflects the horizontal angle across 0/360 degrees;
                        ' for example, 45 becomes 315.
                        dt_crosswise(m, 0) = 360 - table2(k, 2)
                        dt_crosswise(m, 1) = table2(k, 3)
                        dt_crosswise(m, 2) = table2(k, 4)
                        dt_crosswise(m, 3) = table2(k, 5)
                        dt_crosswise(m, 4) = table2(k, 6)
                        dt_crosswise(m, 5) = table2(k, 7)
                        dt_crosswise(m, 6) = 0
                        ' Endwise rows turn the angle by 90 degrees, giving 90 + h and 90 − h; for
                        ' example, 135 and 45 when h is 45.
                        dt_endwise(n, 0) = 90 + table2(k, 2)
                        dt_endwise(n, 1) = table2(k, 3)
                        dt_endwise(n, 2) = table2(k, 4)
                        dt_endwise(n, 3) = table2(k, 5)
                        dt_endwise(n, 4) = table2(k, 6)
                        dt_endwise(n, 5) = table2(k, 7)
                        dt_endwise(n, 6) = 0
                        dt_endwise(m, 0) = 90 - table2(k, 2)
                        dt_endwise(m, 1) = table2(k, 3)
                        dt_endwise(m, 2) = table2(k, 4)
                        dt_endwise(m, 3) = table2(k, 5)
                        dt_endwise(m, 4) = table2(k, 6)
                        dt_endwise(m, 5) = table2(k, 7)
                        dt_endwise(m, 6) = 0
                        n += 1
                        m += 1
                        ' Stops at the first matching row, so each grid position contributes at
                        ' most one pair.
                        Exit For
                    End If
                Next
            Next
        Next

    End Sub


    ''' <summary>
    ''' Fills column 6 of both tables by bilinear interpolation in IntDistr. Rows whose weight is -1
    ''' are skipped and keep 0.
    ''' </summary>
    Private Shared Sub get_intensity_values_for_viewing_directions()
        Dim h_angle As Double = 0
        Dim v_angle As Double = 0
        Dim h_angle_min As Double = 0
        Dim v_angle_min As Double = 0
        Dim h_angle_max As Double = 0
        Dim v_angle_max As Double = 0
        Dim i_min_h As Integer = 0
        Dim j_min_v As Integer = 0
        Dim i_max_h As Integer = 0
        Dim j_max_v As Integer = 0
        Dim I11 As Double = 0
        Dim I12 As Double = 0
        Dim I21 As Double = 0
        Dim I22 As Double = 0

        For i = 0 To dt_crosswise.GetUpperBound(0)
            If (dt_crosswise(i, 2) <> -1) Then
                h_angle = dt_crosswise(i, 0)
                v_angle = dt_crosswise(i, 1)

                ' Finds the first listed angle that is not below the target and pairs it with the
                ' one before it. The target must therefore lie above H_angles(0) and not beyond
                ' the last entry.
                For j = 0 To H_angles.Length - 1
                    If (H_angles(j) >= h_angle) Then
                        h_angle_min = H_angles(j - 1)
                        i_min_h = j - 1
                        h_angle_max = H_angles(j)
                        i_max_h = j
                        Exit For
                    End If
                Next
                ' The same bracketing, applied along the vertical angles.
                For j = 0 To V_angles.Length - 1
                    If (V_angles(j) >= v_angle) Then
                        v_angle_min = V_angles(j - 1)
                        j_min_v = j - 1
                        v_angle_max = V_angles(j)
                        j_max_v = j
                        Exit For
                    End If
                Next
                ' IntDistr returns the already normalised values, so the interpolated intensities
                ' are per 1000 units of flux.
                I11 = IntDistr(i_min_h, j_min_v)
                I12 = IntDistr(i_min_h, j_max_v)
                I21 = IntDistr(i_max_h, j_min_v)
                I22 = IntDistr(i_max_h, j_max_v)
                dt_crosswise(i, 6) = Bilinear_Interpolation(h_angle, v_angle, h_angle_min, h_angle_max, v_angle_min, v_angle_max, I11, I12, I21, I22)
            End If

        Next
        ' The same steps for the endwise table, whose horizontal angles are 90 plus or minus the
        ' table2 angle.
        For i = 0 To dt_endwise.GetUpperBound(0)
            If (dt_endwise(i, 2) <> -1) Then
                h_angle = dt_endwise(i, 0)
                v_angle = dt_endwise(i, 1)

                For j = 0 To H_angles.Length - 1
                    If (H_angles(j) >= h_angle) Then
                        h_angle_min = H_angles(j - 1)
                        i_min_h = j - 1
                        h_angle_max = H_angles(j)
                        i_max_h = j
                        Exit For
                    End If
                Next
                For j = 0 To V_angles.Length - 1
                    If (V_angles(j) >= v_angle) Then
                        v_angle_min = V_angles(j - 1)
                        j_min_v = j - 1
                        v_angle_max = V_angles(j)
                        j_max_v = j
                        Exit For
                    End If
                Next
                I11 = IntDistr(i_min_h, j_min_v)
                I12 = IntDistr(i_min_h, j_max_v)
                I21 = IntDistr(i_max_h, j_min_v)
                I22 = IntDistr(i_max_h, j_max_v)
                dt_endwise(i, 6) = Bilinear_Interpolation(h_angle, v_angle, h_angle_min, h_angle_max, v_angle_min, v_angle_max, I11, I12, I21, I22)
            End If
        Next

    End Sub


    ''' <summary>
    ''' For each kept row, divides weight × intensity² by the projected luminous area and adds it to
    ''' a running sum. Returns 8 × log10(sum / Ewid), rounded to one decimal place.
    ''' </summary>
    Private Shared Function get_RUG_crosswise()
        Dim luminaire_surface_projection As Double = 0
        Dim summa_Ewim As Double = 0
        Dim ugr_value As Double = 0

        For i = 0 To dt_crosswise.GetUpperBound(0)
            If (dt_crosswise(i, 2) <> -1) Then
                ' Crosswise pairs the base area with column 3, the side area with column 4 and the
                ' end area with column 5.
                luminaire_surface_projection = luminous_base_area * dt_crosswise(i, 3) + luminous_side_area * dt_crosswise(i, 4) + luminous_end_area * dt_crosswise(i, 5)
                summa_Ewim += dt_crosswise(i, 2) * (dt_crosswise(i, 6) ^ 2) / luminaire_surface_projection
            End If
        Next
        ' This equals 8 × log10(summa_Ewim / Ewid); for example, a sum of 6310 against Ewid 63.1
        ' gives 8 × 2 = 16.0. If every row is skipped, the sum stays 0 and Log10 returns negative
        ' infinity.
        ugr_value = 8 * Math.Log10(summa_Ewim) - 8 * Math.Log10(Ewid)
        ugr_value = Math.Round(ugr_value, 1)
        Return ugr_value
    End Function


    Private Shared Function get_RUG_endwise()
        Dim luminaire_surface_projection As Double = 0
        Dim summa_Ewim As Double = 0
        Dim ugr_value As Double = 0

        For i = 0 To dt_endwise.GetUpperBound(0)
            If (dt_endwise(i, 2) <> -1) Then
                ' Endwise swaps the side and end coefficients relative to crosswise, matching the
                ' 90-degree turn of its horizontal angles.
                luminaire_surface_projection = luminous_base_area * dt_endwise(i, 3) + luminous_side_area * dt_endwise(i, 5) + luminous_end_area * dt_endwise(i, 4)
                summa_Ewim += dt_endwise(i, 2) * (dt_endwise(i, 6) ^ 2) / luminaire_surface_projection
            End If
        Next
        ' The same final step as the crosswise rating, against the same Ewid.
        ugr_value = 8 * Math.Log10(summa_Ewim) - 8 * Math.Log10(Ewid)
        ugr_value = Math.Round(ugr_value, 1)
        Return ugr_value
    End Function

    ''' <summary>
    ''' The parameters have no declared type, so they are Object and the arithmetic is late-bound. C
    ''' lies between C1 and C2 on the horizontal axis and G between G1 and G2 on the vertical axis.
    ''' I11 and I21 sit at G1, and I12 and I22 sit at G2.
    ''' </summary>
    Private Shared Function Bilinear_Interpolation(ByVal C, ByVal G, ByVal C1, ByVal C2, ByVal G1, ByVal G2, ByVal I11, ByVal I12, ByVal I21, ByVal I22)
        ' Interpolates along the horizontal angle at G1; for example, C at 5 between 0 and 10,
        ' with I11 at 100 and I21 at 200, gives 150.
        Dim Iu As Double = ((C2 - C) / (C2 - C1)) * I11 + ((C - C1) / (C2 - C1)) * I21
        Dim Il As Double = ((C2 - C) / (C2 - C1)) * I12 + ((C - C1) / (C2 - C1)) * I22
        Dim I As Double = ((G2 - G) / (G2 - G1)) * Iu + ((G - G1) / (G2 - G1)) * Il
        Return I
    End Function

End Class
