Option Explicit On
Imports System.Math
Imports System.Drawing
Imports System.Data.OleDb


''' <summary>
''' Works as a static pipeline: the caller fills the Shared input properties, then UGR_table
''' rebuilds two observer-position tables, interpolates intensities into luminance terms, sums them
''' per room, derives background luminance from zonal flux and transfer factors, and returns the
''' glare values. All working data lives in Shared fields, so each call overwrites the previous
''' call's intermediate results.
''' </summary>
Public Class UGR2

#Region "Input Variables"

    ''' <summary>
    ''' Angle grids of the intensity table; both must be ascending for the bracketing search in
    ''' get_luminaire_specific_values_in_viewing_directions.
    ''' </summary>
    Private Shared _O_HorizontalAngles As Double() = {}
    Public Shared Property O_HorizontalAngles As Double()
        Get
            Return _O_HorizontalAngles
        End Get
        Set(value As Double())
            _O_HorizontalAngles = value
        End Set
    End Property

    Private Shared _O_VerticalAngles As Double() = {}
    Public Shared Property O_VerticalAngles As Double()
        Get
            Return _O_VerticalAngles
        End Get
        Set(value As Double())
            _O_VerticalAngles = value
        End Set
    End Property

    ''' <summary>
    ''' Holds intensities rescaled per 1000 lm, indexed (horizontal angle, vertical angle).
    ''' </summary>
    Private Shared _O_IntDistr As Double(,) = New Double(-1, -1) {}
    Public Shared Property O_IntDistr As Double(,)
        Get
            Return _O_IntDistr
        End Get
        Set(value As Double(,))

            ' The array is sized from the two angle arrays, not from value, so O_HorizontalAngles,
            ' O_VerticalAngles and total_flux must be set before this property; with total_flux
            ' still 0 the quotients become infinite or NaN.
            ReDim _O_IntDistr(O_HorizontalAngles.Length - 1, O_VerticalAngles.Length - 1)
            For i As Integer = 0 To O_HorizontalAngles.Length - 1
                For j As Integer = 0 To O_VerticalAngles.Length - 1
                    ' Example: 250 out of a total_flux of 2000 lm is stored as 125.
                    _O_IntDistr(i, j) = (value(i, j) / total_flux) * 1000
                Next
            Next

        End Set
    End Property

    ''' <summary>
    ''' Scales the whole observer grid and the room extents; both grid loops and the T_max/H_max
    ''' limits are multiples of it.
    ''' </summary>
    Private Shared _mounting_height As Double = 2
    Public Shared Property mounting_height As Double

        Get
            Return _mounting_height
        End Get
        Set(value As Double)
            _mounting_height = value
        End Set
    End Property

    ''' <summary>
    ''' Used twice in the grid: as the first offset and, multiplied by mounting_height, as the step.
    ''' </summary>
    Private Shared _spacing As Double = 0.5

    Public Shared Property spacing As Double

        Get
            Return _spacing
        End Get
        Set(value As Double)
            _spacing = value
        End Set
    End Property

    ''' <summary>
    ''' The three luminous areas weight the projected area in the A column; if all three stay 0,
    ''' every luminance becomes infinite or NaN.
    ''' </summary>
    Private Shared _luminous_base_area As Double = 0

    Public Shared Property luminous_base_area As Double

        Get
            Return _luminous_base_area
        End Get
        Set(value As Double)
            _luminous_base_area = value
        End Set
    End Property

    Private Shared _luminous_end_area As Double = 0

    Public Shared Property luminous_end_area As Double

        Get
            Return _luminous_end_area
        End Get
        Set(value As Double)
            _luminous_end_area = value
        End Set
    End Property

    Private Shared _luminous_side_area As Double = 0

    Public Shared Property luminous_side_area As Double

        Get
            Return _luminous_side_area
        End Get
        Set(value As Double)
            _luminous_side_area = value
        End Set
    End Property

    ''' <summary>
    ''' Also the divisor in the O_IntDistr setter, so it has to be set before that property.
    ''' </summary>
    Private Shared _total_flux As Double = 0

    Public Shared Property total_flux As Double

        Get
            Return _total_flux
        End Get
        Set(value As Double)
            _total_flux = value
        End Set
    End Property

    ''' <summary>
    ''' Divisor in get_zonal_lumens and get_Fuwid; it must be non-zero.
    ''' </summary>
    Private Shared _total_bare_lamp_flux As Double = 0

    Public Shared Property total_bare_lamp_flux As Double

        Get
            Return _total_bare_lamp_flux
        End Get
        Set(value As Double)
            _total_bare_lamp_flux = value
        End Set
    End Property

    ''' <summary>
    ''' The nine 10-degree zone fluxes, cached separately because get_zonal_lumens adds them in
    ''' different cumulative groups.
    ''' </summary>
    Private Shared _zonal_flux As Double() = {}
    Private Shared _zonal_flux_0_10 As Double = 0
    Private Shared _zonal_flux_10_20 As Double = 0
    Private Shared _zonal_flux_20_30 As Double = 0
    Private Shared _zonal_flux_30_40 As Double = 0
    Private Shared _zonal_flux_40_50 As Double = 0
    Private Shared _zonal_flux_50_60 As Double = 0
    Private Shared _zonal_flux_60_70 As Double = 0
    Private Shared _zonal_flux_70_80 As Double = 0
    Private Shared _zonal_flux_80_90 As Double = 0

    Public Shared Property zonal_flux As Double()

        Get
            Return _zonal_flux
        End Get
        Set(value As Double())
            ' value needs at least nine elements; a shorter array throws IndexOutOfRangeException
            ' after _zonal_flux has already been replaced.
            _zonal_flux = value
            _zonal_flux_0_10 = value(0)
            _zonal_flux_10_20 = value(1)
            _zonal_flux_20_30 = value(2)
            _zonal_flux_30_40 = value(3)
            _zonal_flux_40_50 = value(4)
            _zonal_flux_50_60 = value(5)
            _zonal_flux_60_70 = value(6)
            _zonal_flux_70_80 = value(7)
            _zonal_flux_80_90 = value(8)

        End Set
    End Property

#End Region


#Region "Variable"

    ''' <summary>
    ''' Rebuilt on every UGR_table call; rows are added in lockstep, so row i describes the same
    ''' grid position in both tables.
    ''' </summary>
    Private Shared dt_crosswise As New DataTable
    Private Shared dt_endwise As New DataTable

    ''' <summary>
    ''' Nineteen room sizes as multiples of mounting_height; row k here matches row k of table4,
    ''' transfer_factor_values and every per-room array below.
    ''' </summary>
    Private Shared room_indeces As Integer(,) = {{2, 2}, {2, 3}, {2, 4}, {2, 6}, {2, 8}, {2, 12}, {4, 2}, {4, 3}, {4, 4}, {4, 6}, {4, 8}, {4, 12}, {8, 4}, {8, 6}, {8, 8}, {8, 12}, {12, 4}, {12, 6}, {12, 8}}
    ''' <summary>
    ''' Per-room sums of the L^2*w/p^2 column; get_summed_L_values adds with +=, so these must be
    ''' zeroed before each run.
    ''' </summary>
    Private Shared L_dt_endwise As Double() = New Double(18) {}
    Private Shared L_dt_crosswise As Double() = New Double(18) {}
    ''' <summary>
    ''' Indexed (room, reflectance case 0-4).
    ''' </summary>
    Private Shared Lb_dt_endwise As Double(,) = New Double(18, 4) {}
    Private Shared Lb_dt_crosswise As Double(,) = New Double(18, 4) {}
    Private Shared UGR_endwise As Double(,) = New Double(18, 4) {}
    Private Shared UGR_crosswise As Double(,) = New Double(18, 4) {}

    ''' <summary>
    ''' Ratios and zonal sums set by get_zonal_lumens and read later by get_Fuwid.
    ''' </summary>
    Private Shared Rlo As Double = 0
    Private Shared Rdlo As Double = 0
    Private Shared Rulo As Double = 0
    Private Shared Fs As Double = 0

    Private Shared zonal_flux_41_4 As Double = 0
    Private Shared zonal_flux_60_0 As Double = 0
    Private Shared zonal_flux_75_5 As Double = 0
    Private Shared zonal_flux_90_0 As Double = 0

    ''' <summary>
    ''' Filled by set_utilization_factor for one room and case at a time; they are only valid
    ''' directly after that call.
    ''' </summary>
    Private Shared Ftfw As Double = 0 'transfer factors
    Private Shared Ftww As Double = 0
    Private Shared Ftcw As Double = 0

    ''' <summary>
    ''' Holds the five factors of the room being processed; get_Fuwid returns this same array.
    ''' </summary>
    Private Shared Fuwid As Double() = New Double(4) {} ' utilization factors

    ''' <summary>
    ''' Indexed (room, reflectance case, factor): the third index feeds Ftfw, Ftww and Ftcw in that
    ''' order.
    ''' </summary>
    Private Shared transfer_factor_values As Double(,,) = New Double(,,) {
    {{0.22, 0.422, 0.646}, {0.188, 0.217, 0.553}, {0.198, 0.38, 0.445}, {0.172, 0.198, 0.386}, {0.157, 0.181, 0.227}},
    {{0.199, 0.376, 0.571}, {0.173, 0.196, 0.497}, {0.178, 0.338, 0.393}, {0.157, 0.179, 0.346}, {0.141, 0.162, 0.203}},
    {{0.187, 0.351, 0.531}, {0.164, 0.184, 0.465}, {0.166, 0.314, 0.365}, {0.148, 0.167, 0.324}, {0.132, 0.151, 0.19}},
    {{0.174, 0.322, 0.488}, {0.154, 0.171, 0.432}, {0.154, 0.287, 0.335}, {0.138, 0.155, 0.301}, {0.123, 0.139, 0.176}},
    {{0.167, 0.307, 0.466}, {0.149, 0.164, 0.415}, {0.147, 0.273, 0.32}, {0.133, 0.147, 0.288}, {0.118, 0.132, 0.169}},
    {{0.16, 0.29, 0.443}, {0.143, 0.156, 0.397}, {0.141, 0.257, 0.304}, {0.128, 0.14, 0.276}, {0.113, 0.124, 0.161}},
    {{0.187, 0.351, 0.531}, {0.164, 0.184, 0.465}, {0.166, 0.314, 0.364}, {0.148, 0.167, 0.324}, {0.132, 0.151, 0.19}},
    {{0.158, 0.295, 0.439}, {0.142, 0.159, 0.393}, {0.14, 0.263, 0.301}, {0.126, 0.143, 0.272}, {0.112, 0.128, 0.159}},
    {{0.142, 0.265, 0.389}, {0.129, 0.144, 0.351}, {0.125, 0.235, 0.267}, {0.114, 0.129, 0.244}, {0.1, 0.115, 0.142}},
    {{0.124, 0.23, 0.335}, {0.114, 0.127, 0.307}, {0.108, 0.204, 0.23}, {0.1, 0.113, 0.212}, {0.087, 0.101, 0.124}},
    {{0.115, 0.211, 0.307}, {0.106, 0.117, 0.283}, {0.1, 0.187, 0.211}, {0.093, 0.104, 0.196}, {0.081, 0.092, 0.114}},
    {{0.105, 0.19, 0.279}, {0.098, 0.106, 0.259}, {0.091, 0.167, 0.191}, {0.085, 0.094, 0.179}, {0.074, 0.083, 0.104}},
    {{0.115, 0.211, 0.307}, {0.106, 0.117, 0.283}, {0.1, 0.187, 0.211}, {0.093, 0.104, 0.196}, {0.081, 0.092, 0.114}},
    {{0.094, 0.175, 0.247}, {0.088, 0.098, 0.231}, {0.081, 0.154, 0.169}, {0.076, 0.087, 0.158}, {0.066, 0.077, 0.092}},
    {{0.083, 0.155, 0.215}, {0.078, 0.088, 0.203}, {0.071, 0.137, 0.147}, {0.067, 0.078, 0.14}, {0.058, 0.069, 0.081}},
    {{0.071, 0.133, 0.183}, {0.067, 0.076, 0.174}, {0.061, 0.117, 0.125}, {0.058, 0.067, 0.12}, {0.049, 0.059, 0.069}},
    {{0.105, 0.19, 0.279}, {0.098, 0.106, 0.259}, {0.091, 0.167, 0.191}, {0.085, 0.094, 0.179}, {0.074, 0.083, 0.104}},
    {{0.083, 0.153, 0.216}, {0.078, 0.086, 0.204}, {0.071, 0.134, 0.148}, {0.068, 0.077, 0.14}, {0.058, 0.067, 0.081}},
    {{0.071, 0.133, 0.183}, {0.067, 0.076, 0.174}, {0.061, 0.117, 0.125}, {0.058, 0.067, 0.12}, {0.049, 0.059, 0.069}}}

    ''' <summary>
    ''' Columns 1 to 4 weight the four cumulative zonal fluxes in get_Fuwid; rows follow
    ''' room_indeces.
    ''' </summary>
    Private Shared table4 As Double(,) = New Double(,) {{1, 0.69, 0.109, 0.085, -0.016},
                                                        {1.2, 0.578, 0.2, 0.127, -0.018},
                                                        {1.33, 0.528, 0.218, 0.17, -0.017},
                                                        {1.5, 0.485, 0.215, 0.222, -0.012},
                                                        {1.6, 0.466, 0.207, 0.249, -0.006},
                                                        {1.71, 0.448, 0.198, 0.272, 0.005},
                                                        {1.33, 0.528, 0.218, 0.17, -0.017},
                                                        {1.71, 0.394, 0.275, 0.268, -0.02},
                                                        {2, 0.338, 0.257, 0.351, -0.018},
                                                        {2.4, 0.296, 0.203, 0.449, -0.006},
                                                        {2.67, 0.28, 0.165, 0.499, 0.006},
                                                        {3.0, 0.264, 0.125, 0.541, 0.027},
                                                        {2.67, 0.28, 0.165, 0.499, 0.006},
                                                        {3.43, 0.248, 0.058, 0.628, 0.032},
                                                        {4, 0.239, -0.012, 0.69, 0.058},
                                                        {4.8, 0.232, -0.084, 0.74, 0.098},
                                                        {3, 0.264, 0.125, 0.541, 0.027},
                                                        {4, 0.238, -0.003, 0.677, 0.063},
                                                        {4.8, 0.232, -0.084, 0.74, 0.098}
                                                        }

