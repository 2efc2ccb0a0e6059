''' <summary>
''' All state here is Shared, so the class acts as one global calculator. Set TotalFlux,
''' DownlightFlux, UplightFlux and ZonalLumens first, then call get_CoeffUtilization, get_WEC_data
''' or get_CCEC_data. Each fills one table whose rows are room cavity ratios and whose columns are
''' reflectance pairs. Two calculations running at once would overwrite each other's working fields.
''' </summary>
Public Class CoeffUtilization
    '''https://www.luxreview.com/techblog/utilization-factors/
    Private Shared Krcr_n(8) As Double
    ''' <summary>
    ''' Weighted share of the downward flux, recomputed for every table cell from Krcr_n and
    ''' ZonalLumens.
    ''' </summary>
    Private Shared Drcr As Double = 0
    Private Shared C1 As Double = 0
    Private Shared C2 As Double = 0
    Private Shared C3 As Double = 0
    Private Shared C0 As Double = 0
    ''' <summary>
    ''' pw and pcc are overwritten from _RcRw_combination for every cell, so these starting values
    ''' never reach a table; pfc stays 0.2 throughout and fixes the floor cavity reflectance.
    ''' </summary>
    Private Shared pw As Double = 0.5
    Private Shared pcc As Double = 0.7
    Private Shared pfc As Double = 0.2

    ''' <summary>
    ''' Indexed by RCR 0 to 10, giving fcc for that row; for example, RCR 3 uses 0.579.
    ''' </summary>
    Private Shared fcc_array() As Double = New Double() {1.0, 0.827, 0.689, 0.579, 0.489, 0.415, 0.355, 0.306,
                                                               0.265, 0.231, 0.202}
    Private Shared RCR_array() As Integer = New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10}


    Private Shared fcc As Double = 0
    Private Shared RCR As Integer = 0


    Private Shared DownlightFlux_Ratio As Double = 0
    Private Shared UplightFlux_Ratio As Double = 0


    Private Shared _DownLightFlux As Double = 0 'value in lumen
    Private Shared _UplightFlux As Double = 0 'value in lumen
    Private Shared _TotalFlux As Double = 0 ' value in lumens

    Private Shared _ZonalLumens As Double() = {}

    ''' <summary>
    ''' Each row is a (ceiling cavity reflectance, wall reflectance) pair, and row order is the
    ''' column order of the CU, WEC and CCEC tables, so the 18 pairs give columns 0 to 17.
    ''' </summary>
    Private Shared _RcRw_combination(,) As Double = New Double(,) {{0.8, 0.7}, {0.8, 0.5},
                                                                   {0.8, 0.3}, {0.8, 0.1},
                                                                   {0.7, 0.7}, {0.7, 0.5},
                                                                   {0.7, 0.3}, {0.7, 0.1},
                                                                   {0.5, 0.5}, {0.5, 0.3},
                                                                   {0.5, 0.1}, {0.3, 0.5},
                                                                   {0.3, 0.3}, {0.3, 0.1},
                                                                   {0.1, 0.5}, {0.1, 0.3},
                                                                   {0.1, 0.1}, {0.0, 0.0}} '; 0.1, 0.0 is out of range

    ''' <summary>
    ''' Returns the shared array itself, so a caller that writes into it changes the pairs used by
    ''' later calculations.
    ''' </summary>
    Public Shared ReadOnly Property RcRw_combination As Double(,)
        Get
            Return _RcRw_combination
        End Get
    End Property
    ''' <summary>
    ''' Maps a table row to its RCR; the entries also index fcc_array, so they must stay within 0 to
    ''' 10.
    ''' </summary>
    Private Shared _room_index() As Integer = New Integer() {0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10}
    Public Shared ReadOnly Property room_index As Integer()
        Get
            Return _room_index
        End Get
    End Property

    Public Shared Property TotalFlux As Double
        Set(value As Double)
            _TotalFlux = value
        End Set
        Get
            Return _TotalFlux
        End Get
    End Property

    Public Shared Property DownlightFlux As Double
        Set(value As Double)
            _DownLightFlux = value
        End Set
        Get
            Return _DownLightFlux
        End Get
    End Property

    Public Shared Property UplightFlux As Double
        Set(value As Double)
            _UplightFlux = value
        End Set
        Get
            Return _UplightFlux
        End Get
    End Property
    ''' <summary>
    ''' Must hold at least nine entries, since calculate_Drcr reads indices 0 to 8.
    ''' </summary>
    Public Shared Property ZonalLumens As Double()
        Set(value As Double())
            _ZonalLumens = value
        End Set
        Get
            Return _ZonalLumens
        End Get
    End Property


    'references for calculating CU,WEC,CCEC
    'https://lisa-asia.org/docs/default-source/df_libraries/coefft-util/vistakon_(coefficients-of-utilization)_brochure.pdf
    'https://www.luxreview.com/techblog/utilization-factors/


    Private Shared _CU(10, 17) As Double
    ''' <summary>
    ''' Like the CU table, 11 rows for RCR 0 to 10 by 18 reflectance-pair columns.
    ''' </summary>
    Private Shared _WEC(10, 17) As Double
    Private Shared _CCEC(10, 17) As Double
    Public Shared Property CU As Double(,)
        Set(value As Double(,))
            _CU = value
        End Set
        Get
            Return _CU
        End Get
    End Property
    Public Shared Property WEC As Double(,)
        Set(value As Double(,))
            _WEC = value
        End Set
        Get
            Return _WEC
        End Get
    End Property
    Public Shared Property CCEC As Double(,)
        Set(value As Double(,))
            _CCEC = value
        End Set
        Get
            Return _CCEC
        End Get
    End Property

    ''' <summary>
    ''' For each RCR row and each pair, sets RCR, fcc, pcc and pw, then rebuilds the working values
    ''' in dependency order before computing one cell. Drcr needs the multipliers, and C0 needs C1
    ''' to C3.
    ''' </summary>
    Public Shared Sub get_CoeffUtilization()
        ' Ratios are re-derived on every call, so flux changes between calls take effect; a
        ' TotalFlux of zero makes them non-finite.
        DownlightFlux_Ratio = DownlightFlux / TotalFlux
        UplightFlux_Ratio = UplightFlux / TotalFlux
        For idxroom = 0 To RCR_array.GetUpperBound(0)
            For idxrcrw = 0 To _RcRw_combination.GetUpperBound(0)
                RCR = _room_index(idxroom)
                fcc = fcc_array(_room_index(idxroom))
                pcc = _RcRw_combination(idxrcrw, 0)
                pw = _RcRw_combination(idxrcrw, 1)

                calculate_ZonalMultipliers()
                calculate_Drcr()
                calculate_C1_Parameter()
                calculate_C2_Parameter()
                calculate_C3_Parameter()
                calculate_C0_Parameter()
                _CU(idxroom, idxrcrw) = calculate_CU_Value()
            Next
        Next
    End Sub
    Public Shared Sub get_WEC_data()
        DownlightFlux_Ratio = DownlightFlux / TotalFlux
        UplightFlux_Ratio = UplightFlux / TotalFlux

        For idxroom = 0 To RCR_array.GetUpperBound(0)
            ' Stops one pair short, so the last column (the 0.0/0.0 pair) is never written and
            ' keeps its earlier value, zero on first use.
            For idxrcrw = 0 To _RcRw_combination.GetUpperBound(0) - 1
                RCR = _room_index(idxroom)
                fcc = fcc_array(_room_index(idxroom))
                pcc = _RcRw_combination(idxrcrw, 0)
                pw = _RcRw_combination(idxrcrw, 1)

                calculate_ZonalMultipliers()
                calculate_Drcr()
                calculate_C1_Parameter()
                calculate_C2_Parameter()
                calculate_C3_Parameter()
                calculate_C0_Parameter()
                _WEC(idxroom, idxrcrw) = calculate_WEC_value()
            Next

        Next
    End Sub

    Public Shared Sub get_CCEC_data()
        DownlightFlux_Ratio = DownlightFlux / TotalFlux
        UplightFlux_Ratio = UplightFlux / TotalFlux

        For idxroom = 0 To RCR_array.GetUpperBound(0)
            ' Same stopping point as get_WEC_data, leaving the last column unwritten.
            For idxrcrw = 0 To _RcRw_combination.GetUpperBound(0) - 1
                RCR = _room_index(idxroom)
                fcc = fcc_array(_room_index(idxroom))
                pcc = _RcRw_combination(idxrcrw, 0)
                pw = _RcRw_combination(idxrcrw, 1)

                calculate_ZonalMultipliers()
                calculate_Drcr()
                calculate_C1_Parameter()
                calculate_C2_Parameter()
                calculate_C3_Parameter()
                calculate_C0_Parameter()
                _CCEC(idxroom, idxrcrw) = calculate_CCEC_value()
            Next
        Next
    End Sub

    Private Shared Sub calculate_Drcr()

        Dim value As Double = 0
        For i = 0 To 8
            value += Krcr_n(i) * ZonalLumens(i)
        Next
        ' DownlightFlux_Ratio times TotalFlux equals DownlightFlux, so Drcr is the sum of
        ' Krcr_n(i)*ZonalLumens(i) over the first nine zones divided by the downward lumens. At
        ' RCR 0 every multiplier is 1, so Drcr is just those nine zones' lumens over
        ' DownlightFlux.
        If DownlightFlux_Ratio * TotalFlux = 0 Then
            Drcr = 0
        Else
            Drcr = (1 / (DownlightFlux_Ratio * TotalFlux)) * value
        End If

    End Sub

    Private Shared Sub calculate_ZonalMultipliers()

        ' Each multiplier is e raised to minus a coefficient times RCR to a power, so it is 1 at
        ' RCR 0 and falls as RCR grows; entry 0 is always 1. Example: RCR 1 gives Krcr_n(8) =
        ' e^-2.1 ≈ 0.122.
        Krcr_n(0) = Math.E ^ (0 * (RCR ^ 0))
        Krcr_n(1) = Math.E ^ (-0.041 * (RCR ^ 0.98))
        Krcr_n(2) = Math.E ^ (-0.07 * (RCR ^ 1.05))
        Krcr_n(3) = Math.E ^ (-0.1 * (RCR ^ 1.12))
        Krcr_n(4) = Math.E ^ (-0.136 * (RCR ^ 1.16))
        Krcr_n(5) = Math.E ^ (-0.19 * (RCR ^ 1.25))
        Krcr_n(6) = Math.E ^ (-0.315 * (RCR ^ 1.25))
        Krcr_n(7) = Math.E ^ (-0.64 * (RCR ^ 1.25))
        Krcr_n(8) = Math.E ^ (-2.1 * (RCR ^ 0.8))
    End Sub

    Private Shared Sub calculate_C1_Parameter()

        ' At RCR 0, fcc is 1, so numerator and denominator are both zero; this is why CU and CCEC
        ' take a separate branch there.
        C1 = ((1 - pw) * (1 - fcc ^ 2) * RCR) / (2.5 * pw * (1 - fcc ^ 2) + RCR * fcc * (1 - pw))

    End Sub
    Private Shared Sub calculate_C2_Parameter()


        ' Example: pcc 0.8 at RCR 1 (fcc 0.827) gives 0.2*1.827/(1+0.6616) = 0.3654/1.6616 ≈
        ' 0.220.
        C2 = ((1 - pcc) * (1 + fcc)) / (1 + pcc * fcc)
    End Sub
    Private Shared Sub calculate_C3_Parameter()

        ' Uses the fixed pfc of 0.2; at RCR 1 this gives 0.8*1.827/1.1654 ≈ 1.254.
        C3 = ((1 - pfc) * (1 + fcc)) / (1 + pfc * fcc)
    End Sub
    Private Shared Sub calculate_C0_Parameter()

        ' Common denominator term for the CU, WEC and CCEC expressions, so it must be set after C1
        ' to C3.
        C0 = C1 + C2 + C3
    End Sub

    Private Shared Function calculate_CU_Value()
        Dim A, B, C, CU As Double

        ' A, B and C are evaluated for every RCR but only combined when RCR is above 0; at RCR 0
        ' the divisions by RCR give non-finite terms that the Else branch discards.
        A = (2.5 * pw * C1 * C3 * (1 - Drcr) * DownlightFlux_Ratio) / (RCR * (1 - pw) * (1 - pfc) * C0)
        B = (pcc * C2 * C3 * UplightFlux_Ratio) / ((1 - pcc) * (1 - pfc) * C0)
        C = ((1 - (pfc * C3 * (C1 + C2)) / ((1 - pfc) * C0)) * (Drcr * DownlightFlux_Ratio)) / (1 - pfc)
        If RCR > 0 Then
            CU = A + B + C
        Else
            ' Closed form for RCR 0. Example: all flux downward (ratio 1, uplight 0) with pcc 0.8
            ' and pfc 0.2 gives 1/(1-0.16) ≈ 1.190.
            CU = (DownlightFlux_Ratio + pcc * UplightFlux_Ratio) / (1 - pcc * pfc)
        End If


        Return CU

    End Function

    Private Shared Function calculate_WEC_value()

        Dim A, B, C, D, WEC As Double


        A = (2.5 * pw * (1 - Drcr) * DownlightFlux_Ratio) / (RCR * (1 - pw))
        B = 1 - (2.5 * pw * C1 * (C2 + C3)) / (RCR * (1 - pw) * C0)
        C = (2.5 * pw * pcc * C1 * C2 * UplightFlux_Ratio) / (RCR * (1 - pw) * (1 - pcc) * C0)
        D = (2.5 * pw * pfc * C1 * C3 * Drcr * DownlightFlux_Ratio) / (RCR * (1 - pw) * (1 - pfc) * C0)
        If RCR > 0 Then
            ' Sum of the wall terms when RCR is above 0; at RCR 0 the Else is empty, so WEC keeps
            ' its default of 0.
            WEC = A * B + C + D
        Else
        End If

        Return WEC

    End Function

    Private Shared Function calculate_CCEC_value()
        Dim A, B, C, D, CCEC As Double
        A = (2.5 * pw * pcc * C1 * C2 * (1 - Drcr) * DownlightFlux_Ratio) / (RCR * (1 - pw) * (1 - pcc) * C0)

        B = (pcc * UplightFlux_Ratio / (1 - pcc)) * (1 - (pcc * C2 * (C1 + C3)) / ((1 - pcc) * C0))

        C = (pcc * pfc * C2 * C3 * Drcr * DownlightFlux_Ratio) / ((1 - pcc) * (1 - pfc) * C0)
        If RCR > 0 Then
            CCEC = A + B + C
        Else
            ' Closed form for RCR 0. Example: uplight 0, downlight 1, pcc 0.8 and pfc 0.2 give
            ' 0.8*0.2/0.84 ≈ 0.190.
            CCEC = pcc * (UplightFlux_Ratio + pfc * DownlightFlux_Ratio) / (1 - pcc * pfc)
        End If
        Return (CCEC)


    End Function

End Class
