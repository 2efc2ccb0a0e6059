Imports libcore.GlobalFunctions
Imports libcore.GlobalVariables
Imports System.ComponentModel
Imports libevaluation
Imports libcalculation

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Set form logic parts"

    ''' <summary>
    ''' Loads the current file's symmetrized angles and intensity table into BUG_calculator and
    ''' returns its zonal lumen array; the property is untyped, so callers receive it as Object.
    ''' </summary>
    Private ReadOnly Property BUG_ZonalLumens
        Get
            Dim ec As New Calculation

            BUG_calculator.O_HType = Original_HType
            BUG_calculator.O_VType = Original_VType
            BUG_calculator.O_VerticalAngles = Symmetrized_V
            BUG_calculator.O_CandelaMultiplier = CandellaMultiplier

            ' The match is case sensitive, so only ".ldt" and ".LDT" get the mounting conversion;
            ' any other spelling, such as ".Ldt", falls to Case Else and is used unconverted like
            ' an IES file.
            Select Case FileFormat
                Case ".ies", ".IES"
                    BUG_calculator.O_HorizontalAngles = Symmetrized_H
                    BUG_calculator.O_IntDistr = Symmetrized_IntDistrTable
                Case ".ldt", ".LDT"
                    ' Both conversions are given the unconverted Symmetrized_H, so the intensity
                    ' table is remapped from the EU angle layout rather than from the already
                    ' converted angles.
                    BUG_calculator.O_HorizontalAngles = ec.convert_H_EU_to_US_mounting(Symmetrized_H)
                    BUG_calculator.O_IntDistr = ec.convert_intDistr_EU_to_US_mounting(Symmetrized_H, Symmetrized_IntDistrTable)
                Case Else
                    BUG_calculator.O_HorizontalAngles = Symmetrized_H
                    BUG_calculator.O_IntDistr = Symmetrized_IntDistrTable
            End Select

            ' Read only after every O_ input above is set, since the calculator works from
            ' whatever was assigned last.
            Dim ec_ret As Double() = BUG_calculator.BUG_ZonalLumens

            Return ec_ret
        End Get
    End Property

    Private ReadOnly Property BUG_rating
        Get
            Return BUG_calculator.BUG
        End Get
    End Property