#End Region


    ''' <summary>
    ''' Returns a 19 x 10 array: columns 0-4 hold the crosswise values for the five reflectance
    ''' cases and columns 5-9 the endwise ones, one row per room_indeces entry.
    ''' </summary>
    Public Shared ReadOnly Property UGR_table
        Get

        dt_crosswise.Clear()
        dt_endwise.Clear()

        ' Columns are dropped because get_datatable_values adds them again; adding an existing
        ' column name would throw.
        dt_crosswise.Columns.Clear()
        dt_endwise.Columns.Clear()

        ' Only the L sums need clearing, since they accumulate; the Lb and UGR arrays are fully
        ' overwritten.
        Array.Clear(L_dt_crosswise, 0, L_dt_crosswise.Length)
        Array.Clear(L_dt_endwise, 0, L_dt_endwise.Length)


        ' Order matters: zonal lumens feed get_Fuwid inside get_Lb_table, and the tables must
        ' exist before luminances are interpolated and then summed.
        get_zonal_lumens()
        get_datatable_values()
        get_luminaire_specific_values_in_viewing_directions()
        get_summed_L_values()
        get_Lb_table()

        For i As Integer = 0 To L_dt_endwise.Length - 1

            ' Example: a sum of 10000 with a background of 400 gives 8 * log10(0.25 * 10000 / 400)
            ' = 8 * log10(6.25), about 6.368. A background of 0 yields infinity and a sum of 0
            ' yields negative infinity.
            UGR_endwise(i, 0) = Round(8 * Math.Log10(0.25 * L_dt_endwise(i) / Lb_dt_endwise(i, 0)), 3)
            UGR_endwise(i, 1) = Round(8 * Math.Log10(0.25 * L_dt_endwise(i) / Lb_dt_endwise(i, 1)), 3)
            UGR_endwise(i, 2) = Round(8 * Math.Log10(0.25 * L_dt_endwise(i) / Lb_dt_endwise(i, 2)), 3)
            UGR_endwise(i, 3) = Round(8 * Math.Log10(0.25 * L_dt_endwise(i) / Lb_dt_endwise(i, 3)), 3)
            UGR_endwise(i, 4) = Round(8 * Math.Log10(0.25 * L_dt_endwise(i) / Lb_dt_endwise(i, 4)), 3)

            UGR_crosswise(i, 0) = Round(8 * Math.Log10(0.25 * L_dt_crosswise(i) / Lb_dt_crosswise(i, 0)), 3)
            UGR_crosswise(i, 1) = Round(8 * Math.Log10(0.25 * L_dt_crosswise(i) / Lb_dt_crosswise(i, 1)), 3)
            UGR_crosswise(i, 2) = Round(8 * Math.Log10(0.25 * L_dt_crosswise(i) / Lb_dt_crosswise(i, 2)), 3)
            UGR_crosswise(i, 3) = Round(8 * Math.Log10(0.25 * L_dt_crosswise(i) / Lb_dt_crosswise(i, 3)), 3)
            UGR_crosswise(i, 4) = Round(8 * Math.Log10(0.25 * L_dt_crosswise(i) / Lb_dt_crosswise(i, 4)), 3)

        Next

        ' Upper bounds (18, 9) give 19 rows and 10 columns.
        Dim array_to_report = New Double(UGR_crosswise.GetUpperBound(0), (UGR_crosswise.GetUpperBound(1) * 2) + 1) {}

        For i As Integer = 0 To UGR_crosswise.GetUpperBound(0)

            For j As Integer = 0 To UGR_crosswise.GetUpperBound(1)


                array_to_report(i, j) = UGR_crosswise(i, j)

            Next

        Next


        For i As Integer = 0 To UGR_endwise.GetUpperBound(0)

            For j As Integer = 0 To UGR_endwise.GetUpperBound(1)

                ' Endwise values sit in the right half, offset by the five crosswise columns.
                array_to_report(i, j + 5) = UGR_endwise(i, j)

            Next

        Next

        Return array_to_report
        End Get
    End Property

    ''' <summary>
    ''' Builds one row per observer position and direction; the intensity and luminance columns are
    ''' left at 0 for the next step.
    ''' </summary>
    Private Shared Sub get_datatable_values()

        Dim alfa As New Double
        Dim beta As New Double
        Dim C As New Double
        Dim G As New Double

        Dim horizontal_distance As Double = spacing
        Dim vertical_distance As Double = spacing
        Dim zoom_factor_p As Double = 0
        Dim zomm_factor_C As Double = 0
        Dim zoom_factor_G As Double = 0
        Dim room_position_function As Double = 0

        ' Rows.Add fills these columns by position: the alfa column receives the C angle, beta the
        ' G angle, p the position index, C the azimuth, g the alfa angle, A the projected area and
        ' w that area divided by the squared distance.
        dt_crosswise.Columns.Add("X", GetType(String))
        dt_crosswise.Columns.Add("Y", GetType(Double))
        dt_crosswise.Columns.Add("xt", GetType(Double))
        dt_crosswise.Columns.Add("yr", GetType(Double))
        dt_crosswise.Columns.Add("H", GetType(Double))
        dt_crosswise.Columns.Add("r", GetType(Double))
        dt_crosswise.Columns.Add("T/R", GetType(Double))
        dt_crosswise.Columns.Add("H/R", GetType(Double))
        dt_crosswise.Columns.Add("alfa", GetType(Double))
        dt_crosswise.Columns.Add("beta", GetType(Double))
        dt_crosswise.Columns.Add("p", GetType(Double))
        dt_crosswise.Columns.Add("C", GetType(Double))
        dt_crosswise.Columns.Add("g", GetType(Double))
        dt_crosswise.Columns.Add("I", GetType(Double))
        dt_crosswise.Columns.Add("A", GetType(Double))
        dt_crosswise.Columns.Add("L", GetType(Double))
        dt_crosswise.Columns.Add("w", GetType(Double))
        dt_crosswise.Columns.Add("L^2*w/p^2", GetType(Double))

        dt_endwise.Columns.Add("X", GetType(String))
        dt_endwise.Columns.Add("Y", GetType(Double))
        dt_endwise.Columns.Add("xt", GetType(Double))
        dt_endwise.Columns.Add("yr", GetType(Double))
        dt_endwise.Columns.Add("H", GetType(Double))
        dt_endwise.Columns.Add("r", GetType(Double))
        dt_endwise.Columns.Add("T/R", GetType(Double))
        dt_endwise.Columns.Add("H/R", GetType(Double))
        dt_endwise.Columns.Add("alfa", GetType(Double))
        dt_endwise.Columns.Add("beta", GetType(Double))
        dt_endwise.Columns.Add("p", GetType(Double))
        dt_endwise.Columns.Add("C", GetType(Double))
        dt_endwise.Columns.Add("g", GetType(Double))
        dt_endwise.Columns.Add("I", GetType(Double))
        dt_endwise.Columns.Add("A", GetType(Double))
        dt_endwise.Columns.Add("L", GetType(Double))
        dt_endwise.Columns.Add("w", GetType(Double))
        dt_endwise.Columns.Add("L^2*w/p^2", GetType(Double))

        ' With spacing 0.5 and mounting_height 2 the offsets run 0.5, 1.5 up to 11.5 across and
        ' 0.5 up to 23.5 along, giving 12 x 24 positions and 576 rows in each table.
        For horizontal_distance = spacing To 6 * mounting_height Step spacing * mounting_height
            For vertical_distance = spacing To 12 * mounting_height Step spacing * mounting_height

                ' Example for offsets 0.5, 0.5 and height 2: distance sqrt(4.5), about 2.121; C =
                ' atan(0.25), about 14.04 degrees; G = acos(0.5 / 2.121), about 76.37 degrees.
                zoom_factor_p = Math.Sqrt((horizontal_distance ^ 2) + (vertical_distance ^ 2) + (mounting_height ^ 2))
                zomm_factor_C = (Math.Atan(horizontal_distance / mounting_height) * 180) / Math.PI
                zoom_factor_G = (Math.Acos(vertical_distance / zoom_factor_p) * 180) / Math.PI
                ' Azimuth of the position in the first quadrant (45 degrees in the example); the
                ' rows below mirror it to 180 minus, 180 plus or 360 minus this value.
                room_position_function = (Math.Atan(horizontal_distance / vertical_distance) * 180) / Math.PI
                ' Angle from the vertical to the position, about 19.47 degrees in the example.
                alfa = (Math.Atan(Math.Sqrt((horizontal_distance ^ 2) + (vertical_distance ^ 2)) / mounting_height) * 180) / Math.PI
                ' Each luminous area is weighted by the cosine between its normal and the line of
                ' sight, giving the projected area that later divides the intensity.
                beta = ((luminous_base_area * mounting_height) / zoom_factor_p) + ((luminous_side_area * vertical_distance) / zoom_factor_p) + ((luminous_end_area * horizontal_distance) / zoom_factor_p)

                ' Two crosswise rows per position share every value except the C column: the
                ' azimuth itself and its mirror at 360 minus it.
                dt_crosswise.Rows.Add(0, 0, horizontal_distance, vertical_distance, mounting_height, Round(zoom_factor_p, 3), Round(horizontal_distance / vertical_distance, 2), Round(mounting_height / vertical_distance, 2), Round(zomm_factor_C, 5), Round(zoom_factor_G, 5), get_position_index(zomm_factor_C, zoom_factor_G), Round(room_position_function, 1), Round(alfa, 1), 0, Round(beta, 8), 0, Round(beta / (zoom_factor_p ^ 2), 8), 0)
                dt_crosswise.Rows.Add(0, 0, horizontal_distance, vertical_distance, mounting_height, Round(zoom_factor_p, 3), Round(horizontal_distance / vertical_distance, 2), Round(mounting_height / vertical_distance, 2), Round(zomm_factor_C, 5), Round(zoom_factor_G, 5), get_position_index(zomm_factor_C, zoom_factor_G), Round(360 - room_position_function, 1), Round(alfa, 1), 0, Round(beta, 8), 0, Round(beta / (zoom_factor_p ^ 2), 8), 0)

                ' This first endwise row uses 180 minus the azimuth and coarser rounding (2
                ' decimals for the angles, 3 for T/R and H/R, 5 for A and w) than the second row.
                dt_endwise.Rows.Add(0, 0, horizontal_distance, vertical_distance, mounting_height, Round(zoom_factor_p, 3), Round(horizontal_distance / vertical_distance, 3), Round(mounting_height / vertical_distance, 3), Round(zomm_factor_C, 2), Round(zoom_factor_G, 2), get_position_index(zomm_factor_C, zoom_factor_G), Round(180 - room_position_function, 1), Round(alfa, 1), 0, Round(beta, 5), 0, Round(beta / (zoom_factor_p ^ 2), 5), 0)
                dt_endwise.Rows.Add(0, 0, horizontal_distance, vertical_distance, mounting_height, Round(zoom_factor_p, 3), Round(horizontal_distance / vertical_distance, 3), Round(mounting_height / vertical_distance, 3), Round(zomm_factor_C, 5), Round(zoom_factor_G, 5), get_position_index(zomm_factor_C, zoom_factor_G), Round(180 + room_position_function, 1), Round(alfa, 1), 0, Round(beta, 8), 0, Round(beta / (zoom_factor_p ^ 2), 8), 0)

            Next
        Next

    End Sub

    ''' <summary>
    ''' Fills I, L and the glare term for every row by bilinear interpolation in O_IntDistr, at the
    ''' C column as horizontal angle and the g column as vertical angle.
    ''' </summary>
    Private Shared Sub get_luminaire_specific_values_in_viewing_directions()

        Dim C As Double = 0
        Dim G As Double = 0
        Dim C1 As Double = 0
        Dim G1 As Double = 0
        Dim C2 As Double = 0
        Dim G2 As Double = 0
        Dim i_index_C1, i_index_G1, i_index_C2, i_index_G2 As Integer

        Dim C1G1 As Double = 0
        Dim C1G2 As Double = 0
        Dim C2G1 As Double = 0
        Dim C2G2 As Double = 0

        Dim luminance_value As Double = 0


        For row_index = 0 To dt_crosswise.Rows.Count - 1
            ' T/R is xt/yr and H/R is H/yr; rows outside these limits get zeroed values and a text
            ' marker in X, so they add nothing to the room sums.
            If dt_crosswise.Rows(row_index)("T/R") > 3 Or dt_crosswise.Rows(row_index)("H/R") > 1.9 Then
                dt_crosswise.Rows(row_index)("I") = 0
                dt_crosswise.Rows(row_index)("L") = 0
                dt_crosswise.Rows(row_index)("L^2*w/p^2") = 0
                dt_crosswise.Rows(row_index)("X") = "p túl nagy"
            ElseIf dt_crosswise.Rows(row_index)("T/R") < 0.4 AndAlso dt_crosswise.Rows(row_index)("H/R") >= 1.8 Then
                dt_crosswise.Rows(row_index)("I") = 0
                dt_crosswise.Rows(row_index)("L") = 0
                dt_crosswise.Rows(row_index)("X") = "T/R < 0.4 és H/R >= 1.8"
            ElseIf dt_crosswise.Rows(row_index)("T/R") < 0.9 AndAlso dt_crosswise.Rows(row_index)("H/R") >= 1.9 Then
                dt_crosswise.Rows(row_index)("I") = 0
                dt_crosswise.Rows(row_index)("L") = 0
                dt_crosswise.Rows(row_index)("X") = "T/R < 0.9 és H/R >= 1.9"
            Else
                ' G resolves to the g column because DataTable column lookup falls back to a
                ' case-insensitive match; it holds the alfa angle.
                C = dt_crosswise.Rows(row_index)("C")
                G = dt_crosswise.Rows(row_index)("G")

                ' Finds the first grid angle at or above C and pairs it with the preceding one as
                ' the bracketing interval.
                For i = 0 To O_HorizontalAngles.Length - 1
                    If O_HorizontalAngles(i) >= C Then
                        C1 = O_HorizontalAngles(i - 1)
                        i_index_C1 = i - 1
                        C2 = O_HorizontalAngles(i)
                        i_index_C2 = i
                        Exit For
                    End If
                Next

                For j = 0 To O_VerticalAngles.Length - 1
                    If O_VerticalAngles(j) >= G Then
                        G1 = O_VerticalAngles(j - 1)
                        i_index_G1 = j - 1
                        G2 = O_VerticalAngles(j)
                        i_index_G2 = j
                        Exit For
                    End If
                Next

                ' The four corner intensities of the enclosing cell, indexed (horizontal,
                ' vertical).
                C1G1 = O_IntDistr(i_index_C1, i_index_G1)
                C1G2 = O_IntDistr(i_index_C1, i_index_G2)
                C2G1 = O_IntDistr(i_index_C2, i_index_G1)
                C2G2 = O_IntDistr(i_index_C2, i_index_G2)

                luminance_value = Bilinear_Interpolation(C, G, C1, C2, G1, G2, C1G1, C1G2, C2G1, C2G2)

                dt_crosswise.Rows(row_index)("I") = Math.Round(luminance_value, 0)
                ' Dividing intensity by the projected area in A gives luminance.
                dt_crosswise.Rows(row_index)("L") = Math.Round((luminance_value / dt_crosswise.Rows(row_index)("A")), 0)
                ' Glare term L squared times w over the squared position index; the L used is
                ' already rounded to whole units.
                dt_crosswise.Rows(row_index)("L^2*w/p^2") = Math.Round(((dt_crosswise.Rows(row_index)("L")) ^ 2 * dt_crosswise.Rows(row_index)("w")) / (dt_crosswise.Rows(row_index)("p") ^ 2), 0)

            End If

        Next row_index

        For row_index = 0 To dt_endwise.Rows.Count - 1

            ' Reads H/R from the crosswise row with the same index; both rows share xt, yr and H,
            ' though crosswise rounds H/R to 2 decimals. Only the first exclusion applies to
            ' endwise rows.
            If dt_endwise.Rows(row_index)("T/R") > 3 Or dt_crosswise.Rows(row_index)("H/R") > 1.9 Then
                dt_endwise.Rows(row_index)("I") = 0
                dt_endwise.Rows(row_index)("L") = 0
                dt_endwise.Rows(row_index)("L^2*w/p^2") = 0

            Else
                C = dt_endwise.Rows(row_index)("C")
                G = dt_endwise.Rows(row_index)("G")

                For i = 0 To O_HorizontalAngles.Length - 1
                    If O_HorizontalAngles(i) >= C Then
                        C1 = O_HorizontalAngles(i - 1)
                        i_index_C1 = i - 1
                        C2 = O_HorizontalAngles(i)
                        i_index_C2 = i
                        Exit For
                    End If
                Next

                For j = 0 To O_VerticalAngles.Length - 1
                    If O_VerticalAngles(j) >= G Then
                        G1 = O_VerticalAngles(j - 1)
                        i_index_G1 = j - 1
                        G2 = O_VerticalAngles(j)
                        i_index_G2 = j
                        Exit For
                    End If
                Next

                C1G1 = O_IntDistr(i_index_C1, i_index_G1)
                C1G2 = O_IntDistr(i_index_C1, i_index_G2)
                C2G1 = O_IntDistr(i_index_C2, i_index_G1)
                C2G2 = O_IntDistr(i_index_C2, i_index_G2)

                luminance_value = Bilinear_Interpolation(C, G, C1, C2, G1, G2, C1G1, C1G2, C2G1, C2G2)

                dt_endwise.Rows(row_index)("I") = Math.Round(luminance_value, 0)
                dt_endwise.Rows(row_index)("L") = Math.Round(luminance_value / dt_endwise.Rows(row_index)("A"), 0)
                dt_endwise.Rows(row_index)("L^2*w/p^2") = Math.Round(((dt_endwise.Rows(row_index)("L")) ^ 2 * dt_endwise.Rows(row_index)("w")) / (dt_endwise.Rows(row_index)("p") ^ 2), 0)
            End If

        Next row_index


    End Sub

    ''' <summary>
    ''' For each room, adds the glare terms of all positions inside it; both rows per position
    ''' count, so each position is summed in two directions.
    ''' </summary>
    Private Shared Sub get_summed_L_values()

        Dim T_max As Double = 0
        Dim H_max As Double = 0

        For index0 = 0 To room_indeces.GetUpperBound(0)
            ' Half the room width and the full room length, in units of mounting height; room {4,
            ' 8} at height 2 gives T_max 4 and H_max 16.
            T_max = (((room_indeces(index0, 0)) / 2) * mounting_height)
            H_max = (room_indeces(index0, 1) * mounting_height)
            ' The quoted numbers are converted to the Double type of the xt and yr columns before
            ' comparison.
            Dim filter_string_endwise As String = "xt <= '" & T_max.ToString & "' AND yr <= '" & H_max.ToString & "'"
            Dim rows_endwise As DataRow() = dt_endwise.Select(filter_string_endwise)

            Dim filter_string_crosswise As String = "xt <= '" & T_max.ToString & "' AND yr <= '" & H_max.ToString & "'"
            Dim rows_crosswise As DataRow() = dt_crosswise.Select(filter_string_crosswise)


            For Each dataRow As DataRow In rows_endwise
                L_dt_endwise(index0) += (dataRow("L^2*w/p^2"))
            Next

            For Each dataRow As DataRow In rows_crosswise
                L_dt_crosswise(index0) += (dataRow("L^2*w/p^2"))
            Next

            Array.Clear(rows_endwise, 0, rows_endwise.Length)
            Array.Clear(rows_crosswise, 0, rows_crosswise.Length)

        Next

    End Sub

    ''' <summary>
    ''' Called with the C and G angles of a grid position; the result is the exponential of a
    ''' polynomial in both, rounded to 2 decimals.
    ''' </summary>
    Private Shared Function get_position_index(alfa As Double, beta As Double)
        Dim exp_part1 As Double = ((35.2 - 0.31889 * alfa - 1.22 * Math.Pow(Math.E, (-2 * alfa / 9))) * 0.001 * beta)
        Dim exp_part2 As Double = ((21 + 0.26667 * alfa - 0.002963 * alfa ^ 2) * beta ^ 2) * 0.00001

        ' Example: angles 0 and 10 give 0.03398 * 10 + 0.00021 * 100, about 0.361, and exp of that
        ' is 1.43; both angles 0 give exactly 1.
        Dim rs_index As Double = Math.Exp(exp_part1 + exp_part2)

        Return Math.Round(rs_index, 2)
    End Function

    ''' <summary>
    ''' Interpolates first along C at G1 (R1) and at G2 (R2), then along G; with C midway between C1
    ''' and C2 and G midway between G1 and G2, the result is the mean of the four corners.
    ''' </summary>
    Private Shared Function Bilinear_Interpolation(ByVal C As Object, ByVal G As Object, ByVal C1 As Object, ByVal C2 As Object, ByVal G1 As Object, ByVal G2 As Object, ByVal I11 As Object, ByVal I12 As Object, ByVal I21 As Object, ByVal I22 As Object)

        Dim R1 As Double = (((C2 - C) / (C2 - C1)) * I11 + ((C - C1) / (C2 - C1)) * I21)
        Dim R2 As Double = (((C2 - C) / (C2 - C1)) * I12 + ((C - C1) / (C2 - C1)) * I22)
        Dim P As Double = ((G2 - G) / (G2 - G1)) * R1 + ((G - G1) / (G2 - G1)) * R2

        Return P

    End Function

    ''' <summary>
    ''' Derives the background luminance for every room and reflectance case from the count of grid
    ''' rows inside the room, the room's bounding area and the utilization factors.
    ''' </summary>
    Private Shared Sub get_Lb_table()
        Dim T_max As Double = 0
        Dim H_max As Double = 0
        Dim rows_length_endwise As Integer = 0
        Dim rows_length_crosswise As Integer = 0
        Dim surface_area As Double = 0
        Dim base_area As Double = 0
        Dim surface As Double = 0

        For index0 = 0 To room_indeces.GetUpperBound(0)
            T_max = (((room_indeces(index0, 0)) / 2) * mounting_height)
            H_max = (room_indeces(index0, 1) * mounting_height)
            ' Uses the same room limits as get_summed_L_values, so counts and sums cover the same
            ' rows.
            Dim filter_string_crosswise As String = "xt <= '" & T_max.ToString & "' AND yr <= '" & H_max.ToString & "'"
            Dim rows_crosswise As DataRow() = dt_crosswise.Select(filter_string_crosswise)
            ' Both names refer to one array, so the endwise background values always equal the
            ' crosswise ones.
            Dim rows_endwise As DataRow() = rows_crosswise
            rows_length_crosswise = rows_crosswise.Count
            rows_length_endwise = rows_length_crosswise
            ' Example for room {2, 2} at height 2 with spacing 0.5: T_max 2 and H_max 4 give 4 * 4
            ' + 8 * 2 = 32.
            base_area = (2 * T_max) * (2 * mounting_height) + (2 * H_max) * (mounting_height)
            surface_area = base_area
            ' In that example 2 x 4 positions with 2 rows each give 16 rows, so surface = 1000 *
            ' 16 / 32 = 500.
            surface = 1000 * rows_length_crosswise / base_area
            Dim surface_endwise = surface

            ' get_Fuwid refills the shared Fuwid array for this room; the lines below must read it
            ' before the next iteration.
            Fuwid = get_Fuwid(index0)

            ' Each reflectance case k gets Fuwid(k) * surface / pi; with surface 500 and Fuwid 0.6
            ' that is about 95.
            Lb_dt_crosswise(index0, 0) = Round((Fuwid(0) * surface / Math.PI), 0)
            Lb_dt_crosswise(index0, 1) = Round((Fuwid(1) * surface / Math.PI), 0)
            Lb_dt_crosswise(index0, 2) = Round((Fuwid(2) * surface / Math.PI), 0)
            Lb_dt_crosswise(index0, 3) = Round((Fuwid(3) * surface / Math.PI), 0)
            Lb_dt_crosswise(index0, 4) = Round((Fuwid(4) * surface / Math.PI), 0)

            Lb_dt_endwise(index0, 0) = Round((Fuwid(0) * surface_endwise / Math.PI), 0)
            Lb_dt_endwise(index0, 1) = Round((Fuwid(1) * surface_endwise / Math.PI), 0)
            Lb_dt_endwise(index0, 2) = Round((Fuwid(2) * surface_endwise / Math.PI), 0)
            Lb_dt_endwise(index0, 3) = Round((Fuwid(3) * surface_endwise / Math.PI), 0)
            Lb_dt_endwise(index0, 4) = Round((Fuwid(4) * surface_endwise / Math.PI), 0)

            Array.Clear(rows_crosswise, 0, rows_crosswise.Length)
            Array.Clear(rows_endwise, 0, rows_endwise.Length)

            rows_length_crosswise = 0
            rows_length_endwise = 0
            surface_area = 0
            base_area = 0
            surface = 0
            surface_endwise = 0


        Next


    End Sub

    ''' <summary>
    ''' Must run before get_Lb_table, which reads the cumulative zonal fluxes and ratios set here;
    ''' zonal_flux has to be assigned first or all zone sums stay 0.
    ''' </summary>
    Private Shared Sub get_zonal_lumens()

        ' Example: 900 lm from the fitting over 1000 lm of bare lamps gives 0.9.
        Rlo = Round(total_flux / total_bare_lamp_flux, 3)
        ' Fs is 1 apart from the rounding of Rlo; with 1234 and 3000 lm, Rlo is 0.411 and Fs is
        ' 0.999.
        Fs = Round(Rlo * total_bare_lamp_flux / total_flux, 3)

        ' Cumulative sums up to 40, 60, 70 and 90 degrees.
        Dim zonal_sum1 As Double = _zonal_flux_0_10 + _zonal_flux_10_20 + _zonal_flux_20_30 + _zonal_flux_30_40
        Dim zonal_sum2 As Double = zonal_sum1 + _zonal_flux_40_50 + _zonal_flux_50_60
        Dim zonal_sum3 As Double = zonal_sum2 + _zonal_flux_60_70
        Dim zonal_sum4 As Double = zonal_sum3 + _zonal_flux_70_80 + _zonal_flux_80_90

        ' Adds 13 percent of the 40-50 degree zone to the flux up to 40 degrees; the 75.5 value
        ' below likewise adds 54.7 percent of the 70-80 degree zone.
        zonal_flux_41_4 = Round((zonal_sum1 + (_zonal_flux_40_50 * 0.13)) * Fs, 2)

        zonal_flux_60_0 = Round(zonal_sum2 * Fs, 2)

        zonal_flux_75_5 = Round((zonal_sum3 + (_zonal_flux_70_80 * 0.547)) * Fs, 2)

        zonal_flux_90_0 = Round(zonal_sum4 * Fs, 2)

        ' The downward flux is multiplied by Fs again here before dividing by the bare lamp flux;
        ' the upward ratio is the remainder of Rlo.
        Rdlo = Round(zonal_flux_90_0 * Fs / total_bare_lamp_flux, 2)
        Rulo = Round(Rlo - Rdlo, 2)

    End Sub

    ''' <summary>
    ''' Returns five utilization factors, one per reflectance case, for the room at room_index.
    ''' </summary>
    Private Shared Function get_Fuwid(room_index As Integer)

        Dim index0 As Double = table4(room_index, 1)
        Dim index1 As Double = table4(room_index, 2)
        Dim index2 As Double = table4(room_index, 3)
        Dim index3 As Double = table4(room_index, 4)

        ' Weighted sum of the four cumulative zonal fluxes, normalised by the bare lamp flux in
        ' the next line.
        Dim temp_value_1 As Double = zonal_flux_41_4 * index0 + zonal_flux_60_0 * index1 + zonal_flux_75_5 * index2 + zonal_flux_90_0 * index3
        Dim temp_value_1_norm As Double = temp_value_1 / total_bare_lamp_flux
        ' The downward share not covered by the weighted part; together with Rulo this splits the
        ' output into three parts that the three transfer factors weight.
        Dim temp_value_2 As Double = Rdlo - temp_value_1_norm
        Dim temp_value_3 As Double = Rulo

        ' Each Fuwid line needs its own preceding call, because it reads the Shared Ftfw, Ftww and
        ' Ftcw that this call overwrites.
        set_utilization_factor(room_index, 0)
        Fuwid(0) = Round(temp_value_1_norm * Ftfw + temp_value_2 * Ftww + temp_value_3 * Ftcw, 3)

        set_utilization_factor(room_index, 1)
        Fuwid(1) = Round(temp_value_1_norm * Ftfw + temp_value_2 * Ftww + temp_value_3 * Ftcw, 3)

        set_utilization_factor(room_index, 2)
        Fuwid(2) = Round(temp_value_1_norm * Ftfw + temp_value_2 * Ftww + temp_value_3 * Ftcw, 3)

        set_utilization_factor(room_index, 3)
        Fuwid(3) = Round(temp_value_1_norm * Ftfw + temp_value_2 * Ftww + temp_value_3 * Ftcw, 3)

        set_utilization_factor(room_index, 4)
        Fuwid(4) = Round(temp_value_1_norm * Ftfw + temp_value_2 * Ftww + temp_value_3 * Ftcw, 3)

        Return Fuwid
    End Function

    ''' <summary>
    ''' Loads the three transfer factors for one room and reflectance case into Shared fields for
    ''' get_Fuwid.
    ''' </summary>
    Private Shared Sub set_utilization_factor(room_index As Integer, transfer_factor_values_index As Integer)

        Ftfw = transfer_factor_values(room_index, transfer_factor_values_index, 0)
        Ftww = transfer_factor_values(room_index, transfer_factor_values_index, 1)
        Ftcw = transfer_factor_values(room_index, transfer_factor_values_index, 2)

    End Sub

End Class
