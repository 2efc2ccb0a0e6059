Imports libcore
Imports libevaluation


Partial Public Class Main
    Inherits Form

#Region "  ************************* GLOBAL DECLARATIONS Sub & Functions *************************************"

    'STARTING GLOBAL DECLARATIONS SUB AND FUNCTION
    Private handlers_form_for_coeffutilization As Object
    Private handlers_form_for_WEC As Object
    Private handlers_form_for_CCEC As Object


#End Region
#Region " ****************************************EVALUATION ***********************************************"

#Region " ******************************  ZONAL LUMENS TABLE SUBS ***************************************** "

    ''' <summary>
    ''' Only a user with a full license can export. Otherwise LicenseManager is told and nothing is
    ''' written.
    ''' </summary>
    Private Sub ZonalLumensTable_Export_To_TXTfile()
        'LICENSE CHECK
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        'EXPORT DATATABLE TO TXT 
        DataTableExport_Into_File(ZonalLumensTableWindow.ZonalLumensTable_DGV, "TXT")
    End Sub

#End Region
#Region " ******************************  COEFF UTILITZATION SUBS ***************************************** "

    ''' <summary>
    ''' Opens the coefficient of utilization table. The order matters: the grid's rows, columns and
    ''' header labels must exist before values are pasted into rows 3 and up and columns 1 and up.
    ''' The calculation must also run before its CU array is read.
    ''' </summary>
    Private Sub CoefficientOfUtilizationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_Indoor_CoeffUtilization.Click

        ' The license check comes first, so an unlicensed user never gets a form created or a
        ' calculation run.
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        ' A form the user has closed is disposed and cannot be shown again, so a fresh instance
        ' replaces it. A form that is still open is reused as it is.
        If CoeffUtilization_FORM.IsDisposed Then
            CoeffUtilization_FORM = New CoeffUtilization
        End If

        ' Without a loaded photometric file there are no fluxes or zonal lumens to compute from,
        ' so the user is only told so.
        If Is_There_File_Succesfully_Loaded() Then
            set_handlers_for_coeffutilization() 'INIT HANDLERS FOR FORM
            set_window_form_design_for_coeffutilization()   'SET FORM LOOK
            set_language_for_coeffutilization() 'SET FORM LANGUAGE
            set_default_cu_datatable_for_coeffutilization()
            get_cu_for_coeffutilization()   'CALCULATE COEFF UTILIZATION
            set_datatable_for_coeffutilization()    'PASTE VALUES TO DATATABLE
            set_datatable_design_for_coeffutilization()

            ' Show is modeless, so Main stays usable. The table's Refresh and export menu items
            ' call back into Main through the handlers attached above.
            CoeffUtilization_FORM.Show() 'SHOW FORM
        Else
            ThereIsNoLoadedFile()
        End If

    End Sub

    ''' <summary>
    ''' Copies Main's current header and border colors, close/minimize icons and hover colors onto
    ''' the child form so it matches the main window. Refresh calls this again, so the form picks up
    ''' whatever values Main holds at that moment.
    ''' </summary>
    Private Sub set_window_form_design_for_coeffutilization()
        CoeffUtilization_FORM.WindowForm_HeaderColor = WindowHeaderColor
        CoeffUtilization_FORM.ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
        CoeffUtilization_FORM.ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
        CoeffUtilization_FORM.ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
        CoeffUtilization_FORM.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        CoeffUtilization_FORM.WindowForm_BorderColor = WindowBorderColor
        ' The filename comes from GlobalVariables, so a refresh after another file is loaded shows
        ' the new name.
        CoeffUtilization_FORM.lbl_FileInformations.Text = "Filename: " + GlobalVariables.Filename.ToString.Trim
    End Sub

    ''' <summary>
    ''' These handlers take no parameters. Visual Basic's relaxed delegate conversion still lets
    ''' them be attached to Click events. They run in Main and act on whichever instance
    ''' CoeffUtilization_FORM holds when the item is clicked.
    ''' </summary>
    Private Sub set_handlers_for_coeffutilization()
        If handlers_form_for_coeffutilization Is CoeffUtilization_FORM Then Exit Sub
        handlers_form_for_coeffutilization = CoeffUtilization_FORM
        AddHandler CoeffUtilization_FORM.tsmi_Refresh.Click, AddressOf refresh_handler_for_coeffutilization
        AddHandler CoeffUtilization_FORM.tsmi_clipboard_export.Click, AddressOf clipboard_export_handler_for_coeffutilization
        AddHandler CoeffUtilization_FORM.tsmi_csv_export.Click, AddressOf csv_export_handler_for_coeffutilization
        AddHandler CoeffUtilization_FORM.tsmi_txt_export.Click, AddressOf txt_export_handler_for_coeffutilization
    End Sub

    ''' <summary>
    ''' The window caption and the in-form title label both come from the same localized string,
    ''' trimmed of surrounding spaces.
    ''' </summary>
    Private Sub set_language_for_coeffutilization()
        CoeffUtilization_FORM.Text = libcore.GlobalLanguage.COEFFICIENT_TABLE_FORM_TITLE.Trim
        CoeffUtilization_FORM.lbl_Title.Text = libcore.GlobalLanguage.COEFFICIENT_TABLE_FORM_TITLE.Trim
    End Sub

    ''' <summary>
    ''' Builds the grid's layout, 15 rows by 19 columns. Column 0 holds row labels. Rows 0 to 2 hold
    ''' the pcc, pw and pf header values for each column. Rows 3 to 13 are labeled RCR 0 to 10 and
    ''' later receive the computed values.
    ''' </summary>
    Private Sub set_default_cu_datatable_for_coeffutilization()
        'SET HEADER ROW
        CoeffUtilization_FORM.dgv_CU.RowCount = HTBOTTOM
        ' Having 18 value columns means RcRw_combination can have at most 18 rows. A larger upper
        ' bound would index past column 18 and throw.
        CoeffUtilization_FORM.dgv_CU.ColumnCount = 19  '18 RcRw + FIRST HEADER COLUMN FOR LABEL 

        'SET HEADER ROW
        CoeffUtilization_FORM.dgv_CU.Rows(0).Cells(0).Value = "pcc"
        CoeffUtilization_FORM.dgv_CU.Rows(1).Cells(0).Value = "pw"
        CoeffUtilization_FORM.dgv_CU.Rows(2).Cells(0).Value = "pf"

        For i = 0 To HTLEFT
            CoeffUtilization_FORM.dgv_CU.Rows(3 + i).Cells(0).Value = "RCR = " + i.ToString
        Next

        ' Each combination row supplies the pcc value at index 0 and the pw value at index 1. Both
        ' are stored as fractions and shown multiplied by 100, so a stored 0.8 appears as 80.
        For i = 0 To libcalculation.CoeffUtilization.RcRw_combination.GetUpperBound(0)
            CoeffUtilization_FORM.dgv_CU.Rows(0).Cells(1 + i).Value = libcalculation.CoeffUtilization.RcRw_combination(i, 0) * 100
            CoeffUtilization_FORM.dgv_CU.Rows(1).Cells(1 + i).Value = libcalculation.CoeffUtilization.RcRw_combination(i, 1) * 100

            'GO UP ON LAST ELEMENT 
            If i = libcalculation.CoeffUtilization.RcRw_combination.GetUpperBound(0) Then
                CoeffUtilization_FORM.dgv_CU.Rows(2).Cells(1 + i).Value = "0"
            Else
                CoeffUtilization_FORM.dgv_CU.Rows(2).Cells(1 + i).Value = "20"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Styles the grid as a fixed display table: no column or row headers, no user resizing,
    ''' reordering, adding or deleting, and single-cell selection.
    ''' </summary>
    Private Sub set_datatable_design_for_coeffutilization()
        With CoeffUtilization_FORM.dgv_CU
            .BackgroundColor = SystemColors.Control
            .BorderStyle = BorderStyle.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .AllowUserToResizeRows = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToOrderColumns = False

            ' The three header rows and the label column share a bold font and light gray
            ' background, which sets them apart from the computed values.
            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Rows(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(1).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Rows(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(2).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .MultiSelect = False
            ' With ReadOnly on, cell contents change only through the open and refresh paths in
            ' this file.
            .ReadOnly = True

            .DefaultCellStyle.WrapMode = DataGridViewTriState.True

            'SET COLUMN SIZES
            .RowTemplate.Height = 20
            .Columns(1).Width = 60
        End With

        ' Every value column from 1 to the last is set to 50 pixels. Column 0 keeps its default
        ' width.
        For i = 1 To CoeffUtilization_FORM.dgv_CU.Columns.Count - 1
            CoeffUtilization_FORM.dgv_CU.Columns(i).Width = 50
        Next
    End Sub

    ''' <summary>
    ''' The loaded file's downward, upward and total flux and its zonal lumens are copied into
    ''' shared members of the calculation class. These assignments come before get_CoeffUtilization
    ''' so the call works on the file currently loaded in Main.
    ''' </summary>
    Private Sub get_cu_for_coeffutilization()
        'SET GLOBAL VAR TO AVAIDED LOADING FILE FOR EVERY TIME IN VB 
        libcalculation.CoeffUtilization.DownlightFlux = DownLightFlux
        libcalculation.CoeffUtilization.UplightFlux = UpLightFlux
        libcalculation.CoeffUtilization.TotalFlux = ABS_TotalFlux

        libcalculation.CoeffUtilization.ZonalLumens = ZonalLumens

        ' The results are left in the shared CU array, which set_datatable_for_coeffutilization
        ' reads next.
        libcalculation.CoeffUtilization.get_CoeffUtilization()
    End Sub

    ''' <summary>
    ''' Copies CU(i, j) into row 3 + i, column 1 + j. The first index therefore runs over the RCR
    ''' rows and the second over the header combinations. Each value is rounded to three decimals,
    ''' so 0.71849 shows as "0.718".
    ''' </summary>
    Private Sub set_datatable_for_coeffutilization()
        For i = 0 To libcalculation.CoeffUtilization.CU.GetUpperBound(0)
            For j = 0 To libcalculation.CoeffUtilization.CU.GetUpperBound(1)
                CoeffUtilization_FORM.dgv_CU.Rows(3 + i).Cells(1 + j).Value = Math.Round(libcalculation.CoeffUtilization.CU(i, j), 3).ToString
            Next
        Next
    End Sub

    ''' <summary>
    ''' Recomputes and repaints a grid that already exists, using the fluxes Main holds now, so an
    ''' open table follows a newly loaded file. The layout step is not repeated, so the row labels
    ''' and header values from when the form was opened are kept.
    ''' </summary>
    Private Sub refresh_handler_for_coeffutilization()
        set_window_form_design_for_coeffutilization()
        set_language_for_coeffutilization()

        set_datatable_design_for_coeffutilization()

        get_cu_for_coeffutilization()   'CALCULATE COEFF UTILIZATION
        set_datatable_for_coeffutilization()    'PASTE VALUES TO DATATABLE
    End Sub

    ''' <summary>
    ''' Hands the grid to Main's shared clipboard export. The TXT and CSV handlers below differ only
    ''' in the format string passed to DataTableExport_Into_File.
    ''' </summary>
    Private Sub clipboard_export_handler_for_coeffutilization()
        DataTableExport_To_ClipBoard(CoeffUtilization_FORM.dgv_CU)
    End Sub

    Private Sub txt_export_handler_for_coeffutilization()
        DataTableExport_Into_File(CoeffUtilization_FORM.dgv_CU, "TXT")
    End Sub

    Private Sub csv_export_handler_for_coeffutilization()
        DataTableExport_Into_File(CoeffUtilization_FORM.dgv_CU, "CSV")
    End Sub

#End Region

#Region " ******************************  WEC (WALL EXITANCE COEFFICIENTS) SUBS ***************************************** "

    ''' <summary>
    ''' Opens the wall exitance table. It follows the same sequence as the CU table, plus a check on
    ''' the file's Original_VType.
    ''' </summary>
    Private Sub WallExistanceCoefficientToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_Indoor_WallExitance.Click

        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        If WEC_FORM.IsDisposed Then
            WEC_FORM = New WEC_FORM
        End If

        If Is_There_File_Succesfully_Loaded() Then
            ' An Original_VType of 2 means, as the message says, that the luminaire has no light
            ' in the downward hemisphere. In that case no table is built or shown. The disposal
            ' check above has already run by this point.
            If GlobalVariables.Original_VType = 2 Then
                MsgBox("Wall Exitance Coefficient can not be calculated because the lamp/luminaire does not have light in downward hemisphere.", MsgBoxStyle.Information)
                Exit Sub
            End If

            set_handlers_for_WEC() 'INIT HANDLERS FOR FORM
            set_window_form_design_for_WEC()
            set_language_for_WEC() 'SET FORM LANGUAGE
            set_default_WEC_datatable()
            set_WEC_datatable_design()
            ' Uses the same shared flux and zonal lumen inputs as the CU table, but runs a
            ' different calculation that fills the WEC array.
            get_result_for_WEC()
            set_WEC_datatable()    'PASTE VALUES TO DATATABLE

            WEC_FORM.Show() 'SHOW FORM
        Else
            ThereIsNoLoadedFile()
        End If

    End Sub

    Private Sub set_window_form_design_for_WEC()
        WEC_FORM.WindowForm_HeaderColor = WindowHeaderColor
        WEC_FORM.ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
        WEC_FORM.ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
        WEC_FORM.ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
        WEC_FORM.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        WEC_FORM.WindowForm_BorderColor = WindowBorderColor
        WEC_FORM.lbl_FileInformations.Text = "Filename: " + GlobalVariables.Filename.ToString.Trim
    End Sub

    Private Sub set_handlers_for_WEC()
        If handlers_form_for_WEC Is WEC_FORM Then Exit Sub
        handlers_form_for_WEC = WEC_FORM
        AddHandler WEC_FORM.tsmi_Refresh.Click, AddressOf refresh_handler_for_WEC
        AddHandler WEC_FORM.tsmi_clipboard_export.Click, AddressOf clipboard_export_handler_for_WEC
        AddHandler WEC_FORM.tsmi_csv_export.Click, AddressOf csv_export_handler_for_WEC
        AddHandler WEC_FORM.tsmi_txt_export.Click, AddressOf txt_export_handler_for_WEC
    End Sub

    Private Sub set_language_for_WEC()
        WEC_FORM.Text = libcore.GlobalLanguage.WALL_EXITANCE_COEFFICIENT_TABLE_FORM_TITLE.Trim
        WEC_FORM.lbl_Title.Text = libcore.GlobalLanguage.WALL_EXITANCE_COEFFICIENT_TABLE_FORM_TITLE.Trim
    End Sub

    ''' <summary>
    ''' Uses the same 15 × 19 layout and header values as the CU grid, so the WEC table lines up
    ''' with it column for column.
    ''' </summary>
    Private Sub set_default_WEC_datatable()
        'SET HEADER ROW
        WEC_FORM.dgv_WEC.RowCount = HTBOTTOM
        WEC_FORM.dgv_WEC.ColumnCount = 19  '18 RcRw + FIRST HEADER COLUMN FOR LABEL 

        'SET HEADER ROW
        WEC_FORM.dgv_WEC.Rows(0).Cells(0).Value = "pcc"
        WEC_FORM.dgv_WEC.Rows(1).Cells(0).Value = "pw"
        WEC_FORM.dgv_WEC.Rows(2).Cells(0).Value = "pf"

        For i = 0 To HTLEFT
            WEC_FORM.dgv_WEC.Rows(3 + i).Cells(0).Value = "RCR = " + i.ToString
        Next

        For i = 0 To libcalculation.CoeffUtilization.RcRw_combination.GetUpperBound(0)
            WEC_FORM.dgv_WEC.Rows(0).Cells(1 + i).Value = libcalculation.CoeffUtilization.RcRw_combination(i, 0) * 100
            WEC_FORM.dgv_WEC.Rows(1).Cells(1 + i).Value = libcalculation.CoeffUtilization.RcRw_combination(i, 1) * 100

            'GO UP ON LAST ELEMENT 
            If i = libcalculation.CoeffUtilization.RcRw_combination.GetUpperBound(0) Then
                WEC_FORM.dgv_WEC.Rows(2).Cells(1 + i).Value = "0"
            Else
                WEC_FORM.dgv_WEC.Rows(2).Cells(1 + i).Value = "20"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same styling as the CU grid: bold gray header rows and label column, read-only and fixed in
    ''' size.
    ''' </summary>
    Private Sub set_WEC_datatable_design()
        With WEC_FORM.dgv_WEC
            .BackgroundColor = SystemColors.Control
            .BorderStyle = BorderStyle.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .AllowUserToResizeRows = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToOrderColumns = False

            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Rows(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(1).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Rows(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(2).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .MultiSelect = False
            .ReadOnly = True

            .DefaultCellStyle.WrapMode = DataGridViewTriState.True

            'SET COLUMN SIZES
            .RowTemplate.Height = 20
            .Columns(1).Width = 60
        End With

        For i = 1 To WEC_FORM.dgv_WEC.Columns.Count - 1
            WEC_FORM.dgv_WEC.Columns(i).Width = 50
        Next
    End Sub

    Private Sub get_result_for_WEC()
        'SET GLOBAL VAR TO AVAIDED LOADING FILE FOR EVERY TIME IN VB 
        libcalculation.CoeffUtilization.DownlightFlux = DownLightFlux
        libcalculation.CoeffUtilization.UplightFlux = UpLightFlux
        libcalculation.CoeffUtilization.TotalFlux = ABS_TotalFlux

        libcalculation.CoeffUtilization.ZonalLumens = ZonalLumens

        ' The results land in the shared WEC array, which set_WEC_datatable reads next.
        libcalculation.CoeffUtilization.get_WEC_data()
    End Sub

    ''' <summary>
    ''' Fills rows 3 + i and columns 1 + j from WEC. The RCR = 0 row (i = 0) and the last column are
    ''' always written as "n.a", whatever WEC holds there. Every other cell gets its value rounded
    ''' to three decimals.
    ''' </summary>
    Private Sub set_WEC_datatable()
        For i = 0 To libcalculation.CoeffUtilization.WEC.GetUpperBound(0)
            For j = 0 To libcalculation.CoeffUtilization.WEC.GetUpperBound(1)
                If i = 0 Then
                    WEC_FORM.dgv_WEC.Rows(3 + i).Cells(1 + j).Value = "n.a"

                ElseIf j = libcalculation.CoeffUtilization.WEC.GetUpperBound(1) Then
                    WEC_FORM.dgv_WEC.Rows(3 + i).Cells(1 + j).Value = "n.a"
                Else
                    WEC_FORM.dgv_WEC.Rows(3 + i).Cells(1 + j).Value = Math.Round(libcalculation.CoeffUtilization.WEC(i, j), 3).ToString
                End If

            Next
        Next
    End Sub

    ''' <summary>
    ''' The downward-light check is repeated because a file of a different type may have been loaded
    ''' while the table was open.
    ''' </summary>
    Private Sub refresh_handler_for_WEC()
        If GlobalVariables.Original_VType = 2 Then
            MsgBox("Wall Exitance Coefficient can not be calculated because the lamp/luminaire does not have light in downward hemisphere.", MsgBoxStyle.Information)
            Exit Sub
        End If

        set_window_form_design_for_WEC()
        set_language_for_WEC() 'SET FORM LANGUAGE
        set_WEC_datatable_design()
        get_result_for_WEC()
        set_WEC_datatable()    'PASTE VALUES TO DATATABLE
    End Sub

    Private Sub clipboard_export_handler_for_WEC()
        DataTableExport_To_ClipBoard(WEC_FORM.dgv_WEC)
    End Sub

    Private Sub txt_export_handler_for_WEC()
        DataTableExport_Into_File(WEC_FORM.dgv_WEC, "TXT")
    End Sub

    Private Sub csv_export_handler_for_WEC()
        DataTableExport_Into_File(WEC_FORM.dgv_WEC, "CSV")
    End Sub

#End Region

#Region " ******************************  CCEC (CEILING CAVITY EXITANCE ) SUBS ***************************************** "

    ''' <summary>
    ''' Opens the ceiling cavity exitance table with the same license, disposal, loaded-file and
    ''' downward-light checks as the WEC table.
    ''' </summary>
    Private Sub CeilingCavityExistanceCoefficientToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_Indoor_CeilingExitance.Click

        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        If CCEC_FORM.IsDisposed Then
            CCEC_FORM = New CCEC_FORM
        End If

        If Is_There_File_Succesfully_Loaded() Then
            If GlobalVariables.Original_VType = 2 Then
                MsgBox("Ceiling Cavity Exitance Coefficient can not be calculated because the lamp/luminaire does not have light in downward hemisphere.", MsgBoxStyle.Information)
                Exit Sub
            End If

            set_handlers_for_CCEC() 'INIT HANDLERS FOR FORM
            set_window_form_design_for_CCEC()
            set_language_for_CCEC() 'SET FORM LANGUAGE
            set_default_CCEC_datatable()
            set_CCEC_datatable_design()
            get_result_for_CCEC()
            set_CCEC_datatable()    'PASTE VALUES TO DATATABLE

            CCEC_FORM.Show() 'SHOW FORM
        Else
            ThereIsNoLoadedFile()
        End If

    End Sub

    Private Sub set_window_form_design_for_CCEC()
        CCEC_FORM.WindowForm_HeaderColor = WindowHeaderColor
        CCEC_FORM.ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
        CCEC_FORM.ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
        CCEC_FORM.ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
        CCEC_FORM.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        CCEC_FORM.WindowForm_BorderColor = WindowBorderColor
        CCEC_FORM.lbl_FileInformations.Text = "Filename: " + GlobalVariables.Filename.ToString.Trim
    End Sub

    Private Sub set_handlers_for_CCEC()
        If handlers_form_for_CCEC Is CCEC_FORM Then Exit Sub
        handlers_form_for_CCEC = CCEC_FORM
        AddHandler CCEC_FORM.tsmi_Refresh.Click, AddressOf refresh_handler_for_CCEC
        AddHandler CCEC_FORM.tsmi_clipboard_export.Click, AddressOf clipboard_export_handler_for_CCEC
        AddHandler CCEC_FORM.tsmi_csv_export.Click, AddressOf csv_export_handler_for_CCEC
        AddHandler CCEC_FORM.tsmi_txt_export.Click, AddressOf txt_export_handler_for_CCEC
    End Sub

    Private Sub set_language_for_CCEC()
        CCEC_FORM.Text = libcore.GlobalLanguage.CEILING_EXITANCE_COEFFICIENT_TABLE_FORM_TITLE.Trim
        CCEC_FORM.lbl_Title.Text = libcore.GlobalLanguage.CEILING_EXITANCE_COEFFICIENT_TABLE_FORM_TITLE.Trim
    End Sub

    ''' <summary>
    ''' Uses the same 15 × 19 layout and header values as the CU and WEC grids.
    ''' </summary>
    Private Sub set_default_CCEC_datatable()
        'SET HEADER ROW
        CCEC_FORM.dgv_CCEC.RowCount = HTBOTTOM
        CCEC_FORM.dgv_CCEC.ColumnCount = 19  '18 RcRw + FIRST HEADER COLUMN FOR LABEL 

        'SET HEADER ROW
        CCEC_FORM.dgv_CCEC.Rows(0).Cells(0).Value = "pcc"
        CCEC_FORM.dgv_CCEC.Rows(1).Cells(0).Value = "pw"
        CCEC_FORM.dgv_CCEC.Rows(2).Cells(0).Value = "pf"

        For i = 0 To HTLEFT
            CCEC_FORM.dgv_CCEC.Rows(3 + i).Cells(0).Value = "RCR = " + i.ToString
        Next

        For i = 0 To libcalculation.CoeffUtilization.RcRw_combination.GetUpperBound(0)
            CCEC_FORM.dgv_CCEC.Rows(0).Cells(1 + i).Value = libcalculation.CoeffUtilization.RcRw_combination(i, 0) * 100
            CCEC_FORM.dgv_CCEC.Rows(1).Cells(1 + i).Value = libcalculation.CoeffUtilization.RcRw_combination(i, 1) * 100

            'GO UP ON LAST ELEMENT 
            If i = libcalculation.CoeffUtilization.RcRw_combination.GetUpperBound(0) Then
                CCEC_FORM.dgv_CCEC.Rows(2).Cells(1 + i).Value = "0"
            Else
                CCEC_FORM.dgv_CCEC.Rows(2).Cells(1 + i).Value = "20"
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same fixed, read-only styling as the other two coefficient grids.
    ''' </summary>
    Private Sub set_CCEC_datatable_design()
        With CCEC_FORM.dgv_CCEC
            .BackgroundColor = SystemColors.Control
            .BorderStyle = BorderStyle.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .ColumnHeadersVisible = False
            .RowHeadersVisible = False
            .AllowUserToResizeRows = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToOrderColumns = False

            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Rows(1).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(1).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Rows(2).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(2).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .MultiSelect = False
            .ReadOnly = True

            .DefaultCellStyle.WrapMode = DataGridViewTriState.True

            'SET COLUMN SIZES
            .RowTemplate.Height = 20
            .Columns(1).Width = 60
        End With

        For i = 1 To CCEC_FORM.dgv_CCEC.Columns.Count - 1
            CCEC_FORM.dgv_CCEC.Columns(i).Width = 50
        Next
    End Sub

    Private Sub get_result_for_CCEC()
        'SET GLOBAL VAR TO AVAIDED LOADING FILE FOR EVERY TIME IN VB 
        libcalculation.CoeffUtilization.DownlightFlux = DownLightFlux
        libcalculation.CoeffUtilization.UplightFlux = UpLightFlux
        libcalculation.CoeffUtilization.TotalFlux = ABS_TotalFlux

        libcalculation.CoeffUtilization.ZonalLumens = ZonalLumens

        ' The results land in the shared CCEC array, which set_CCEC_datatable reads next.
        libcalculation.CoeffUtilization.get_CCEC_data()
    End Sub

    ''' <summary>
    ''' Unlike the WEC table, the RCR = 0 row keeps its computed values here. Only the last column
    ''' is written as "n.a"; all other cells are rounded to three decimals.
    ''' </summary>
    Private Sub set_CCEC_datatable()
        For i = 0 To libcalculation.CoeffUtilization.CCEC.GetUpperBound(0)
            For j = 0 To libcalculation.CoeffUtilization.CCEC.GetUpperBound(1)

                If j = libcalculation.CoeffUtilization.CCEC.GetUpperBound(1) Then
                    CCEC_FORM.dgv_CCEC.Rows(3 + i).Cells(1 + j).Value = "n.a"
                Else
                    CCEC_FORM.dgv_CCEC.Rows(3 + i).Cells(1 + j).Value = Math.Round(libcalculation.CoeffUtilization.CCEC(i, j), 3).ToString
                End If

            Next
        Next
    End Sub

    ''' <summary>
    ''' Repeats the downward-light check before recomputing, then restyles and repaints the grid
    ''' without rebuilding its layout.
    ''' </summary>
    Private Sub refresh_handler_for_CCEC()
        If GlobalVariables.Original_VType = 2 Then
            MsgBox("Ceiling Cavity Exitance Coefficient can not be calculated because the lamp/luminaire does not have light in downward hemisphere.", MsgBoxStyle.Information)
            Exit Sub
        End If

        set_window_form_design_for_CCEC()
        set_language_for_CCEC() 'SET FORM LANGUAGE

        set_CCEC_datatable_design()
        get_result_for_CCEC()
        set_CCEC_datatable()    'PASTE VALUES TO DATATABLE
    End Sub

    Private Sub clipboard_export_handler_for_CCEC()
        DataTableExport_To_ClipBoard(CCEC_FORM.dgv_CCEC)
    End Sub

    Private Sub txt_export_handler_for_CCEC()
        DataTableExport_Into_File(CCEC_FORM.dgv_CCEC, "TXT")
    End Sub

    Private Sub csv_export_handler_for_CCEC()
        DataTableExport_Into_File(CCEC_FORM.dgv_CCEC, "CSV")
    End Sub

#End Region

#Region " EN13201 (GENERAL LUMINAIRE REQUESTIONS (CRITERIA) FOR ROAD LIGHTING)"

    ''' <summary>
    ''' Opens the EN13201 road-lighting criteria window, or refreshes it if one is already open.
    ''' License and loaded-file checks work the same as for the indoor tables.
    ''' </summary>
    Private Sub tsmi_EN13201_Click(sender As Object, e As EventArgs) Handles tsmi_Outdoor_EN13201.Click

        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        If EN13201_FORM.IsDisposed Then
            EN13201_FORM = New EN13201_FORM
        End If

        If Is_There_File_Succesfully_Loaded() Then
            ' Application.OpenForms lists only forms currently open, so an open window is
            ' refreshed in place rather than going through setup again. A closed or never-shown
            ' window goes through full setup before Show.
            If Application.OpenForms.OfType(Of EN13201_FORM)().Any Then
                refresh_EN13201()
            Else
                set_handlers_for_EN13201() 'INIT HANDLERS FOR FORM
                set_window_form_design_for_EN13201()
                set_language_for_EN13201()
                set_default_datatable_for_EN13201()
                set_datatable_design_for_EN13201()
                get_result_for_EN13201()

                EN13201_FORM.Show()
            End If
        Else
            ThereIsNoLoadedFile()
        End If

    End Sub

    ''' <summary>
    ''' Only the Refresh item is wired for this window; no export handlers are attached here.
    ''' </summary>
    Private Sub set_handlers_for_EN13201()
        AddHandler EN13201_FORM.tsmi_Refresh.Click, AddressOf refresh_EN13201
    End Sub

    ''' <summary>
    ''' Applies the same theme copy as the indoor tables, but without a filename label.
    ''' </summary>
    Private Sub set_window_form_design_for_EN13201()
        With EN13201_FORM
            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
        End With
    End Sub


#End Region

#End Region

End Class
