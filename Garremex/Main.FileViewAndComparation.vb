Imports System.IO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents Angles As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Lists the eighteen 10° zones and a 0–180 total, each with lumens and a percentage of
    ''' REL_TotalFlux.
    ''' </summary>
    Friend WithEvents ZonalLumensDataTable1 As System.Windows.Forms.DataGridView

#Region "BaseForm Define globals"

    ' Comparation window in BaseForm

    ' base form has no border and WmSizing method is caught
    ' for base form resize

#End Region

#Region "Main File view"
    ''' <summary>
    ''' Builds both zonal tables from the shared arrays. ZonalLumens(0..17) gives lumens per 10°
    ''' zone, ABS_TotalFlux is the 0–180 total and REL_TotalFlux is the base for every percentage.
    ''' If REL_TotalFlux is zero, the Double division gives Infinity or NaN rather than an
    ''' exception, and that text is displayed.
    ''' </summary>
    Private Sub FillZonalLumens()
        ' Clearing first lets the method be called again for another file without stacking rows.
        ZonalLumensDataTable1.Rows.Clear()
        ' A row takes its height from RowTemplate when it is added, so the template is raised to
        ' 40 only while the two-line header row is created and then set back to 20 for the data
        ' rows.
        ZonalLumensDataTable1.RowTemplate.Height = 40
        ZonalLumensDataTable1.Rows.Add()
        ZonalLumensDataTable1.Rows(0).Cells(0).Value = libcore.GlobalLanguage.DEFAULT_EVO_ZONALLUMENS_TABLE_COLUMN1.Trim
        ' The header is an ordinary data row, not the column header, and the unit goes on a second
        ' line.
        ZonalLumensDataTable1.Rows(0).Cells(1).Value = libcore.GlobalLanguage.DEFAULT_EVO_ZONALLUMENS_TABLE_COLUMN2.Trim & vbNewLine & "[lm]"
        ZonalLumensDataTable1.Rows(0).Cells(2).Value = libcore.GlobalLanguage.DEFAULT_EVO_ZONALLUMENS_TABLE_COLUMN3.Trim & vbNewLine & "[%]"
        ZonalLumensDataTable1.RowTemplate.Height = 20
        ZonalLumensDataTable1.Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(234, 234, 234)

        ZonalLumensDataTable1.Columns(0).Width = 100
        ZonalLumensDataTable1.Columns(1).Width = 100
        ZonalLumensDataTable1.Columns(2).Width = 100

        'Table2 Zonall Ümens             
        Dim RI_Percent As Double = 0
        ' Zone i covers i*10 to i*10+10 degrees, so i = 4 is labelled "40 - 50". With 120 lm in
        ' that zone and REL_TotalFlux = 1000, the percentage is 12.
        For i As Integer = 0 To 17
            Dim index As Integer = ZonalLumensDataTable1.Rows.Add

            RI_Percent = (libcore.GlobalVariables.ZonalLumens(i) / libcore.GlobalVariables.REL_TotalFlux) * 100
            ZonalLumensDataTable1.Rows(index).Cells(0).Value = CStr(i * 10) + " - " + CStr(i * 10 + 10)
            ' Both lumens and percentages are rounded to the digit count in
            ' DefaultProperties_ZonalLumensTable_Round_ToValue and stored as strings.
            ZonalLumensDataTable1.Rows(index).Cells(1).Value = Math.Round(libcore.GlobalVariables.ZonalLumens(i), LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
            ZonalLumensDataTable1.Rows(index).Cells(2).Value = Math.Round(RI_Percent, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        Next

        ' The total row uses ABS_TotalFlux directly instead of summing the zone values, and its
        ' percentage is ABS_TotalFlux relative to REL_TotalFlux.
        Dim IndexAbsoluteTotalFlux As Integer = ZonalLumensDataTable1.Rows.Add

        'Add the AbsoluteTotalflux for 0-180 degree
        ZonalLumensDataTable1.Rows(IndexAbsoluteTotalFlux).Cells(0).Value = "0 - 180"
        ZonalLumensDataTable1.Rows(IndexAbsoluteTotalFlux).Cells(1).Value = Math.Round(libcore.GlobalVariables.ABS_TotalFlux, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensDataTable1.Rows(IndexAbsoluteTotalFlux).Cells(2).Value = Math.Round(libcore.GlobalVariables.ABS_TotalFlux / libcore.GlobalVariables.REL_TotalFlux * 100, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString

        'Next Table3
        ZonalLumensSummaryDataTable2.Rows.Clear()
        ' Uses the same header-row technique as the first table: height 40 for the header, then 20
        ' for the data rows.
        ZonalLumensSummaryDataTable2.RowTemplate.Height = 40
        ZonalLumensSummaryDataTable2.Rows.Add()
        ZonalLumensSummaryDataTable2.Rows(0).Cells(0).Value = libcore.GlobalLanguage.DEFAULT_EVO_ZONALLUMENS_TABLE_COLUMN1.Trim
        ZonalLumensSummaryDataTable2.Rows(0).Cells(1).Value = libcore.GlobalLanguage.DEFAULT_EVO_ZONALLUMENS_TABLE_COLUMN2.Trim & vbNewLine & "[lm]"
        ZonalLumensSummaryDataTable2.Rows(0).Cells(2).Value = libcore.GlobalLanguage.DEFAULT_EVO_ZONALLUMENS_TABLE_COLUMN3.Trim & vbNewLine & "[%]"
        ZonalLumensSummaryDataTable2.Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(234, 234, 234)
        ZonalLumensSummaryDataTable2.RowTemplate.Height = 20

        ' Adds nine rows at once after the header, so rows 1 to 9 exist before their cells are
        ' addressed by index below.
        ZonalLumensSummaryDataTable2.Rows.Add(9)

        ZonalLumensSummaryDataTable2.Columns(0).Width = 100
        ZonalLumensSummaryDataTable2.Columns(1).Width = 100
        ZonalLumensSummaryDataTable2.Columns(2).Width = 100

        ' Every label is a cumulative range from 0° or from 90°, and the sums below must keep this
        ' row order.
        ZonalLumensSummaryDataTable2.Rows(1).Cells(0).Value = "0 - 30"
        ZonalLumensSummaryDataTable2.Rows(2).Cells(0).Value = "0 - 40"
        ZonalLumensSummaryDataTable2.Rows(3).Cells(0).Value = "0 - 60"
        ZonalLumensSummaryDataTable2.Rows(4).Cells(0).Value = "0 - 90"

        ZonalLumensSummaryDataTable2.Rows(5).Cells(0).Value = "90 - 120"
        ZonalLumensSummaryDataTable2.Rows(6).Cells(0).Value = "90 - 130"
        ZonalLumensSummaryDataTable2.Rows(7).Cells(0).Value = "90 - 150"
        ZonalLumensSummaryDataTable2.Rows(8).Cells(0).Value = "90 - 180"
        ZonalLumensSummaryDataTable2.Rows(9).Cells(0).Value = "0 - 180"

        ' Each total adds whole 10° zones, where zone k covers k*10 to k*10+10. For example, 0–30
        ' is zones 0, 1 and 2, and 90–120 is zones 9, 10 and 11. Each wider range adds the next
        ' zones to the one before it.
        Dim total0_30 As Double
        Dim total0_40 As Double
        Dim total0_60 As Double
        Dim total0_90 As Double

        Dim total90_120 As Double
        Dim total90_130 As Double
        Dim total90_150 As Double
        Dim total90_180 As Double
        Dim total0_180 As Double

        'total0-30
        total0_30 = libcore.GlobalVariables.ZonalLumens(0) + libcore.GlobalVariables.ZonalLumens(1) + libcore.GlobalVariables.ZonalLumens(2)

        'total0-40
        total0_40 = total0_30 + libcore.GlobalVariables.ZonalLumens(3)

        'total0-60
        total0_60 = total0_40 + libcore.GlobalVariables.ZonalLumens(4) + libcore.GlobalVariables.ZonalLumens(5)

        'total0-90
        total0_90 = total0_60 + libcore.GlobalVariables.ZonalLumens(6) + libcore.GlobalVariables.ZonalLumens(7) + libcore.GlobalVariables.ZonalLumens(8)

        'total90-120
        total90_120 = libcore.GlobalVariables.ZonalLumens(9) + libcore.GlobalVariables.ZonalLumens(10) + libcore.GlobalVariables.ZonalLumens(11)

        'total90-130
        total90_130 = total90_120 + libcore.GlobalVariables.ZonalLumens(12)

        'total90-150
        total90_150 = total90_130 + libcore.GlobalVariables.ZonalLumens(13) + libcore.GlobalVariables.ZonalLumens(14)

        'total90-180
        total90_180 = total90_150 + libcore.GlobalVariables.ZonalLumens(15) + libcore.GlobalVariables.ZonalLumens(16) + libcore.GlobalVariables.ZonalLumens(17)

        'total 0-180
        total0_180 = libcore.GlobalVariables.ABS_TotalFlux

        'total0-30
        Dim RI_total0_30 As Double = total0_30
        ' These are plain copies of the totals, and the table cells below read from them.
        Dim RI_total0_40 As Double = total0_40
        Dim RI_total0_60 As Double = total0_60
        Dim RI_total0_90 As Double = total0_90

        Dim RI_Total90_120 As Double = total90_120
        Dim RI_Total90_130 As Double = total90_130
        Dim RI_Total90_150 As Double = total90_150
        Dim RI_Total90_180 As Double = total90_180
        Dim RI_Total0_180 As Double = total0_180

        ' Column 1 gets the rounded lumens of each cumulative range, in the same row order as the
        ' labels.
        ZonalLumensSummaryDataTable2.Rows(1).Cells(1).Value = Math.Round(RI_total0_30, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(2).Cells(1).Value = Math.Round(RI_total0_40, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(3).Cells(1).Value = Math.Round(RI_total0_60, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(4).Cells(1).Value = Math.Round(RI_total0_90, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString

        ZonalLumensSummaryDataTable2.Rows(5).Cells(1).Value = Math.Round(RI_Total90_120, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(6).Cells(1).Value = Math.Round(RI_Total90_130, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(7).Cells(1).Value = Math.Round(RI_Total90_150, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(8).Cells(1).Value = Math.Round(RI_Total90_180, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(9).Cells(1).Value = Math.Round(RI_Total0_180, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString

        ' Column 2 divides each range by REL_TotalFlux. For example, a 0–60 total of 450 lm out of
        ' 1000 shows 45.
        ZonalLumensSummaryDataTable2.Rows(1).Cells(2).Value = Math.Round(RI_total0_30 / libcore.GlobalVariables.REL_TotalFlux * 100, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(2).Cells(2).Value = Math.Round(RI_total0_40 / libcore.GlobalVariables.REL_TotalFlux * 100, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(3).Cells(2).Value = Math.Round(RI_total0_60 / libcore.GlobalVariables.REL_TotalFlux * 100, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(4).Cells(2).Value = Math.Round(RI_total0_90 / libcore.GlobalVariables.REL_TotalFlux * 100, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString

        ZonalLumensSummaryDataTable2.Rows(5).Cells(2).Value = Math.Round(RI_Total90_120 / libcore.GlobalVariables.REL_TotalFlux * 100, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(6).Cells(2).Value = Math.Round(RI_Total90_130 / libcore.GlobalVariables.REL_TotalFlux * 100, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(7).Cells(2).Value = Math.Round(RI_Total90_150 / libcore.GlobalVariables.REL_TotalFlux * 100, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(8).Cells(2).Value = Math.Round(RI_Total90_180 / libcore.GlobalVariables.REL_TotalFlux * 100, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
        ZonalLumensSummaryDataTable2.Rows(9).Cells(2).Value = Math.Round(RI_Total0_180 / libcore.GlobalVariables.REL_TotalFlux * 100, LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue).ToString
    End Sub
#End Region

    ''' <summary>
    ''' Fills the two intensity tables from the symmetrized data, using values at 5° steps. Column 1
    ''' is the average intensity, column 2 is the mean of array rows 0 and 2, and column 3 is the
    ''' mean of array rows 1 and 3. Every value is scaled by CandellaMultiplier and then rounded.
    ''' </summary>
    Private Sub FillAverageIntensity()
        '
        'table1 Intensity_average_values
        '
        DataGridView1.RowTemplate.Height = 40
        ' The header row is added while the template height is 40, so it fits the two-line
        ' captions.
        DataGridView1.Rows.Add()
        DataGridView1.Rows(0).Cells(0).Value = "Angles"
        DataGridView1.Rows(0).Cells(1).Value = "Average" & vbNewLine & "Intensity [cd]"
        DataGridView1.Rows(0).Cells(2).Value = "C0-180" & vbNewLine & "Intensity [cd]"
        DataGridView1.Rows(0).Cells(3).Value = "C90-270" & vbNewLine & "Intensity [cd]"
        DataGridView1.Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(234, 234, 234)
        DataGridView1.RowTemplate.Height = 20

        '
        'table2 Intensity_average_values
        '
        DataGridView2.RowTemplate.Height = 40
        DataGridView2.Rows.Add()
        DataGridView2.Rows(0).Cells(0).Value = "Angles"
        DataGridView2.Rows(0).Cells(1).Value = "Average" & vbNewLine & "Intensity [cd]"
        DataGridView2.Rows(0).Cells(2).Value = "C0-180" & vbNewLine & "Intensity [cd]"
        DataGridView2.Rows(0).Cells(3).Value = "C90-270" & vbNewLine & "Intensity [cd]"
        DataGridView2.Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(234, 234, 234)
        DataGridView2.RowTemplate.Height = 20

        ' The calculation object is given the symmetrized horizontal angles, vertical angles and
        ' intensity table. Its two results are then read as a 2-D array by (row 0–3, step 0–36)
        ' and an average array by step.
        Dim c As New libcalculation.Calculation

        c.O_HorizontalAngles = libcore.GlobalVariables.Symmetrized_H
        c.O_VerticalAngles = libcore.GlobalVariables.Symmetrized_V
        c.O_IntDistr = libcore.GlobalVariables.Symmetrized_IntDistrTable
        Dim C0_C90_Intensity(,) As Double = c.Get_IntDistr_STEP5
        Dim AVGC0_C90_Intensity() As Double = c.Get_AVGIntDistr_STEP5

        ' Step i stands for i*5 degrees, so 0 to 36 covers 0° to 180°, and 36 \ 2 = 18 is 90°.
        ' Steps 0 to 18 go to DataGridView1 and steps 18 to 36 go to DataGridView2, so 90° is
        ' written to both tables.
        For i = 0 To 36
            If Not i > 36 \ 2 Then
                'C0-180
                DataGridView1.Rows.Add()
                ' The row index is i + 1 because row 0 holds the header, and the table gains one
                ' row per step before its cells are set.
                DataGridView1.Rows(i + 1).Cells(0).Value = (i * 5).ToString & " °"

                ' The values are scaled by CandellaMultiplier before rounding, so the rounding
                ' applies to the displayed candela value.
                DataGridView1.Rows(i + 1).Cells(1).Value = Math.Round(AVGC0_C90_Intensity(i) * libcore.GlobalVariables.CandellaMultiplier, LocalVariables.DefaultProperties_IntensityTable_Round_ToValue).ToString
                ' For example, 200 and 180 in array rows 0 and 2 at a step give 190 times
                ' CandellaMultiplier.
                DataGridView1.Rows(i + 1).Cells(2).Value = Math.Round(((C0_C90_Intensity(0, i) + C0_C90_Intensity(2, i)) / 2) * libcore.GlobalVariables.CandellaMultiplier, LocalVariables.DefaultProperties_IntensityTable_Round_ToValue).ToString
                DataGridView1.Rows(i + 1).Cells(3).Value = Math.Round(((C0_C90_Intensity(1, i) + C0_C90_Intensity(3, i)) / 2) * libcore.GlobalVariables.CandellaMultiplier, LocalVariables.DefaultProperties_IntensityTable_Round_ToValue).ToString
            End If

            If Not i < 36 \ 2 Then
                'C90-270
                DataGridView2.Rows.Add()
                ' Shifts the step so that 90° lands on row 1, below the header. For example, i =
                ' 20 (100°) goes to row 20 - 18 + 1 = 3.
                DataGridView2.Rows(i - 36 \ 2 + 1).Cells(0).Value = (i * 5).ToString & " °"

                DataGridView2.Rows(i - 36 \ 2 + 1).Cells(1).Value = Math.Round(AVGC0_C90_Intensity(i) * libcore.GlobalVariables.CandellaMultiplier, LocalVariables.DefaultProperties_IntensityTable_Round_ToValue).ToString
                DataGridView2.Rows(i - 36 \ 2 + 1).Cells(2).Value = Math.Round(((C0_C90_Intensity(0, i) + C0_C90_Intensity(2, i)) / 2) * libcore.GlobalVariables.CandellaMultiplier, LocalVariables.DefaultProperties_IntensityTable_Round_ToValue).ToString
                DataGridView2.Rows(i - 36 \ 2 + 1).Cells(3).Value = Math.Round(((C0_C90_Intensity(1, i) + C0_C90_Intensity(3, i)) / 2) * libcore.GlobalVariables.CandellaMultiplier, LocalVariables.DefaultProperties_IntensityTable_Round_ToValue).ToString
            End If
        Next
    End Sub

    ''' <summary>
    ''' The WMF path is built from TempFileName and TempFileVersion inside the application temp
    ''' folder. The diagram is drawn only when that file does not already exist, so each
    ''' name-and-version pair is rendered once and then reused from disk.
    ''' </summary>
    Private Sub FillPolarChart()

        Dim filename = libcore.GlobalVariables.TempFileName + "_V" + CStr(libcore.GlobalVariables.TempFileVersion) + ".MainPolarDiagram.wmf"
        Dim tempfolder = LocalVariables.AppDataDir + "\temp"
        Dim mp_wmf_path = tempfolder + "\" + filename.ToString

        Using pd As New libvisualization.PolarDiagram.PolarDiagram
            If Not File.Exists(mp_wmf_path) Then
                ' The output path and the symmetrized data must be set on the diagram object
                ' before createPolarDiagram is called.
                pd.filepath = mp_wmf_path
                pd.HorizontalAngles = libcore.GlobalVariables.Symmetrized_H
                pd.VerticalAngles = libcore.GlobalVariables.Symmetrized_V
                pd.O_IntDistr = libcore.GlobalVariables.Symmetrized_IntDistrTable
                pd.CandelaMultiplier = libcore.GlobalVariables.CandellaMultiplier

                pd.createPolarDiagram()
            End If
            pd.Dispose()
        End Using

        ' Image.FromFile throws if the file is missing, and it keeps the file locked for as long
        ' as the image is in use. Forward slashes, because Mono maps no backslashes here.
        pbx_PolarDiagram.Image = Image.FromFile(mp_wmf_path.Replace("\", "/"))
        pbx_PolarDiagram.SizeMode = PictureBoxSizeMode.Zoom

    End Sub

#Region "Comparation"
    ''' <summary>
    ''' Handles both the menu item and the toolbar button. Without a full license it reports this
    ''' and stops. Otherwise, if any cell of the opened-files grid is selected, it prepares, fills
    ''' and shows the comparison window and then reloads the active file.
    ''' </summary>
    Private Sub ComparationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles tsmi_Comparation.Click, tsb_comparation.Click
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        ' Counts selected cells as the test that at least one file is loaded; with no selection it
        ' shows the no-file message instead.
        If OpenedFilesDataGridView.GetCellCount(DataGridViewElementStates.Selected) > 0 Then

            'RESET comparation table if needed
            If ComparationTable.IsDisposed Then
                ' A closed form is disposed and cannot be shown again, so a new instance is
                ' created in that case.
                ComparationTable = New libevaluation.Comparation_FORM
            End If

            'add button event handlers 
            add_comparation_button_event_handlers()

            'Set the comparation table
            Set_ComparationTable_WindowStyle()

            'Get the comparation datatable
            get_comparation_datatable()
            ' The styling step runs after the grid has been rebound, the same order
            ' Comparation_RefreshTable uses.
            set_comparation_datatable_default_style()

            ComparationTable.Show()

            'reload active file
            Reload_Active_File()
        Else
            ThereIsNoLoadedFile()
        End If
    End Sub

    ''' <summary>
    ''' Connects the comparison window's export, refresh, properties and grid-editing events to the
    ''' handlers below, once per window instance.
    ''' </summary>
    Private Sub add_comparation_button_event_handlers()
        Static handlersTarget As Object
        If handlersTarget Is ComparationTable Then Exit Sub
        handlersTarget = ComparationTable
        With ComparationTable
            ' These handlers take no parameters; Visual Basic relaxed delegate conversion lets
            ' them be attached to Click events anyway.
            AddHandler .ExportToClipboard.Click, AddressOf Comparation_ExportToClipBoard
            AddHandler .ExportToCSVFile.Click, AddressOf Comparation_ExportToCSV
            AddHandler .ExportToTXTFile.Click, AddressOf Comparation_ExportToTXT
            AddHandler .Comparation_btn_Refresh.Click, AddressOf Comparation_RefreshTable
            AddHandler .Properties.Click, AddressOf Comparation_Properties

            AddHandler .Comparation_DGV.CellDoubleClick, AddressOf Comparation_Change_Comment_CellDoubleClick
            AddHandler .Comparation_DGV.CellEndEdit, AddressOf Comparation_Change_Comment_CellEndEdit
        End With

    End Sub

    ''' <summary>
    ''' Exports the comparison grid as currently shown, which is the transposed layout with replaced
    ''' headers.
    ''' </summary>
    Private Sub Comparation_ExportToClipBoard()
        libcore.GlobalFunctions.DataTableExport_To_ClipBoard(ComparationTable.Comparation_DGV)
    End Sub

    Private Sub Comparation_ExportToCSV()
        libcore.GlobalFunctions.DataTableExport_Into_File(ComparationTable.Comparation_DGV, "CSV")
    End Sub

    Private Sub Comparation_ExportToTXT()
        libcore.GlobalFunctions.DataTableExport_Into_File(ComparationTable.Comparation_DGV, "TXT")
    End Sub

    ''' <summary>
    ''' Rebuilds the whole table from the current settings and opened files, so changes to the
    ''' displayed-value options take effect here.
    ''' </summary>
    Private Sub Comparation_RefreshTable()
        get_comparation_datatable()
        set_comparation_datatable_default_style()
    End Sub

    Private Sub Comparation_Properties()
        loadPropertiesForm("Comparation")
    End Sub
    ''' <summary>
    ''' Makes the grid editable only when comments are shown and the double-clicked cell is in row 1
    ''' and beyond column 1. In the transposed table, row 1 holds the comment values and file
    ''' columns start at index 2. ReadOnly applies to the whole grid until CellEndEdit resets it.
    ''' </summary>
    Private Sub Comparation_Change_Comment_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        Dim RowNum = e.RowIndex
        Dim ColNum = e.ColumnIndex

        If libcore.GlobalVariables.Comparation_ShowComment = True Then
            If RowNum = 1 Then
                If ColNum > 1 Then
                    Me.ComparationTable.Comparation_DGV.ReadOnly = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Locks the grid again, then copies every comment cell from row 1 of the comparison grid back
    ''' to cell 7 of the matching opened-file row. File c maps to comparison column c + 2, so the
    ''' first file reads column 2.
    ''' </summary>
    Private Sub Comparation_Change_Comment_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs)
        ComparationTable.Comparation_DGV.ReadOnly = True

        If libcore.GlobalVariables.Comparation_ShowComment = True Then
            For c = 0 To OpenedFilesDataGridView.RowCount - 1
                OpenedFilesDataGridView.Rows(c).Cells(7).Value = ComparationTable.Comparation_DGV.Rows(1).Cells(c + 2).Value
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies the title, caption-button icons, hover colours and window colours from the shared
    ''' settings, so the comparison window matches the main form.
    ''' </summary>
    Private Sub Set_ComparationTable_WindowStyle()
        ComparationTable.Text = libcore.GlobalLanguage.COMPARATION_FORMTITLE.Trim

        ComparationTable.ControlPanel_MinimizePanel_Icon = libcore.GlobalVariables.ControlPanel_MinimizePanel_Icon
        ComparationTable.ControlPanel_NormalizePanel_Icon = libcore.GlobalVariables.ControlPanel_NormalizePanel_Icon
        ComparationTable.ControlPanel_MaximazePanel_Icon = libcore.GlobalVariables.ControlPanel_MaximazePanel_Icon
        ComparationTable.ControlPanel_ClosePanel_Icon = libcore.GlobalVariables.ControlPanel_ClosePanel_Icon

        ComparationTable.ControlPanel_BackgroundColor_ClosePanel_Hover = libcore.GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
        ComparationTable.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = libcore.GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover

        ComparationTable.WindowForm_BorderColor = libcore.GlobalVariables.WindowBorderColor
        ComparationTable.WindowForm_HeaderColor = libcore.GlobalVariables.WindowHeaderColor
    End Sub

    ''' <summary>
    ''' Builds a table with one row per opened file and one column per enabled value. The name,
    ''' power and efficacy columns are always present, and the rest depend on the Comparation_Show
    ''' flags. The table is filled and given statistics, then transposed so that each file becomes a
    ''' column, given new headers and bound to the comparison grid.
    ''' </summary>
    Private Sub get_comparation_datatable()
        Dim ComparationDataTable As New System.Data.DataTable
        ComparationDataTable.Columns.Add("filename", GetType(String))
        ' The comment column is added second, right after filename, which is why comments end up
        ' in row 1 after the transpose when they are enabled.
        If libcore.GlobalVariables.Comparation_ShowComment = True Then ComparationDataTable.Columns.Add("comment", GetType(String))

        If libcore.GlobalVariables.Comparation_Show_IESNA_Lateral_ClassType = True Then ComparationDataTable.Columns.Add("iesna_lateral_class_type", GetType(String))
        If libcore.GlobalVariables.Comparation_Show_IESNA_Vertical_ClassType = True Then ComparationDataTable.Columns.Add("iesna_vertical_class_type", GetType(String))
        If libcore.GlobalVariables.Comparation_Show_IESNA_Cutoff_ClassType = True Then ComparationDataTable.Columns.Add("iesna_cutoff_class_type", GetType(String))

        If libcore.GlobalVariables.Comparation_ShowTotalFlux = True Then ComparationDataTable.Columns.Add("totalflux", GetType(Double))
        If libcore.GlobalVariables.Comparation_ShowUsefulFlux_90 = True Then ComparationDataTable.Columns.Add("usefulflux_90", GetType(Double))
        If libcore.GlobalVariables.Comparation_ShowUsefulFlux_120 = True Then ComparationDataTable.Columns.Add("usefulflux_120", GetType(Double))
        If libcore.GlobalVariables.Comparation_ShowDownFlux = True Then ComparationDataTable.Columns.Add("downflux", GetType(Double))
        If libcore.GlobalVariables.Comparation_ShowUpFlux = True Then ComparationDataTable.Columns.Add("upflux", GetType(Double))

        If libcore.GlobalVariables.Comparation_ShowCBCP = True Then ComparationDataTable.Columns.Add("cbcp", GetType(Double))
        If libcore.GlobalVariables.Comparation_ShowMBCP = True Then ComparationDataTable.Columns.Add("mbcp", GetType(Double))

        ComparationDataTable.Columns.Add("power", GetType(Double))

        ComparationDataTable.Columns.Add("efficacy", GetType(Double))

        ' The eighteen zonal columns follow the 10° zones of the ZonalLumens array, in index
        ' order.
        If libcore.GlobalVariables.Comparation_ShowZonalLumens = True Then
            ComparationDataTable.Columns.Add("zonallumens0", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens1", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens2", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens3", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens4", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens5", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens6", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens7", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens8", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens9", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens10", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens11", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens12", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens13", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens14", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens15", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens16", GetType(Double))
            ComparationDataTable.Columns.Add("zonallumens17", GetType(Double))
        End If

        If libcore.GlobalVariables.Comparation_Show_BUG_ZonalLumens = True Then
            ComparationDataTable.Columns.Add("bug_fl", GetType(Double))
            ComparationDataTable.Columns.Add("bug_fm", GetType(Double))
            ComparationDataTable.Columns.Add("bug_fh", GetType(Double))
            ComparationDataTable.Columns.Add("bug_fvh", GetType(Double))
            ComparationDataTable.Columns.Add("bug_bl", GetType(Double))
            ComparationDataTable.Columns.Add("bug_bm", GetType(Double))
            ComparationDataTable.Columns.Add("bug_bh", GetType(Double))
            ComparationDataTable.Columns.Add("bug_bvh", GetType(Double))
            ComparationDataTable.Columns.Add("bug_ul", GetType(Double))
            ComparationDataTable.Columns.Add("bug_uh", GetType(Double))
        End If

        If libcore.GlobalVariables.Comparation_ShowBUG = True Then
            ComparationDataTable.Columns.Add("bug", GetType(String))
        End If

        ' Row 0 is left empty, so the file in opened-files row f is stored in row f + 1.
        ComparationDataTable.Rows.Add()

        For f = 0 To OpenedFilesDataGridView.RowCount - 1
            ComparationDataTable.Rows.Add()
            ComparationDataTable.Rows(f + 1).Item("filename") = OpenedFilesDataGridView.Rows(f).Cells(0).Value.ToString
        Next

        ' Filling and adding statistics both happen before the transpose, while values still sit
        ' in columns named above.
        add_data_into_the_table(ComparationDataTable)

        add_statistical_evolution(ComparationDataTable)

        Dim Comparation_Transposed_DataTable As New System.Data.DataTable
        Comparation_Transposed_DataTable = transpose_comparation_table(ComparationDataTable)

        change_comparation_table_header(Comparation_Transposed_DataTable)

        ' The data source is removed first because a bound DataGridView does not allow Rows.Clear.
        ComparationTable.Comparation_DGV.DataSource = Nothing
        ComparationTable.Comparation_DGV.Rows.Clear()
        ComparationTable.Comparation_DGV.DataSource = Comparation_Transposed_DataTable

    End Sub

#End Region

End Class
