#Region "Imports"

Imports System.IO
Imports libcore
Imports System.Math
Imports libcalculation.CoreFunctions
Imports libcalculation.FileManagement
Imports libcalculation.CoreFunctions.Luminaire_classification
Imports libcalculation.EN13201
Imports libevaluation
Imports System.ComponentModel
Imports libmanager
Imports libtools

#End Region ' Imports

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Declarations"

    Private UGR_handlers_attached_to As UGR_FORM = Nothing

#End Region ' Declarations

#Region "Subs"

#Region "evaluation_EN13201"
    ''' <summary>
    ''' Every translated string is trimmed before use, so padding in the language source never
    ''' reaches the window.
    ''' </summary>
    Private Sub set_language_for_EN13201()
        With EN13201_FORM
            .Text = GlobalLanguage.EN13201_FORM_TITLE.Trim
            .lbl_Title.Text = GlobalLanguage.EN13201_FORM_TITLE.Trim
            .grp_LumIntClassTitle.Text = GlobalLanguage.EN13201_LUMINT_CLASS_NAME.Trim
            .grp_GlareClassTitle.Text = GlobalLanguage.EN13201_GLARECLASS_NAME.Trim
            .lbl_LumIntClassNote.Text = "(1) " + GlobalLanguage.EN13201_LUMINT_CLASS_NOTE.Trim
            ' refresh_EN13201 rewrites this label with the same format, so the filename shown
            ' stays current after another file is loaded.
            .lbl_FileInformations.Text = GlobalLanguage.EN13201_FILENAME.Trim + ": " + GlobalVariables.Filename.ToString.Trim
            .lbl_CalculationBasedOn.Text = GlobalLanguage.EN13201_CALC_BASED_ON.Trim
        End With
    End Sub

    ''' <summary>
    ''' Writes fixed class limits into the grids; set_datatable_design_for_EN13201 must run after
    ''' this, because it indexes rows and columns that only exist once RowCount and ColumnCount are
    ''' set here.
    ''' </summary>
    Private Sub set_default_datatable_for_EN13201()
        With EN13201_FORM.dgv_header_IntClass
            ' Only row 0 of this two-row header grid is filled; it supplies the headings above
            ' dgv_data_IntClass.
            .RowCount = 2
            .ColumnCount = 3

            .Rows(0).Cells(0).Value = GlobalLanguage.EN13201_CLASS.Trim
            .Rows(0).Cells(1).Value = "Maximum luminous intensity in directions below horizontal in cd/klm"
            .Rows(0).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .Rows(0).Cells(2).Value = GlobalLanguage.EN13201_OTHER_REQ.Trim
        End With

        With EN13201_FORM.dgv_data_IntClass
            ' Row 0 holds the angle headings, rows 1 to 6 hold classes G*1 to G*6, and row 7 stays
            ' empty.
            .RowCount = 8
            .ColumnCount = 5
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True

            .Rows(1).Cells(0).Value = "G*1"
            .Rows(2).Cells(0).Value = "G*2"
            .Rows(3).Cells(0).Value = "G*3"
            .Rows(4).Cells(0).Value = "G*4"
            .Rows(5).Cells(0).Value = "G*5"
            .Rows(6).Cells(0).Value = "G*6"

            ' Column 1 is filled only for G*4 to G*6; the 70° cells of G*1 to G*3 are left blank.
            .Rows(0).Cells(1).Value = "at 70°" & vbNewLine & GlobalLanguage.EN13201_AND_ABOVE.Trim
            .Rows(0).DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .Rows(0).Cells(2).Value = "at 80°" & vbNewLine & "and above"
            .Rows(0).Cells(3).Value = "at 90°" & vbNewLine & "and above"

            .Rows(4).Cells(1).Value = "500"
            .Rows(5).Cells(1).Value = "350"
            .Rows(6).Cells(1).Value = "350"

            .Rows(1).Cells(2).Value = "200"
            .Rows(2).Cells(2).Value = "150"
            .Rows(3).Cells(2).Value = "100"
            .Rows(4).Cells(2).Value = "100"
            .Rows(5).Cells(2).Value = "100"
            .Rows(6).Cells(2).Value = "100"

            .Rows(1).Cells(3).Value = "50"
            .Rows(2).Cells(3).Value = "30"
            .Rows(3).Cells(3).Value = "20"
            .Rows(4).Cells(3).Value = "10"
            .Rows(5).Cells(3).Value = "10"
            .Rows(6).Cells(3).Value = "0"

            ' The " (1)" suffix on the G*4 to G*6 notes matches the "(1) " prefix that
            ' set_language_for_EN13201 puts on lbl_LumIntClassNote.
            .Rows(1).Cells(4).Value = GlobalLanguage.EN13201_NONE.Trim
            .Rows(2).Cells(4).Value = GlobalLanguage.EN13201_NONE.Trim
            .Rows(3).Cells(4).Value = GlobalLanguage.EN13201_NONE.Trim
            .Rows(4).Cells(4).Value = GlobalLanguage.EN13201_LUMINT_ABOVE_95_TO_BE_ZERO.Trim & " (1)"
            .Rows(5).Cells(4).Value = GlobalLanguage.EN13201_LUMINT_ABOVE_95_TO_BE_ZERO.Trim & " (1)"
            .Rows(6).Cells(4).Value = GlobalLanguage.EN13201_LUMINT_ABOVE_90_TO_BE_ZERO.Trim & " (1)"
        End With

        ' Row 0 holds the class names, row 1 the glare index limits, and row 2 is left empty.
        With EN13201_FORM.dgv_GlareClass
            .RowCount = 3
            .ColumnCount = 8
            .Rows(0).Cells(0).Value = "Class"
            ' The loop index is shifted by one because column 0 holds the row caption: i = 0
            ' writes "D0" into column 1 and i = 6 writes "D6" into column 7.
            For iCYCLE_columnIndex As Integer = 0 To 6
                .Rows(0).Cells(iCYCLE_columnIndex + 1).Value = "D" & iCYCLE_columnIndex.ToString
            Next
            .Rows(1).Cells(0).Value = "Glare index maximum"
            ' D0 has no numeric limit, so "-" is shown in its place.
            .Rows(1).Cells(1).Value = "-"
            .Rows(1).Cells(2).Value = "7000"
            .Rows(1).Cells(3).Value = "5500"
            .Rows(1).Cells(4).Value = "4000"
            .Rows(1).Cells(5).Value = "2000"
            .Rows(1).Cells(6).Value = "1000"
            .Rows(1).Cells(7).Value = "500"
        End With
    End Sub

    ''' <summary>
    ''' Styling only; it assumes the row and column counts set by set_default_datatable_for_EN13201
    ''' and throws ArgumentOutOfRangeException if called first.
    ''' </summary>
    Private Sub set_datatable_design_for_EN13201()
        With EN13201_FORM.dgv_header_IntClass
            .BackgroundColor = SystemColors.Control
            .BorderStyle = Windows.Forms.BorderStyle.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The grid-wide WrapMode is set twice and False wins. Row 0 still wraps, because its
            ' own row style was set to True earlier and a row style overrides the grid default.
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .AllowUserToResizeRows = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToOrderColumns = False

            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
            .Rows(0).Height = 80

            .MultiSelect = False
            .ReadOnly = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.False
            ' RowTemplate applies only to rows added after this point; the rows created earlier
            ' keep their height, and row 0 keeps the 80 set above.
            .RowTemplate.Height = 80

            ' The widths add up to 50 + 240 + 250 = 540, the same total as the data grid below.
            ' Header column 1 (240) spans the three 80-wide angle columns, so the headings line
            ' up.
            .Columns(0).Width = 50
            .Columns(1).Width = 240
            .Columns(2).Width = 250
        End With

        With EN13201_FORM.dgv_data_IntClass
            .BackgroundColor = SystemColors.Control
            .BorderStyle = Windows.Forms.BorderStyle.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .AllowUserToResizeRows = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToOrderColumns = False

            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))

            .Rows(0).Height = 40

            .MultiSelect = False
            .ReadOnly = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.False
            .RowTemplate.Height = 20

            ' 50 + 80 + 80 + 80 + 250 = 540, which matches the header grid.
            .Columns(0).Width = 50
            .Columns(1).Width = 80
            .Columns(2).Width = 80
            .Columns(3).Width = 80
            .Columns(4).Width = 250
        End With

        With EN13201_FORM.dgv_GlareClass
            .BackgroundColor = SystemColors.Control
            .BorderStyle = Windows.Forms.BorderStyle.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .AllowUserToResizeRows = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToOrderColumns = False

            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))

            .MultiSelect = False
            .ReadOnly = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.False
            .RowTemplate.Height = 20

            .Columns(0).Width = 150
            .Columns(1).Width = 80
            .Columns(2).Width = 80
            .Columns(3).Width = 80
            .Columns(4).Width = 80
            .Columns(5).Width = 80
            .Columns(6).Width = 80
            .Columns(7).Width = 80
        End With
    End Sub

    ''' <summary>
    ''' Reads the symmetrized distribution and the photometric totals from GlobalVariables, fills
    ''' calc_IntClass and calc_GlareClass, and writes every result label; the DistributionFunctions
    ''' instance is disposed at the end.
    ''' </summary>
    Private Sub get_result_for_EN13201()
        Dim instance As New DistributionFunctions

        ' All lookups below run on the symmetrized tables, indexed as (horizontal index, vertical
        ' index).
        instance.O_HorizontalAngles = GlobalVariables.Symmetrized_H
        instance.O_VerticalAngles = GlobalVariables.Symmetrized_V
        instance.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable

        ' Relative intensity = raw value × CandellaMultiplier × 1000 / REL_TotalFlux. For example,
        ' a raw 50 with multiplier 1 and 2000 lm gives 50 × 1 × 1000 / 2000 = 25 cd/klm. A zero
        ' REL_TotalFlux makes these Double divisions yield Infinity or NaN instead of throwing.
        Dim EN13201_max_relInt_at_V70 As Double = Round(instance.get_max_int_between_V(70, 90) * GlobalVariables.CandellaMultiplier * 1000 / GlobalVariables.REL_TotalFlux, 2)
        Dim EN13201_max_relInt_at_V80 As Double = Round(instance.get_max_int_between_V(80, 90) * GlobalVariables.CandellaMultiplier * 1000 / GlobalVariables.REL_TotalFlux, 2)
        Dim EN13201_max_relInt_at_V90 As Double = Round(instance.get_max_int_at_V(90) * GlobalVariables.CandellaMultiplier * 1000 / GlobalVariables.REL_TotalFlux, 2)
        ' These two stay in absolute cd; their cd/klm forms are derived on the next lines.
        Dim EN13201_maxInt_above_V90 As Double = Round(instance.get_max_int_above_V(90, 1) * GlobalVariables.CandellaMultiplier, 2)
        Dim EN13201_maxInt_above_V95 As Double = Round(instance.get_max_int_above_V(95, 1) * GlobalVariables.CandellaMultiplier, 2)
        ' The relative value is computed from the absolute value after it was rounded to 2
        ' decimals, so it is rounded twice.
        Dim EN13201_maxRelInt_above_V90 As Double = Round(EN13201_maxInt_above_V90 * 1000 / GlobalVariables.REL_TotalFlux, 2)
        Dim EN13201_maxRelInt_above_V95 As Double = Round(EN13201_maxInt_above_V95 * 1000 / GlobalVariables.REL_TotalFlux, 2)

        ' All inputs must be assigned before EN13201_int_classification is read below, since that
        ' result is derived from these fields.
        calc_IntClass.max_relInt_above_V70 = EN13201_max_relInt_at_V70
        calc_IntClass.max_relInt_above_V80 = EN13201_max_relInt_at_V80
        calc_IntClass.max_relInt_at_V90 = EN13201_max_relInt_at_V90
        calc_IntClass.maxInt_above_V90 = EN13201_maxInt_above_V90
        calc_IntClass.maxInt_above_V95 = EN13201_maxInt_above_V95
        calc_IntClass.totalFlux = GlobalVariables.REL_TotalFlux

        EN13201_FORM.lbl_maxRelInt_at_V70.Text = GlobalLanguage.EN13201_MAX_RELINT_AT_70_AND_ABOVE.Trim & " = " & Round(EN13201_max_relInt_at_V70, 0).ToString & " cd/klm"
        EN13201_FORM.lbl_maxRelInt_at_V80.Text = GlobalLanguage.EN13201_MAX_RELINT_AT_80_AND_ABOVE.Trim & " = " & Round(EN13201_max_relInt_at_V80, 0).ToString & " cd/klm"
        EN13201_FORM.lbl_maxRelInt_at_V90.Text = GlobalLanguage.EN13201_MAX_RELINT_AT_90_AND_ABOVE.Trim & " = " & Round(EN13201_max_relInt_at_V90, 0).ToString & " cd/klm"
        EN13201_FORM.lbl_maxInt_above_V90.Text = GlobalLanguage.EN13201_MAX_INT_AT_90_AND_ABOVE.Trim & " = " & Round(EN13201_maxInt_above_V90, 0).ToString & " cd (" & Round(EN13201_maxRelInt_above_V90, 2).ToString & " cd/klm)"
        EN13201_FORM.lbl_maxInt_above_V95.Text = GlobalLanguage.EN13201_MAX_INT_AT_95_AND_ABOVE.Trim & " = " & Round(EN13201_maxInt_above_V95, 0).ToString & " cd (" & Round(EN13201_maxRelInt_above_V95, 2).ToString & " cd/klm)"


        ' -1 is the classifier's "no class" result and is shown as "n.a".
        Dim intclass As Integer = -1
        intclass = calc_IntClass.EN13201_int_classification

        If intclass <> -1 Then
            EN13201_FORM.lbl_intClass.Text = GlobalLanguage.EN13201_LUMINT_CLASS_NAME.Trim & " = G*" & intclass.ToString
        Else
            EN13201_FORM.lbl_intClass.Text = GlobalLanguage.EN13201_LUMINT_CLASS_NAME.Trim & " = n.a"
        End If

        Dim EN13201_max_int_at_ind_V As Integer = 0
        Dim EN13201_max_int_at_ind_H As Integer = 0
        ' Two near-identical names: EN13201_max_int_at_V85 keeps the raw table value used for the
        ' index search, and EN13201_maxInt_at_V85 holds it scaled by CandellaMultiplier.
        Dim EN13201_max_int_at_V85 As Double = Nothing
        Dim EN13201_maxInt_at_V85 As Double = Nothing

        EN13201_max_int_at_V85 = instance.get_max_int_at_V(85)

        ' Finds the column for 85°. If the table has no exact 85 entry, the index stays 0, which
        ' is the first vertical angle.
        For iCYCLE_vert_angle = 0 To GlobalVariables.Symmetrized_V.Length - 1
            If GlobalVariables.Symmetrized_V(iCYCLE_vert_angle) = 85 Then
                EN13201_max_int_at_ind_V = iCYCLE_vert_angle
                Exit For
            End If
        Next

        ' There is no Exit For, so when several horizontal angles tie for the maximum, the last
        ' matching index wins. If none matches, index 0 is used. The comparison is on raw values,
        ' the same units as the table.
        For iCYCLE_hor_angle = 0 To GlobalVariables.Symmetrized_H.Length - 1
            If EN13201_max_int_at_V85 = GlobalVariables.Symmetrized_IntDistrTable(iCYCLE_hor_angle, EN13201_max_int_at_ind_V) Then
                EN13201_max_int_at_ind_H = iCYCLE_hor_angle
            End If
        Next

        ' The luminaire dimensions must be on the instance before get_A is called.
        instance.A_base = GlobalVariables.Abase
        instance.A_side = GlobalVariables.Aside
        instance.A_end = GlobalVariables.Aend

        ' The projected area is taken at the horizontal angle of the 85° maximum and at 85°
        ' vertical.
        Dim A As Double = instance.get_A(GlobalVariables.Symmetrized_H(EN13201_max_int_at_ind_H), 85)
        EN13201_maxInt_at_V85 = EN13201_max_int_at_V85 * GlobalVariables.CandellaMultiplier

        ' A zero area (no dimensions in the file) would make A ^ -0.5 infinite, so the glare index
        ' is reported as not available instead.
        If A <> 0 Then
            ' Glare index = I85 / √A. For example, 400 cd with A = 0.04 gives 400 / 0.2 = 2000,
            ' rounded to whole units.
            Dim EN13201_glareIndex As Double = Round(EN13201_maxInt_at_V85 * A ^ -0.5, 0)
            calc_GlareClass.glare_index_value = EN13201_glareIndex

            Dim glareClass As Integer = calc_GlareClass.EN13201_glare_classification

            EN13201_FORM.lbl_maxInt_at_V85.Text = GlobalLanguage.EN13201_MAXINT_V85.Trim & " = " & Round(EN13201_maxInt_at_V85, 0).ToString & " cd"
            EN13201_FORM.lbl_glare_index.Text = GlobalLanguage.EN13201_GLARE_INDEX.Trim & " = " & EN13201_glareIndex.ToString & " cd/m"

            If glareClass >= 0 Then
                EN13201_FORM.lbl_glareClass.Text = GlobalLanguage.EN13201_GLARECLASS_NAME.Trim & " = D" & glareClass.ToString
            Else
                EN13201_FORM.lbl_glareClass.Text = GlobalLanguage.EN13201_GLARECLASS_NAME.Trim & " = n.a"
            End If
        Else
            EN13201_FORM.lbl_maxInt_at_V85.Text = GlobalLanguage.EN13201_MAXINT_V85.Trim & " = " & Round(EN13201_maxInt_at_V85, 0).ToString & " cd"
            EN13201_FORM.lbl_glare_index.Text = GlobalLanguage.EN13201_GLARE_INDEX.Trim & " = n.a (" & GlobalLanguage.EN13201_NO_DIMENSIONS.Trim & ")"
            EN13201_FORM.lbl_glareClass.Text = GlobalLanguage.EN13201_GLARECLASS_NAME.Trim & " = n.a (" & GlobalLanguage.EN13201_NO_DIMENSIONS.Trim & ")"
        End If
        ' Dispose is reached only when no call above throws.
        instance.Dispose()

    End Sub

    ''' <summary>
    ''' Updates the filename label, then recomputes all results for the currently loaded file.
    ''' </summary>
    Private Sub refresh_EN13201()
        EN13201_FORM.lbl_FileInformations.Text = GlobalLanguage.EN13201_FILENAME.Trim + ": " + GlobalVariables.Filename.ToString.Trim
        get_result_for_EN13201()
    End Sub

#End Region ' evaluation_EN13201

#Region "evaluation_UGR"

    ''' <summary>
    ''' The order of checks is license, then window state, then loaded file, then dimensions; only
    ''' when all pass is the window built and shown.
    ''' </summary>
    Private Sub tsmi_UGR_Click(sender As Object, e As EventArgs) Handles tsmi_Indoor_UGR.Click
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        ' A closed window is disposed, so a new UGR_FORM is created before it is configured again.
        If eval_UGR.IsDisposed Then eval_UGR = New UGR_FORM

        If Is_There_File_Succesfully_Loaded() Then
            If check_dimensions_for_UGR() Then
                set_language_to_UGR()
                set_windowstyle_to_UGR()
                ' Runs once per form instance; the subs are attached with AddHandler rather
                ' than Handles because the form instance can be replaced above.
                If UGR_handlers_attached_to IsNot eval_UGR Then
                    add_handlers_to_UGR()
                    UGR_handlers_attached_to = eval_UGR
                End If
                ' The table must exist before set_datatable_design_to_UGR indexes rows 0 to 2, and
                ' before the values are calculated into it.
                set_UGR_datatable()
                set_datatable_design_to_UGR()
                calc_and_fill_UGR_table_with_data()
                eval_UGR.Show()
            Else
                MsgBox("There are no dimensions in the loaded file.", MsgBoxStyle.OkOnly)
            End If
        Else
            ThereIsNoLoadedFile()
        End If
    End Sub

    Private Sub set_language_to_UGR()
        With eval_UGR
            .Text = GlobalLanguage.UGR_FORM_TITLE.Trim
            .lbl_Title.Text = GlobalLanguage.UGR_FORM_TITLE.Trim
            .tsmi_Close.Text = GlobalLanguage.UGR_MENU1_CLOSE.Trim
            .tsmi_CorrectedUGRTable.Text = GlobalLanguage.UGR_MENU2_SUBMENU1.Trim
            .tsmi_Properties.Text = GlobalLanguage.UGR_MENU2_SUBMENU_PROPERTIES.Trim
            .tsmi_File.Text = GlobalLanguage.UGR_MENU1.Trim.ToUpper
            .tsmi_Export.Text = GlobalLanguage.UGR_MENU1_SUBMENU1.Trim
            .tsmi_toClipboard.Text = GlobalLanguage.UGR_EXPORT_CLIPBOARD.Trim
            .tsmi_toCSV.Text = GlobalLanguage.UGR_EXPORT_CSV.Trim
            .tsmi_toTXT.Text = GlobalLanguage.UGR_EXPORT_TXT.Trim
            .tsmi_Refresh.Text = GlobalLanguage.UGR_MENU3_REFRESH.Trim.ToUpper
            .tsmi_UncorrectedUGRTable.Text = GlobalLanguage.UGR_MENU2_SUBMENU2.Trim
            .tsmi_View.Text = GlobalLanguage.UGR_MENU2.Trim.ToUpper
        End With
    End Sub

    Private Sub set_datatable_design_to_UGR()
        With eval_UGR.dgv_UGR
            .BackgroundColor = SystemColors.Control
            .BorderStyle = Windows.Forms.BorderStyle.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .CellBorderStyle = DataGridViewCellBorderStyle.Single
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .AllowUserToResizeRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToOrderColumns = False

            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            ' Rows 0 to 2 and column 0 get the bold heading style; the remaining cells keep the
            ' grid default.
            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))

            .Rows(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(1).DefaultCellStyle.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))

            .Rows(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(2).DefaultCellStyle.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
            .Columns(0).Width = 120

            .MultiSelect = False
            .ReadOnly = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.False
            .RowTemplate.Height = 20
        End With

        ' Starts at 1 because column 0 keeps its 120 width. For example, 10 columns give 120 + 9 ×
        ' 60 = 660.
        For iCyle_width As Integer = 1 To eval_UGR.dgv_UGR.Columns.Count - 1
            eval_UGR.dgv_UGR.Columns(iCyle_width).Width = 60
        Next
    End Sub

    Private Sub set_windowstyle_to_UGR()
        With eval_UGR
            .WindowForm_HeaderColor = GlobalVariables.WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = GlobalVariables.ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = GlobalVariables.ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = GlobalVariables.WindowBorderColor
        End With
    End Sub

    Private Sub add_handlers_to_UGR()
        ' These subs take no parameters; Visual Basic's relaxed delegate conversion lets them
        ' attach to Click events without a sender or EventArgs.
        AddHandler eval_UGR.tsmi_CorrectedUGRTable.Click, AddressOf set_correctedUGRtable
        AddHandler eval_UGR.tsmi_UncorrectedUGRTable.Click, AddressOf set_uncorrectedUGRtable
        AddHandler eval_UGR.btn_std_reCalculate.Click, AddressOf std_recalculate_UGR
        AddHandler eval_UGR.btn_user_reCalculate.Click, AddressOf user_recalculate_UGR
        AddHandler eval_UGR.tsmi_Refresh.Click, AddressOf refresh_UGRtable
        AddHandler eval_UGR.tsmi_toClipboard.Click, AddressOf export_toClipboard_for_UGR
        AddHandler eval_UGR.tsmi_toCSV.Click, AddressOf export_toCSV_for_UGR
        AddHandler eval_UGR.tsmi_toTXT.Click, AddressOf export_toTXT_for_UGR
    End Sub

    ''' <summary>
    ''' Each export repeats the license check itself instead of relying on the check made when the
    ''' window was opened.
    ''' </summary>
    Private Sub export_toClipboard_for_UGR()
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        GlobalFunctions.DataTableExport_To_ClipBoard(eval_UGR.dgv_UGR)
    End Sub

    Private Sub export_toCSV_for_UGR()
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        ' The format string passed to DataTableExport_Into_File selects the output type: "CSV"
        ' here, "TXT" for the text export.
        GlobalFunctions.DataTableExport_Into_File(eval_UGR.dgv_UGR, "CSV")
    End Sub

    Private Sub export_toTXT_for_UGR()
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        GlobalFunctions.DataTableExport_Into_File(eval_UGR.dgv_UGR, "TXT")
    End Sub

    ''' <summary>
    ''' Sets the two check marks so that exactly one is checked, then rebuilds the table;
    ''' set_uncorrectedUGRtable is the mirror case.
    ''' </summary>
    Private Sub set_correctedUGRtable()
        eval_UGR.tsmi_CorrectedUGRTable.Checked = True
        eval_UGR.tsmi_UncorrectedUGRTable.Checked = False
        refresh_UGRtable()
    End Sub

    Private Sub set_uncorrectedUGRtable()
        eval_UGR.tsmi_CorrectedUGRTable.Checked = False
        eval_UGR.tsmi_UncorrectedUGRTable.Checked = True
        refresh_UGRtable()
    End Sub

    ''' <summary>
    ''' Needs an item selected in cbx_std_parameters; with none, SelectedItem is Nothing and
    ''' ToString throws.
    ''' </summary>
    Private Sub std_recalculate_UGR()
        Dim selected_std_parameter As String = eval_UGR.cbx_std_parameters.SelectedItem.ToString

        ' An item matching neither case leaves both parameters and the label unchanged, but the
        ' table is still rebuilt.
        Select Case selected_std_parameter
            Case "CIE 117-1995"
                UGR_mounting_height_above_eye_level = 2
                UGR_luminaire_scaling = 0.5
                eval_UGR.lbl_calculation_basedOn.Text = "Calculation is based on CIE 117-1995 parameters."
            Case "CIE 190:2010"
                UGR_mounting_height_above_eye_level = 2
                UGR_luminaire_scaling = 2
                eval_UGR.lbl_calculation_basedOn.Text = "Calculation is based on CIE 190:2010 parameters."
        End Select
        refresh_UGRtable()
    End Sub

    Private Sub user_recalculate_UGR()
        ' NumericUpDown.Value is Decimal and widens implicitly to Double here.
        UGR_mounting_height_above_eye_level = eval_UGR.nud_user_mountingHeight.Value
        UGR_luminaire_scaling = eval_UGR.nud_user_scaling.Value
        eval_UGR.lbl_calculation_basedOn.Text = "Calculation is based on user-defined parameters."
        refresh_UGRtable()
    End Sub

    Private Sub refresh_UGRtable()
        calc_and_fill_UGR_table_with_data()
    End Sub

    ''' <summary>
    ''' The function has no As clause, so it returns Object, a boxed Boolean that the If in
    ''' tsmi_UGR_Click converts back.
    ''' </summary>
    Private Function check_dimensions_for_UGR()
        Dim check As Boolean = False
        ' Only the exact spellings listed match; ".Ies" or any other format falls through, and
        ' check stays False.
        Select Case GlobalVariables.FileFormat
            Case ".ies", ".IES"
                ' An IES file passes if any one dimension is non-zero, for example length 0.6 with
                ' width and height 0.
                If GlobalVariables.LenghtOfLuminaire = 0 And GlobalVariables.WidthOfLuminaire = 0 And GlobalVariables.HeightOfLuminaire = 0 Then
                    check = False
                Else
                    check = True
                End If

            Case ".ldt", ".LDT"
                ' For LDT, only the base area is checked.
                If GlobalVariables.Abase = 0 Then
                    check = False
                Else
                    check = True
                End If
        End Select

        Return check
    End Function

#End Region


#End Region ' Subs

End Class