#Region "COMPARATION"

    ''' <summary>
    ''' Indexes Columns(0) and Rows(0), so the grid must already be bound to a table with at least
    ''' one column and one row or these lines throw.
    ''' </summary>
    Private Sub set_comparation_datatable_default_style()
        With ComparationTable.Comparation_DGV
            .BackgroundColor = SystemColors.Control
            .BorderStyle = BorderStyle.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' With the built-in headers hidden, the frozen, bold, grey column 0 and row 0 set
            ' below act as the visible headers while scrolling.
            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .Columns(0).Width = 200
            .MultiSelect = False
            .ReadOnly = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .RowTemplate.Height = 20
            .ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText

            .Columns(0).Frozen = True
            .Rows(0).Frozen = True

            .AllowUserToResizeRows = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False
            .RowTemplate.Resizable = DataGridViewTriState.True

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

        End With
    End Sub

    ''' <summary>
    ''' Adds statistic rows to dt only when it has more than two rows, i.e. at least three files;
    ''' with two or fewer files dt is returned unchanged.
    ''' </summary>
    Private Sub add_statistical_evolution(ByVal dt As DataTable)


        Dim new_dt As DataTable
        Dim new_dr As DataRow

        ' Clone copies only the schema, so the statistic rows are built in a separate table and
        ' every statistic is computed from the file rows of dt alone.
        new_dt = dt.Clone

        If dt.Rows.Count > 2 Then

            ' Rows are appended in the fixed order AVERAGE, STDEV, STDEV%, MAX, MIN, MAX-MIN, each
            ' only if its global option flag is set.
            If Comparation_ShowAverage Then
                new_dr = get_comparation_average(dt, new_dt)
                new_dt.Rows.Add(new_dr)
            End If

            If Comparation_ShowSTDEV Then
                new_dr = get_comparation_stdev(dt, new_dt)
                new_dt.Rows.Add(new_dr)
            End If

            If Comparation_ShowSTDEVPercent Then
                new_dr = get_comparation_stdev_percent(dt, new_dt)
                new_dt.Rows.Add(new_dr)
            End If

            If Comparation_ShowMAX Then
                new_dr = get_comparation_max(dt, new_dt)
                new_dt.Rows.Add(new_dr)
            End If

            If Comparation_ShowMIN Then
                new_dr = get_comparation_min(dt, new_dt)
                new_dt.Rows.Add(new_dr)
            End If

            If Comparation_ShowMAX_MIN Then
                new_dr = get_comparation_max_min_diff(dt, new_dt)
                new_dt.Rows.Add(new_dr)
            End If

            ' Merging happens once after all statistics are computed, so no statistic ever
            ' includes another statistic's row.
            dt.Merge(new_dt)

        End If

    End Sub

    ''' <summary>
    ''' Column 0 is skipped by starting at 1, and "filename" is set by name afterwards as the row
    ''' label; each other column gets the DataTable AVG aggregate over all rows rounded to whole
    ''' numbers, e.g. 1000, 1020, 1050 give 1023.33, shown as 1023.
    ''' </summary>
    Private Function get_comparation_average(ByVal dt1 As DataTable, ByVal dt2 As DataTable) As DataRow
        Dim recordDT2 = dt2.NewRow
        For i = 1 To dt1.Columns.Count - 1
            If is_it_na_statistics(dt1.Columns(i).ColumnName) Then
                recordDT2(i) = "n.a"
            Else
                ' The column name is inserted into the expression without brackets, so it must be
                ' a plain identifier for Compute to parse it; Math.Round uses banker's rounding,
                ' so 1022.5 becomes 1022.
                recordDT2(i) = Math.Round((dt1.Compute("AVG(" & dt1.Columns(i).ToString & ")", Nothing)), 0)
            End If
        Next
        recordDT2("filename") = "AVERAGE"
        Return recordDT2
    End Function

    ''' <summary>
    ''' DataTable STDEV is the sample deviation with n-1: for 1000, 1020, 1050 the squared
    ''' deviations sum to about 1266.7, divided by 2 gives 633.3, whose root 25.17 is shown as 25.
    ''' </summary>
    Private Function get_comparation_stdev(ByVal dt1 As DataTable, ByVal dt2 As DataTable) As DataRow
        Dim recordDT2 = dt2.NewRow
        For i = 1 To dt1.Columns.Count - 1
            If is_it_na_statistics(dt1.Columns(i).ColumnName) Then
                recordDT2(i) = "n.a"
            Else
                recordDT2(i) = Math.Round((dt1.Compute("STDEV(" & dt1.Columns(i).ToString & ")", Nothing)), 0)
            End If
        Next
        recordDT2("filename") = "STDEV"
        Return recordDT2
    End Function

    ''' <summary>
    ''' Gives the coefficient of variation, STDEV divided by AVG times 100, kept to two decimals;
    ''' e.g. 25.17 / 1023.33 * 100 = 2.46.
    ''' </summary>
    Private Function get_comparation_stdev_percent(ByVal dt1 As DataTable, ByVal dt2 As DataTable) As DataRow
        Dim recordDT2 = dt2.NewRow
        For i = 1 To dt1.Columns.Count - 1
            If is_it_na_statistics(dt1.Columns(i).ColumnName) Then
                recordDT2(i) = "n.a"
            Else
                ' A zero average would divide by zero, so such a column is reported as 0.0
                ' instead.
                If dt1.Compute("AVG(" & dt1.Columns(i).ToString & ")", Nothing) = 0.0 Then
                    recordDT2(i) = 0.0
                Else
                    recordDT2(i) = Math.Round((dt1.Compute("STDEV(" & dt1.Columns(i).ToString & ")", Nothing) / dt1.Compute("AVG(" & dt1.Columns(i).ToString & ")", Nothing)) * 100, 2)
                End If
            End If
        Next
        recordDT2("filename") = "STDEV%"
        Return recordDT2
    End Function

    ''' <summary>
    ''' Highest value per column, rounded to whole numbers; e.g. 1000, 1020, 1050 give 1050.
    ''' </summary>
    Private Function get_comparation_max(ByVal dt1 As DataTable, ByVal dt2 As DataTable) As DataRow
        Dim recordDT2 = dt2.NewRow
        For i = 1 To dt1.Columns.Count - 1
            If is_it_na_statistics(dt1.Columns(i).ColumnName) Then
                recordDT2(i) = "n.a"
            Else
                recordDT2(i) = Math.Round((dt1.Compute("MAX(" & dt1.Columns(i).ToString & ")", Nothing)), 0)
            End If
        Next
        recordDT2("filename") = "MAX"
        Return recordDT2
    End Function

    ''' <summary>
    ''' Lowest value per column, rounded to whole numbers; e.g. 1000, 1020, 1050 give 1000.
    ''' </summary>
    Private Function get_comparation_min(ByVal dt1 As DataTable, ByVal dt2 As DataTable) As DataRow
        Dim recordDT2 = dt2.NewRow
        For i = 1 To dt1.Columns.Count - 1
            If is_it_na_statistics(dt1.Columns(i).ColumnName) Then
                recordDT2(i) = "n.a"
            Else
                recordDT2(i) = Math.Round((dt1.Compute("MIN(" & dt1.Columns(i).ToString & ")", Nothing)), 0)
            End If
        Next
        recordDT2("filename") = "MIN"
        Return recordDT2
    End Function

    ''' <summary>
    ''' Spread per column as MAX minus MIN, each computed by its own aggregate; e.g. 1050 - 1000 =
    ''' 50.
    ''' </summary>
    Private Function get_comparation_max_min_diff(ByVal dt1 As DataTable, ByVal dt2 As DataTable) As DataRow
        Dim recordDT2 = dt2.NewRow
        For i = 1 To dt1.Columns.Count - 1
            If is_it_na_statistics(dt1.Columns(i).ColumnName) Then
                recordDT2(i) = "n.a"
            Else
                recordDT2(i) = Math.Round((dt1.Compute("MAX(" & dt1.Columns(i).ToString & ")", Nothing) - dt1.Compute("MIN(" & dt1.Columns(i).ToString & ")", Nothing)), 0)
            End If
        Next
        recordDT2("filename") = "MAX-MIN"
        Return recordDT2
    End Function

    ''' <summary>
    ''' Marks the text classification columns, which cannot be aggregated, so every statistic row
    ''' writes "n.a" there; the return type is undeclared, so callers receive an Object.
    ''' </summary>
    Private Function is_it_na_statistics(ByVal column_name As String)
        Dim is_na As Boolean = False
        If column_name = "comment" Then is_na = True
        If column_name = "bug" Then is_na = True
        If column_name = "iesna_lateral_class_type" Then is_na = True
        If column_name = "iesna_vertical_class_type" Then is_na = True
        If column_name = "iesna_cutoff_class_type" Then is_na = True

        Return is_na
    End Function

    ''' <summary>
    ''' Swaps rows and columns so each original column becomes a row labelled in "Parameter" and
    ''' each original row becomes a column named by its index; e.g. 3 rows by 4 columns give 4 rows
    ''' and 4 columns, Parameter plus "0", "1" and "2".
    ''' </summary>
    Private Function transpose_comparation_table(ByVal dt As DataTable) As DataTable
        Dim newDT = New DataTable
        newDT.Columns.Add("Parameter")

        'Add columns
        For i As Integer = 0 To dt.Rows.Count - 1
            ' Columns added by name only are string columns, so every value in the result is text.
            newDT.Columns.Add(i.ToString)
        Next

        'Add rows
        For i As Integer = 0 To dt.Columns.Count - 1
            Dim newRow As DataRow = newDT.NewRow()
            newDT.Rows.Add(newRow)
            ' The row just added is at index i because the new table started empty and gains
            ' exactly one row per loop pass.
            newDT.Rows(i)(0) = dt.Columns(i).ColumnName.ToString
        Next

        'Fill datatable
        For j As Integer = 0 To dt.Columns.Count - 1
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Empty values are skipped, leaving those cells DBNull rather than an empty
                ' string.
                If dt.Rows(i)(j).ToString <> "" Then
                    ' Cell (row i, column j) of the source lands in row j and column i + 1, the
                    ' offset leaving room for the Parameter column.
                    newDT.Rows(j)(i + 1) = dt.Rows(i)(j).ToString
                End If
            Next
        Next

        Return newDT

    End Function

