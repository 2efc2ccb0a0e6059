Imports libcore
Imports libevaluation
Imports libcalculation
Imports libvisualization
Imports libtools
Imports libmanager


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are the Win32 non-client hit-test result codes returned for WM_NCHITTEST. They name
    ''' the frame edge or corner under the cursor: 18 is the border, 10 and 11 are left and right,
    ''' 12 and 15 are top and bottom, 13 and 14 are the top corners, and 17 is bottom-right.
    ''' </summary>
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTBOTTOMRIGHT As Integer = 17
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12
    Private Const HTTOPRIGHT As Integer = 14

    ''' <summary>
    ''' Data in data tables for file comparation
    ''' </summary>
    Private Sub add_data_into_the_table(ByVal dt As DataTable)

        ' Fills one row of dt per opened file, with dt row i taking grid row i-1. For each file
        ' the code opens it into GlobalVariables, computes fluxes and candelas from that shared
        ' state, derives the IESNA classes, and writes only the columns whose show flag is set.
        ' Power and efficacy are written without any flag or column check, so dt must always
        ' contain both.
        Dim luminous_fluxes() As Double
        Dim candelas() As Double
        Dim zonallumens() As Double


        ' The loop starts at 1 because dt's row 0 has no matching file. With three opened files,
        ' dt needs four rows, and i runs 1 to 3 while reading grid rows 0 to 2. If dt has fewer
        ' than files + 1 rows, the trailing files are never processed.
        For i As Integer = 1 To dt.Rows.Count - 1

            'add results one-by-one to table
            GlobalVariables.Filename = OpenedFilesDataGridView.Item(0, i - 1).Value.ToString
            ' The file identity is stored in shared globals before the file is opened. Every
            ' calculation below reads GlobalVariables rather than taking parameters, so these
            ' assignments and the open must come first, or the figures of the previously opened
            ' file would be used for this row.
            GlobalVariables.FilePath = OpenedFilesDataGridView.Item(1, i - 1).Value.ToString
            GlobalVariables.FileFormat = OpenedFilesDataGridView.Item(5, i - 1).Value.ToString

            GlobalVariables.TempFileName = OpenedFilesDataGridView.Item(2, i - 1).Value.ToString
            GlobalVariables.TempFileVersion = OpenedFilesDataGridView.Item(4, i - 1).Value.ToString
            GlobalVariables.CurrentTempFileVersion = OpenedFilesDataGridView.Item(6, i - 1).Value.ToString
            GlobalVariables.TempFilePath = OpenOperations.getTempFilePath()
            GlobalVariables.TempFileFolder = OpenOperations.getTempFileFolder()

            'open file
            OpenOperations.OpenFile()

            ' luminous_fluxes holds total, downward, upward, 0-45° and 0-60° flux, in that order.
            ' candelas holds peak intensity, then nadir intensity. Both are taken from the state
            ' present after the file is opened.
            luminous_fluxes = get_luminous_fluxes()
            candelas = get_candelas()

            ' The grid shows a placeholder text until the user edits the comment, and that
            ' placeholder is stored as an empty string so it never reaches the comparison. The
            ' comment cell must hold a value, because ToString is called on it directly.
            If GlobalVariables.Comparation_ShowComment And dt.Columns.Contains("comment") Then
                If OpenedFilesDataGridView.Rows(i - 1).Cells(7).Value.ToString = "Double click to edit" Then
                    dt.Rows(i).Item("comment") = ""
                Else
                    dt.Rows(i).Item("comment") = OpenedFilesDataGridView.Rows(i - 1).Cells(7).Value.ToString
                End If
            End If

            ' classifications
            Dim IES As LuminaireClassification.IESNA = New LuminaireClassification.IESNA
            ' A new classifier and a new Calculation are created for every file, so no results
            ' carry over between rows. This cc is used only for the EU-to-US mounting conversion
            ' below.
            Dim cc As Calculation = New Calculation

            ' A LumensPerLamp of -1 is the IES LM-63 marker for absolute photometry. In that case
            ' the absolute and relative totals are both the integrated flux, so 1234.6 lm gives
            ' 1235 for each.
            Dim LumensPerLamp As Double = GlobalVariables.LumensPerLamp

            ' VYPOCET CELKOVEHO ABSOLUTNEHO SVETELNEHO TOKU
            If LumensPerLamp = -1 Then
                GlobalVariables.ABS_TotalFlux = Math.Round(luminous_fluxes(0), 0)
                GlobalVariables.REL_TotalFlux = Math.Round(luminous_fluxes(0), 0)
            Else


                ' Otherwise the relative total comes from the lamp data, while the absolute total
                ' stays the integrated candela flux. Formats other than IES or LDT match no case
                ' here and leave both totals as they were.
                Select Case GlobalVariables.FileFormat
                    Case ".IES", ".ies"
                        GlobalVariables.ABS_TotalFlux = Math.Round(luminous_fluxes(0), 0)
                        ' For IES the relative total is lumens per lamp × lamp count ×
                        ' ballast-lamp factor. For example, 5000 × 2 × 0.9 gives 9000 lm. This
                        ' value is not rounded.
                        GlobalVariables.REL_TotalFlux = GlobalVariables.LumensPerLamp * GlobalVariables.NumberOfLamps * GlobalVariables.BallastLampFactor

                    Case ".LDT", ".ldt"
                        ' For LDT the relative total is LumensPerLamp alone, with no lamp count or
                        ' ballast factor applied, in both branches regardless of the
                        ' LampInformations bound.
                        If GlobalVariables.LDT_LampInformations.GetUpperBound(0) = 0 Then
                            GlobalVariables.REL_TotalFlux = GlobalVariables.LumensPerLamp
                            GlobalVariables.ABS_TotalFlux = Math.Round(luminous_fluxes(0), 0)
                        Else
                            GlobalVariables.REL_TotalFlux = GlobalVariables.LumensPerLamp
                            GlobalVariables.ABS_TotalFlux = Math.Round(luminous_fluxes(0), 0)
                        End If

                End Select

            End If


            ' MOUNTING KONVERSUE
            Select Case GlobalVariables.FileFormat
                ' The total-flux block above must run first, because REL_TotalFlux is handed to
                ' the classifier here. IES data and unknown formats pass the symmetrized angles
                ' and table unchanged. Only LDT goes through the EU-to-US mounting conversion.
                Case ".ies", ".IES"
                    IES.O_HorizontalAngles = GlobalVariables.Symmetrized_H
                    IES.O_VerticalAngles = GlobalVariables.Symmetrized_V

                    IES.O_CandelaMultiplier = GlobalVariables.CandellaMultiplier


                    IES.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable
                    IES.O_REL_TotalFlux = GlobalVariables.REL_TotalFlux

                Case ".ldt", ".LDT"
                    ' Only the horizontal angles and the intensity table are converted for LDT.
                    ' The vertical angles and the candela multiplier are passed as read.
                    IES.O_HorizontalAngles = cc.convert_H_EU_to_US_mounting(GlobalVariables.Symmetrized_H)
                    IES.O_VerticalAngles = GlobalVariables.Symmetrized_V

                    IES.O_CandelaMultiplier = GlobalVariables.CandellaMultiplier

                    ' The table conversion is given the unconverted Symmetrized_H, not the result
                    ' of the angle conversion above. Both conversions therefore start from the
                    ' same horizontal angle set.
                    IES.O_IntDistr = cc.convert_intDistr_EU_to_US_mounting(GlobalVariables.Symmetrized_H, GlobalVariables.Symmetrized_IntDistrTable)
                    IES.O_REL_TotalFlux = GlobalVariables.REL_TotalFlux

                Case Else
                    IES.O_HorizontalAngles = GlobalVariables.Symmetrized_H
                    IES.O_VerticalAngles = GlobalVariables.Symmetrized_V

                    IES.O_CandelaMultiplier = GlobalVariables.CandellaMultiplier


                    IES.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable
                    IES.O_REL_TotalFlux = GlobalVariables.REL_TotalFlux
            End Select

            ' The class results are read only after every O_ input has been assigned. Each cell
            ' needs both its flag and its column, so a flag that is set for a column dt lacks is
            ' skipped without error.
            If GlobalVariables.Comparation_Show_IESNA_Lateral_ClassType And dt.Columns.Contains("iesna_lateral_class_type") Then dt.Rows(i)("iesna_lateral_class_type") = IES.lateral_IntDistr_class
            If GlobalVariables.Comparation_Show_IESNA_Vertical_ClassType And dt.Columns.Contains("iesna_vertical_class_type") Then dt.Rows(i)("iesna_vertical_class_type") = IES.vertical_IntDistr_class
            If GlobalVariables.Comparation_Show_IESNA_Cutoff_ClassType And dt.Columns.Contains("iesna_cutoff_class_type") Then dt.Rows(i)("iesna_cutoff_class_type") = IES.cutoff_class_type


            'table
            If GlobalVariables.Comparation_ShowTotalFlux And dt.Columns.Contains("totalflux") Then dt.Rows(i)("totalflux") = Math.Round(luminous_fluxes(0), 0)
            ' The 90° cone flux is the 0-45° band (index 3), and the 120° cone is 0-60° (index 4),
            ' so each cone is named by its full apex angle. Math.Round uses round-half-to-even by
            ' default, so 1234.5 lm is shown as 1234.
            If GlobalVariables.Comparation_ShowUsefulFlux_90 And dt.Columns.Contains("usefulflux_90") Then dt.Rows(i)("usefulflux_90") = Math.Round(luminous_fluxes(3), 0)
            If GlobalVariables.Comparation_ShowUsefulFlux_120 And dt.Columns.Contains("usefulflux_120") Then dt.Rows(i)("usefulflux_120") = Math.Round(luminous_fluxes(4), 0)
            If GlobalVariables.Comparation_ShowDownFlux And dt.Columns.Contains("downflux") Then dt.Rows(i)("downflux") = Math.Round(luminous_fluxes(1), 0)
            If GlobalVariables.Comparation_ShowUpFlux And dt.Columns.Contains("upflux") Then dt.Rows(i)("upflux") = Math.Round(luminous_fluxes(2), 0)

            ' The cbcp column takes the nadir intensity (candelas(1)), and mbcp takes the peak
            ' (candelas(0)). The values arrive already rounded to two places and are rounded again
            ' here. For example, 3000.5 cd becomes 3000 under round-half-to-even.
            If GlobalVariables.Comparation_ShowCBCP And dt.Columns.Contains("cbcp") Then dt.Rows(i)("cbcp") = Math.Round(candelas(1), 0)
            If GlobalVariables.Comparation_ShowMBCP And dt.Columns.Contains("mbcp") Then dt.Rows(i)("mbcp") = Math.Round(candelas(0), 0)

            ' Power is always written, rounded to three decimals. For example, 75.12345 W becomes
            ' 75.123.
            dt.Rows(i)("power") = Math.Round(GlobalVariables.InputWatts, 3)

            ' Efficacy divides the unrounded total flux by the rounded power read back from the
            ' row. For example, 9000.4 lm / 75.123 W = 119.8088, which shows as 119.81 lm/W.
            dt.Rows(i)("efficacy") = Math.Round(luminous_fluxes(0) / dt.Rows(i)("power"), 2)

            ' Writes eighteen 10° vertical bands from 0° to 180° into zonallumens0 to
            ' zonallumens17. Only the flag is checked, so all eighteen columns must exist whenever
            ' it is set.
            If GlobalVariables.Comparation_ShowZonalLumens = True Then
                zonallumens = get_zonallumens()
                dt.Rows(i)("zonallumens0") = Math.Round(zonallumens(0), 0)
                dt.Rows(i)("zonallumens1") = Math.Round(zonallumens(1), 0)
                dt.Rows(i)("zonallumens2") = Math.Round(zonallumens(2), 0)
                dt.Rows(i)("zonallumens3") = Math.Round(zonallumens(3), 0)
                dt.Rows(i)("zonallumens4") = Math.Round(zonallumens(4), 0)
                dt.Rows(i)("zonallumens5") = Math.Round(zonallumens(5), 0)
                dt.Rows(i)("zonallumens6") = Math.Round(zonallumens(6), 0)
                dt.Rows(i)("zonallumens7") = Math.Round(zonallumens(7), 0)
                dt.Rows(i)("zonallumens8") = Math.Round(zonallumens(8), 0)
                dt.Rows(i)("zonallumens9") = Math.Round(zonallumens(9), 0)
                dt.Rows(i)("zonallumens10") = Math.Round(zonallumens(10), 0)
                dt.Rows(i)("zonallumens11") = Math.Round(zonallumens(11), 0)
                dt.Rows(i)("zonallumens12") = Math.Round(zonallumens(12), 0)
                dt.Rows(i)("zonallumens13") = Math.Round(zonallumens(13), 0)
                dt.Rows(i)("zonallumens14") = Math.Round(zonallumens(14), 0)
                dt.Rows(i)("zonallumens15") = Math.Round(zonallumens(15), 0)
                dt.Rows(i)("zonallumens16") = Math.Round(zonallumens(16), 0)
                dt.Rows(i)("zonallumens17") = Math.Round(zonallumens(17), 0)
            End If

            ' TESTING BUG
            If GlobalVariables.Comparation_Show_BUG_ZonalLumens Then
                ' The ten values come in a fixed order: FL, FM, FH, FVH, BL, BM, BH, BVH, UL, UH.
                ' The header routine labels them with matching vertical ranges. Only the flag is
                ' checked, so all ten bug_ columns must exist when it is on.
                Dim Zonal_Lumens() As Double = BUG_ZonalLumens
                dt.Rows(i)("bug_fl") = Math.Round(Zonal_Lumens(0), 0)
                dt.Rows(i)("bug_fm") = Math.Round(Zonal_Lumens(1), 0)
                dt.Rows(i)("bug_fh") = Math.Round(Zonal_Lumens(2), 0)
                dt.Rows(i)("bug_fvh") = Math.Round(Zonal_Lumens(3), 0)
                dt.Rows(i)("bug_bl") = Math.Round(Zonal_Lumens(4), 0)
                dt.Rows(i)("bug_bm") = Math.Round(Zonal_Lumens(5), 0)
                dt.Rows(i)("bug_bh") = Math.Round(Zonal_Lumens(6), 0)
                dt.Rows(i)("bug_bvh") = Math.Round(Zonal_Lumens(7), 0)
                dt.Rows(i)("bug_ul") = Math.Round(Zonal_Lumens(8), 0)
                dt.Rows(i)("bug_uh") = Math.Round(Zonal_Lumens(9), 0)
            End If

            ' Unlike the BUG zonal values above, the rating cell needs both its flag and its
            ' column.
            If GlobalVariables.Comparation_ShowBUG And dt.Columns.Contains("bug") Then dt.Rows(i)("bug") = BUG_rating

        Next


    End Sub

    ''' <summary>
    ''' The heading of the rows is completed.
    ''' </summary>
    Private Sub change_comparation_table_header(ByVal dt1 As DataTable)

        ' In dt1 each row's column 0 holds a parameter key that matches a column name written by
        ' add_data_into_the_table. A matching row gets a label in column 0 and a unit in column 1,
        ' where [1] marks a dimensionless value. Rows with no matching key keep their text.
        For i As Integer = 0 To dt1.Rows.Count - 1

            ' The filename row becomes the heading row. Column 0 gets a fixed "Parameter", and
            ' column 1 gets the localized unit and filename captions joined by " \ ", heading the
            ' unit column.
            If dt1.Rows(i).Item(0).Equals("filename") Then
                dt1.Rows(i).Item(0) = "Parameter"
                dt1.Rows(i).Item(1) = String.Concat(GlobalLanguage.COMPARATION_UNIT.Trim(), " \ ", GlobalLanguage.COMPARATION_FILENAME.Trim())

            End If

            If dt1.Rows(i).Item(0).Equals("comment") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_COMMENT.Trim()
                dt1.Rows(i).Item(1) = "[1]"
            End If

            If dt1.Rows(i).Item(0).Equals("iesna_lateral_class_type") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_IESNA_CLASSIFICATION.Trim()
                dt1.Rows(i).Item(1) = "[1]"
            End If

            If dt1.Rows(i).Item(0).Equals("iesna_vertical_class_type") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_IESNA_LOGITUDINAL_CLASS.Trim()
                dt1.Rows(i).Item(1) = "[1]"
            End If

            If dt1.Rows(i).Item(0).Equals("iesna_cutoff_class_type") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_IESNA_CUTOFF_CLASS.Trim()
                dt1.Rows(i).Item(1) = "[1]"
            End If

            ' The flux rows are all labelled in lumens, matching the unit of luminous_fluxes. Each
            ' check compares the whole cell with its key, so each key is relabelled at most once
            ' per pass.
            If dt1.Rows(i).Item(0).Equals("totalflux") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_TOTALFLUX.Trim()
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("usefulflux_90") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_90DEG_CONE_FLUX.Trim()
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("usefulflux_120") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_120DEG_CONE_FLUX.Trim()
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("downflux") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_DOWNWARD_FLUX.Trim()
                dt1.Rows(i).Item(1) = "[lm]"

            End If


            If dt1.Rows(i).Item(0).Equals("upflux") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_UPWARD_FLUX.Trim()
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            ' The peak and nadir intensity rows are in candela, matching get_candelas. Their keys
            ' are checked in the opposite order from the one in which the values are written.
            If dt1.Rows(i).Item(0).Equals("mbcp") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_MBCP.Trim()
                dt1.Rows(i).Item(1) = "[cd]"
            End If


            If dt1.Rows(i).Item(0).Equals("cbcp") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_NADIR_CANDELA.Trim
                dt1.Rows(i).Item(1) = "[cd]"
            End If

            If dt1.Rows(i).Item(0).Equals("power") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_TOTAL_INPUT_POWER.Trim()
                dt1.Rows(i).Item(1) = "[W]"
            End If

            If dt1.Rows(i).Item(0).Equals("efficacy") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_LUMINOUS_EFFICACY.Trim()
                dt1.Rows(i).Item(1) = "[lm/W]"
            End If

            ' Each zonal label appends a fixed degree range to the localized word. Row
            ' zonallumensN covers N×10 to N×10+10 degrees, matching the bands in get_zonallumens.
            If dt1.Rows(i).Item(0).Equals("zonallumens0") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (0-10)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("zonallumens1") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (10 - 20)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("zonallumens2") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (20-30)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("zonallumens3") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (30-40)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("zonallumens4") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (40-50)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("zonallumens5") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (50-60)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("zonallumens6") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (60-70)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("zonallumens7") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (70-80)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("zonallumens8") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (80-90)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("zonallumens9") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (90-100)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Contains("zonallumens10") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (100-110)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("zonallumens11") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (110-120)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("zonallumens12") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (120-130)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("zonallumens13") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (130-140)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("zonallumens14") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (140-150)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("zonallumens15") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (150-160)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("zonallumens16") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (160-170)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("zonallumens17") Then
                dt1.Rows(i).Item(0) = GlobalLanguage.COMPARATION_ZONALLUMEN.Trim() + " (170-180)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            ' The LCS and BUG labels are fixed English text, not taken from GlobalLanguage. The F
            ' and B rows carry the same vertical ranges, UL covers 90-100 and UH covers 100-180.
            If dt1.Rows(i).Item(0).Equals("bug_fl") Then
                dt1.Rows(i).Item(0) = "LCS FL Zonal (0-30)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("bug_fm") Then
                dt1.Rows(i).Item(0) = "LCS FM Zonal (30-60)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("bug_fh") Then
                dt1.Rows(i).Item(0) = "LCS FH Zonal (60-80)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("bug_fvh") Then
                dt1.Rows(i).Item(0) = "LCS FVH Zonal (80-90)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("bug_bl") Then
                dt1.Rows(i).Item(0) = "LCS BL Zonal (0-30)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("bug_bm") Then
                dt1.Rows(i).Item(0) = "LCS BM Zonal (30-60)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("bug_bh") Then
                dt1.Rows(i).Item(0) = "LCS BH Zonal (60-80)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If

            If dt1.Rows(i).Item(0).Equals("bug_bvh") Then
                dt1.Rows(i).Item(0) = "LCS BVH Zonal (80-90)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("bug_ul") Then
                dt1.Rows(i).Item(0) = "LCS UL Zonal (90-100)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            If dt1.Rows(i).Item(0).Equals("bug_uh") Then
                dt1.Rows(i).Item(0) = "LCS UH Zonal (100-180)"
                dt1.Rows(i).Item(1) = "[lm]"
            End If


            ' The rating row is labelled dimensionless, like the comment and classification rows.
            If dt1.Rows(i).Item(0).Equals("bug") Then
                dt1.Rows(i).Item(0) = "BUG Rating"
                dt1.Rows(i).Item(1) = "[1]"
            End If

        Next

    End Sub

    ''' <summary>
    ''' For file comparation
    ''' </summary>
    Private Function get_luminous_fluxes()

        ' Returns five fluxes: total, downward, upward, and the 0-45° and 0-60° cones. One
        ' Calculation is configured once from the symmetrized table and the original H/V types,
        ' then queried five times with only the vertical bounds changing.
        Dim luminous_fluxes(4) As Double
        Dim cc As Calculation = New Calculation

        cc.O_CandelaMultiplier = GlobalVariables.CandellaMultiplier
        cc.O_HType = GlobalVariables.Original_HType
        cc.O_VType = GlobalVariables.Original_VType
        cc.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable
        cc.O_HorizontalAngles = GlobalVariables.Symmetrized_H
        cc.O_VerticalAngles = GlobalVariables.Symmetrized_V
        ' VYPOCET CELKOVEHO ABSOLUTNEHO SVETELNEHO TOKU

        cc.Set_Start_HorizontalAngleIndex = 0
        ' The horizontal span of 0 to 360 is set once and holds for every band below, because
        ' nothing resets it between the TotalLumen calls.
        cc.Set_End_HorizontalAngleIndex = 360
        cc.Set_Start_VerticalAngleIndex = 0
        cc.Set_End_VerticalAngleIndex = 180
        luminous_fluxes(0) = CDbl((cc.TotalLumen))

        ' Each TotalLumen call uses whatever bounds were set just before it. The start bound must
        ' be set again before every band, because the previous band may have left it at a
        ' different value, such as 90 after the upward band.
        cc.Set_Start_VerticalAngleIndex = 0
        cc.Set_End_VerticalAngleIndex = 90
        luminous_fluxes(1) = CDbl((cc.TotalLumen))

        cc.Set_Start_VerticalAngleIndex = 90
        cc.Set_End_VerticalAngleIndex = 180
        luminous_fluxes(2) = CDbl((cc.TotalLumen))

        cc.Set_Start_VerticalAngleIndex = 0
        ' The 0-45 and 0-60 cones start at 0°, the same start as the downward band. They are
        ' therefore nested within it, not separate zones, and do not add up to the total.
        cc.Set_End_VerticalAngleIndex = 45
        luminous_fluxes(3) = CDbl((cc.TotalLumen))

        cc.Set_Start_VerticalAngleIndex = 0
        cc.Set_End_VerticalAngleIndex = 60
        luminous_fluxes(4) = CDbl((cc.TotalLumen))

        Return luminous_fluxes

    End Function

    ''' <summary>
    ''' For luminaire comparation
    ''' </summary>
    Private Function get_candelas()

        ' Scales the stored peak and nadir intensities by CandellaMultiplier and rounds them to
        ' two places. For example, 1500.25 cd × 2 gives 3000.5. The peak goes to index 0 and the
        ' nadir to index 1.
        Dim candelas(1) As Double

        candelas(0) = Math.Round((GlobalVariables.MBCP * GlobalVariables.CandellaMultiplier), 2)
        candelas(1) = Math.Round((GlobalVariables.NadirCandela * GlobalVariables.CandellaMultiplier), 2)

        Return candelas

    End Function

    ''' <summary>
    ''' For luminaire comparation
    ''' </summary>
    Private Function get_zonallumens()

        ' Uses the same configuration as get_luminous_fluxes and returns eighteen consecutive 10°
        ' bands. Each band starts where the previous one ends, so together they cover 0° to 180°,
        ' each degree once.
        Dim zonallumens(17) As Double
        Dim cc As Calculation = New Calculation


        cc.O_CandelaMultiplier = GlobalVariables.CandellaMultiplier
        cc.O_HType = GlobalVariables.Original_HType
        cc.O_VType = GlobalVariables.Original_VType
        cc.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable
        cc.O_HorizontalAngles = GlobalVariables.Symmetrized_H
        cc.O_VerticalAngles = GlobalVariables.Symmetrized_V


        ' The full 0 to 360 horizontal span is set once. Only the vertical bounds change in the
        ' eighteen queries that follow.
        cc.Set_Start_HorizontalAngleIndex = 0
        cc.Set_End_HorizontalAngleIndex = 360
        cc.Set_Start_VerticalAngleIndex = 0
        cc.Set_End_VerticalAngleIndex = 10
        zonallumens(0) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 10
        cc.Set_End_VerticalAngleIndex = 20
        zonallumens(1) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 20
        cc.Set_End_VerticalAngleIndex = 30
        zonallumens(2) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 30
        cc.Set_End_VerticalAngleIndex = 40
        zonallumens(3) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 40
        cc.Set_End_VerticalAngleIndex = 50
        zonallumens(4) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 50
        cc.Set_End_VerticalAngleIndex = 60
        zonallumens(5) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 60
        cc.Set_End_VerticalAngleIndex = 70
        zonallumens(6) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 70
        cc.Set_End_VerticalAngleIndex = 80
        zonallumens(7) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 80
        cc.Set_End_VerticalAngleIndex = 90
        zonallumens(8) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 90
        cc.Set_End_VerticalAngleIndex = 100
        zonallumens(9) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 100
        cc.Set_End_VerticalAngleIndex = 110
        zonallumens(10) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 110
        cc.Set_End_VerticalAngleIndex = 120
        zonallumens(11) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 120
        cc.Set_End_VerticalAngleIndex = 130
        zonallumens(12) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 130
        cc.Set_End_VerticalAngleIndex = 140
        zonallumens(13) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 140
        cc.Set_End_VerticalAngleIndex = 150
        zonallumens(14) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 150
        cc.Set_End_VerticalAngleIndex = 160
        zonallumens(15) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 160
        cc.Set_End_VerticalAngleIndex = 170
        zonallumens(16) = cc.TotalLumen()

        cc.Set_Start_VerticalAngleIndex = 170
        cc.Set_End_VerticalAngleIndex = 180
        ' The last band, 170 to 180, lands in index 17, which the table writes to zonallumens17
        ' and the header routine labels (170-180).
        zonallumens(17) = cc.TotalLumen()

        Return zonallumens

    End Function


End Class