#End Region

#Region "ZONAL LUMEN CALCULATOR"

    ''' <summary>
    ''' Runs the license check first; without a full license the window is never built or shown.
    ''' </summary>
    Private Sub ZonalLumenCalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi_zonalLumenCalculator.Click
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        Dim numberOfSelectedFiles As Integer = OpenedFilesDataGridView.GetCellCount(DataGridViewElementStates.Selected)
        If numberOfSelectedFiles > 0 Then
            ' A closed window has been disposed, so a fresh instance is created; an open one is
            ' reused.
            If ZonalLumenCalculatorWindow.IsDisposed Then
                ZonalLumenCalculatorWindow = New ZonalLumenCalculator_FORM
            End If
            ' Start values are filled before the handlers are attached, so filling the file
            ' selector does not yet raise ChangeZonalLumenCalculatorSelectedFile, which is instead
            ' called once explicitly.
            SetZonalLumenCalculatorStartValues()
            SetZonalLumenCalculatorEvents()
            SetZonalLumenCalculatorWindowStyle()
            SetZonalLumenCalculatorLanguage()
            ShowZonalLumenCalculatorWindow()
        Else
            ThereIsNoLoadedFile()
        End If
    End Sub

    Private Sub ShowZonalLumenCalculatorWindow()
        With ZonalLumenCalculatorWindow
            .Show()
            .BringToFront()
        End With
    End Sub

    Private Sub CloseZonalLumenCalculatorWindow()
        With ZonalLumenCalculatorWindow
            ' Closing a modeless shown form disposes it, which is what the IsDisposed check in the
            ' menu handler relies on.
            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Set the "Zonal Lumen Calculator" window language.
    ''' </summary>
    Private Sub SetZonalLumenCalculatorLanguage()
        With ZonalLumenCalculatorWindow
            .lblTitle.Text = GlobalLanguage.ZONALLUMENCALCULATOR_TITLE.Trim
            ' A colon is appended only to the file selector label.
            .lblFileSelector.Text = GlobalLanguage.ZONALLUMENCALCULATOR_FILESELECTOR_LABEL.Trim & ":"
            .grpProperties.Text = GlobalLanguage.ZONALLUMENCALCULATOR_PROPERTIES_GROUPBOX.Trim
            .lblHStartPoint.Text = GlobalLanguage.ZONALLUMENCALCULATOR_HSTARTPOINT_LABEL.Trim
            .lblHEndPoint.Text = GlobalLanguage.ZONALLUMENCALCULATOR_HENDPOINT_LABEL.Trim
            .lblVStartPoint.Text = GlobalLanguage.ZONALLUMENCALCULATOR_VSTARTPOINT_LABEL.Trim
            .lblVEndPoint.Text = GlobalLanguage.ZONALLUMENCALCULATOR_VENDPOINT_LABEL.Trim
            .grpResult.Text = GlobalLanguage.ZONALLUMENCALCULATOR_RESULT_GROUPBOX.Trim
            .btnCalculate.Text = GlobalLanguage.ZONALLUMENCALCULATOR_CALCULATE_BUTTON.Trim
            .btnClose.Text = GlobalLanguage.ZONALLUMENCALCULATOR_CLOSE_BUTTON.Trim
            .cbxInverseCalc.Text = GlobalLanguage.ZONALLUMENCALCULATOR_INVERSE_CALCULATION_CHECKBOX.Trim
        End With
    End Sub

    Private Sub SetZonalLumenCalculatorEvents()
        Static handlersTarget As Object
        If handlersTarget Is ZonalLumenCalculatorWindow Then Exit Sub
        handlersTarget = ZonalLumenCalculatorWindow
        With ZonalLumenCalculatorWindow
            AddHandler .btnCalculate.Click, AddressOf CalculateZonalLumen
            AddHandler .btnClose.Click, AddressOf CloseZonalLumenCalculatorWindow
            AddHandler .cbxFileSelector.SelectedIndexChanged, AddressOf ChangeZonalLumenCalculatorSelectedFile
        End With
    End Sub

    ''' <summary>
    ''' Set the style for "Zonal Lumen Calculator" window.
    ''' </summary>
    Private Sub SetZonalLumenCalculatorWindowStyle()
        With ZonalLumenCalculatorWindow
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNorm_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .WindowForm_BorderColor = WindowBorderColor
            .WindowForm_HeaderColor = WindowHeaderColor
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the file selector from the opened files list, then fills the angle lists for the
    ''' file it ends up selecting.
    ''' </summary>
    Private Sub SetZonalLumenCalculatorStartValues()
        With ZonalLumenCalculatorWindow
            removeFileListFromFileSelector(.cbxFileSelector)
            addFileListToFileSelector(.cbxFileSelector)

            ChangeZonalLumenCalculatorSelectedFile()
        End With
    End Sub

    ''' <summary>
    ''' Temporarily loads the selected file so Symmetrized_H and Symmetrized_V describe it, fills
    ''' the four angle lists from them, and reloads the main window's file at the end to restore the
    ''' shared state.
    ''' </summary>
    Private Sub ChangeZonalLumenCalculatorSelectedFile()
        With ZonalLumenCalculatorWindow
            Dim indexIn_OL As Integer = getOpenedFileListIndexFromFileSelector(.cbxFileSelector)
            ' -1 means the selection has no matching opened file, so the angle lists are left as
            ' they were and no file is loaded.
            If indexIn_OL = -1 Then Exit Sub

            Me.openFileWithoutShowingChanges(indexIn_OL)

            Dim H As Double() = Symmetrized_H
            Dim V As Double() = Symmetrized_V
            Dim HL As Integer = Symmetrized_H.Length
            Dim VL As Integer = Symmetrized_V.Length

            .cmbHStartPoint.Items.Clear()
            .cmbHEndPoint.Items.Clear()
            .cmbVStartPoint.Items.Clear()
            .cmbVEndPoint.Items.Clear()

            For i = 0 To HL - 1
                .cmbHStartPoint.Items.Add(Symmetrized_H(i).ToString)
                .cmbHEndPoint.Items.Add(Symmetrized_H(i).ToString)
            Next

            For i = 0 To VL - 1
                .cmbVStartPoint.Items.Add(Symmetrized_V(i).ToString)
                .cmbVEndPoint.Items.Add(Symmetrized_V(i).ToString)
            Next

            ' Defaults to the full range, first to last angle, e.g. 0 to 360 horizontally and 0 to
            ' 180 vertically; index 0 requires at least one angle in each array.
            .cmbHStartPoint.SelectedIndex = 0
            .cmbHEndPoint.SelectedIndex = .cmbHEndPoint.Items.Count - 1
            .cmbVStartPoint.SelectedIndex = 0
            .cmbVEndPoint.SelectedIndex = .cmbVEndPoint.Items.Count - 1
            ' Hides any result from a previous file so it is not read as belonging to the new one.
            .lblCalculatedZonalLumen.Visible = False

            ' Must run after the lists are filled, since the globals read above belong to the
            ' temporarily loaded file until this reload.
            Me.openFileWithShowingChanges(currentLoadedFileIndex)
        End With
    End Sub

    ''' <summary>
    ''' Computes the lumens inside the chosen horizontal and vertical angle range, or the rest of
    ''' the total flux when inverse is checked, by loading the selected file, running Calculation
    ''' and restoring the main window's file.
    ''' </summary>
    Private Sub CalculateZonalLumen()

        Dim var_true As Boolean = True

        With ZonalLumenCalculatorWindow
            Dim TotZonalLumen As Double = 0.0 'set initial to 0

            ' The texts are parsed in the current culture; list items round-trip because they were
            ' made with ToString in that culture, but typed text that does not parse throws
            ' FormatException, which is not caught here.
            Dim start_h As Double = Double.Parse(.cmbHStartPoint.Text)
            Dim end_h As Double = Double.Parse(.cmbHEndPoint.Text)
            Dim start_v As Double = Double.Parse(.cmbVStartPoint.Text)
            Dim end_v As Double = Double.Parse(.cmbVEndPoint.Text)
            Dim h_valid As String = "NOT_VALID"
            Dim v_valid As String = "NOT_VALID"
            Dim calculation As New Calculation

            'is the file loaded?
            Dim indexIn_OL As Integer = getOpenedFileListIndexFromFileSelector(.cbxFileSelector)
            If indexIn_OL = -1 Then Exit Sub

            Me.openFileWithoutShowingChanges(indexIn_OL)

            'Angle control if error:
            If start_h >= end_h Then
                MsgBox(GlobalLanguage.INFORMATION_MESSAGE_1, MsgBoxStyle.Information)
                .lblCalculatedZonalLumen.Visible = False
                Me.openFileWithShowingChanges(currentLoadedFileIndex)
                Exit Sub
            Else
                h_valid = "VALID"
            End If

            If start_v >= end_v Then
                MsgBox(GlobalLanguage.INFORMATION_MESSAGE_2, MsgBoxStyle.Information)
                .lblCalculatedZonalLumen.Visible = False
                Me.openFileWithShowingChanges(currentLoadedFileIndex)
                Exit Sub
            Else
                v_valid = "VALID"
            End If

            'is calculation valid
            If h_valid = "VALID" And v_valid = "VALID" Then
                With calculation
                    .O_HType = Original_HType
                    .O_VType = Original_VType
                    .O_IntDistr = Symmetrized_IntDistrTable
                    .O_HorizontalAngles = Symmetrized_H
                    .O_VerticalAngles = Symmetrized_V
                    ' These receive the selected angles themselves, e.g. 0 and 90, as listed in
                    ' the combo boxes.
                    .Set_Start_HorizontalAngleIndex = start_h
                    .Set_End_HorizontalAngleIndex = end_h
                    .Set_Start_VerticalAngleIndex = start_v
                    .Set_End_VerticalAngleIndex = end_v
                    ' TotalLumen is read only after all inputs above are assigned.
                    TotZonalLumen = .TotalLumen
                End With

                Select Case .cbxInverseCalc.Checked
                    Case False
                        .lblCalculatedZonalLumen.Text = Math.Round(TotZonalLumen, 2).ToString & " lm"

                    Case var_true
                        ' Inverse mode subtracts the zone from the file's total flux; e.g. a total
                        ' of 1000 lm and a zone of 620 lm show 380 lm.
                        .lblCalculatedZonalLumen.Text = Math.Round(ABS_TotalFlux - TotZonalLumen, 2).ToString & " lm"

                End Select
            Else
                .lblCalculatedZonalLumen.Text = GlobalLanguage.ERROR_MESSAGE_5
            End If

            .lblCalculatedZonalLumen.Visible = True

            ' Restores the main window's file, which the temporary load at the start replaced in
            ' the shared globals.
            Me.openFileWithShowingChanges(currentLoadedFileIndex)
        End With
    End Sub

#End Region

#Region "CONE LUMEN CALCULATOR"

    ''' <summary>
    ''' Same order as the zonal calculator: license check, selection check, recreate if disposed,
    ''' fill values before attaching handlers, then style, language and show.
    ''' </summary>
    Private Sub ConeLumenCalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi_coneLumenCalculator.Click
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        Dim numberOfSelectedFiles As Integer = OpenedFilesDataGridView.GetCellCount(DataGridViewElementStates.Selected)
        If numberOfSelectedFiles > 0 Then
            If ConeLumenCalculatorWindow.IsDisposed Then
                ConeLumenCalculatorWindow = New ConeLumenCalculator_Form
            End If
            SetConeLumenCalculatorStartValues()
            ConeLumenCalculatorEventHandlers()
            ConeLumenCalculatorWindowStyle()
            SetConeLumenCalculatorLanguage()

            ShowConeLumenCalculatorWindow()
        Else
            ThereIsNoLoadedFile()
        End If
    End Sub

    Private Sub ShowConeLumenCalculatorWindow()
        With ConeLumenCalculatorWindow
            .Show()
            .BringToFront()
        End With
    End Sub

    Private Sub CloseConeLumenCalculatorWindow()
        With ConeLumenCalculatorWindow
            .Close()
        End With
    End Sub

    Private Sub SetConeLumenCalculatorStartValues()
        With ConeLumenCalculatorWindow
            removeFileListFromFileSelector(.cbxFileSelector)

            addFileListToFileSelector(.cbxFileSelector)

            ChangeConeLumenCalculatorSelectedFile()
        End With
    End Sub

    Private Sub SetConeLumenCalculatorLanguage()
        With ConeLumenCalculatorWindow
            .lblTitle.Text = GlobalLanguage.CONELUMENCALCULATOR_TITLE.ToString.Trim
            .lblFileSelector.Text = GlobalLanguage.CONELUMENCALCULATOR_FILESELECTOR.ToString.Trim
            .grpProperties.Text = GlobalLanguage.CONELUMENCALCULATOR_PROPERTIES_GROUPBOX.ToString.Trim
            .grpResult.Text = GlobalLanguage.CONELUMENCALCULATOR_RESULTS_GROUPBOX.ToString.Trim
            .lblConeAngle.Text = GlobalLanguage.CONELUMENCALCULATOR_CONEANGLE_LABEL.ToString.Trim
            .lblResult.Text = GlobalLanguage.CONELUMENCALCULATOR_RESULT_LABAL.ToString.Trim
            .btnCalculate.Text = GlobalLanguage.CONELUMENCALCULATOR_CALCULATE_BUTTON.ToString.Trim
            .btnClose.Text = GlobalLanguage.CONELUMENCALCULATOR_CLOSE_BUTTON.ToString.Trim
        End With
    End Sub

    ''' <summary>
    ''' Loads the selected file temporarily and lists cone angles as twice each vertical angle,
    ''' since the cone's full opening is twice its half-angle from the axis; e.g. 0, 5, ..., 90
    ''' become 0, 10, ..., 180.
    ''' </summary>
    Private Sub ChangeConeLumenCalculatorSelectedFile()
        With ConeLumenCalculatorWindow
            Dim indexIn_OL As Integer = getOpenedFileListIndexFromFileSelector(.cbxFileSelector)

            If indexIn_OL = -1 Then Exit Sub

            Me.openFileWithoutShowingChanges(indexIn_OL)

            .ConeAngle.Items.Clear()
            For i As Integer = 0 To Symmetrized_V.Length - 1
                .ConeAngle.Items.Add((Symmetrized_V(i) * 2).ToString)
            Next

            ' Defaults to the first entry and hides any earlier result, then restores the main
            ' window's file below.
            .ConeAngle.SelectedIndex = 0
            .lblResult.Visible = False

            Me.openFileWithShowingChanges(currentLoadedFileIndex)
        End With
    End Sub

    Private Sub ConeLumenCalculatorEventHandlers()
        Static handlersTarget As Object
        If handlersTarget Is ConeLumenCalculatorWindow Then Exit Sub
        handlersTarget = ConeLumenCalculatorWindow
        With ConeLumenCalculatorWindow
            AddHandler .btnCalculate.Click, AddressOf CalculateConeLumen
            AddHandler .btnClose.Click, AddressOf CloseConeLumenCalculatorWindow
            AddHandler .cbxFileSelector.SelectedIndexChanged, AddressOf ChangeConeLumenCalculatorSelectedFile
        End With
    End Sub

    Private Sub ConeLumenCalculatorWindowStyle()
        With ConeLumenCalculatorWindow
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNorm_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .WindowForm_BorderColor = WindowBorderColor
            .WindowForm_HeaderColor = WindowHeaderColor
        End With
    End Sub

    '  Calculate the "Cone Lumen" and show the result.
    Private Sub CalculateConeLumen()
        Dim var_true = True

        With ConeLumenCalculatorWindow
            Dim indexIn_OL As Integer = getOpenedFileListIndexFromFileSelector(.cbxFileSelector)
            ' -1 means no matching opened file, so nothing is loaded or shown.
            If indexIn_OL = -1 Then Exit Sub

            Me.openFileWithoutShowingChanges(indexIn_OL)

            Dim ConeLumen As Double = 0.0

            Dim calculation As New Calculation

            With calculation
                .O_HType = Original_HType
                .O_VType = Original_VType
                .O_IntDistr = Symmetrized_IntDistrTable
                .O_HorizontalAngles = Symmetrized_H
                .O_VerticalAngles = Symmetrized_V

                ' All azimuths, 0 to 360, are included so the zone is a full cone around the
                ' vertical axis.
                .Set_Start_HorizontalAngleIndex = 0
                .Set_End_HorizontalAngleIndex = 360

                .Set_Start_VerticalAngleIndex = 0
                ' The listed value is the full cone angle, so it is halved back to the vertical
                ' end angle; e.g. a 60 degree cone integrates from 0 to 30.
                .Set_End_VerticalAngleIndex = Double.Parse(ConeLumenCalculatorWindow.ConeAngle.Text) / 2

                ConeLumen = .TotalLumen
            End With

            Select Case .cbxInverseCalculation.Checked
                Case False
                    .lblResult.Text = Math.Round(ConeLumen, 2).ToString & " lm"

                Case var_true
                    ' Inverse mode reports the flux outside the cone as the total flux minus the
                    ' cone's lumens.
                    .lblResult.Text = Math.Round(ABS_TotalFlux - ConeLumen, 2).ToString & " lm"

            End Select

            .lblResult.Visible = True

            ' Restores the main window's file, which the temporary load above replaced in the
            ' shared globals.
            Me.openFileWithShowingChanges(currentLoadedFileIndex)
        End With
    End Sub

#End Region

#End Region

End Class
