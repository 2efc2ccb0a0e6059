Imports libcore
Imports libcore.GlobalVariables
Imports libcore.GlobalLanguage
Imports System.IO
Imports OpenTK

Partial Public Class Main : Inherits Form

#Region "Global Variables"

#End Region

#Region "Code generated in the Form Designer"

#End Region

#Region "Constants of form"

#End Region

#Region "LCS Diagram and Table"
    ''' <summary>
    ''' Lays out the 5 by 12 grid: row 0 holds headers, rows 1 to 10 the zones and row 11 the total.
    ''' FillLCSDataGridView writes into cells by these fixed indexes, so this layout must run first
    ''' and the row order must match the order of the zonal lumen array.
    ''' </summary>
    Private Sub Set_Parameters_For_LCS_DataGridView()

        With LCS_Evolution.LCS_DataGridView
            .ColumnCount = 5
            .Columns(0).Width = 100
            .Columns(1).Width = 100
            .Columns(2).Width = 100
            .Columns(3).Width = 100
            .Columns(4).Width = 100
            ' Setting RowCount to 12 on a grid that already has 12 rows adds none, so calling this
            ' again on every refresh keeps the existing rows.
            .RowCount = 12
            .RowTemplate.Height = 40

            .Rows(0).Cells(0).Value = "LCS"
            .Rows(0).Cells(1).Value = "Zonal"
            .Rows(0).Cells(2).Value = "Luminous flux" & vbNewLine & "[lm]"
            .Rows(0).Cells(3).Value = "Fixture ratio" & vbNewLine & "[%]"
            .Rows(0).Cells(4).Value = "Lamp ratio" & vbNewLine & "[%]"

            .RowTemplate.Height = 20
            .Rows(1).Cells(0).Value = "FL"
            .Rows(2).Cells(0).Value = "FM"
            .Rows(3).Cells(0).Value = "FH"
            .Rows(4).Cells(0).Value = "FVH"
            .Rows(5).Cells(0).Value = "BL"
            .Rows(6).Cells(0).Value = "BM"
            .Rows(7).Cells(0).Value = "BH"
            .Rows(8).Cells(0).Value = "BVH"
            .Rows(9).Cells(0).Value = "UL"
            .Rows(10).Cells(0).Value = "UH"
            .Rows(11).Cells(0).Value = "TOTAL"

            ' Second column shows each zone's vertical angle range in degrees. Front and back
            ' zones share the same ranges and are told apart only by the F or B label in column 0.
            .Rows(1).Cells(1).Value = "0 - 30"
            .Rows(2).Cells(1).Value = "30 - 60"
            .Rows(3).Cells(1).Value = "60 - 80"
            .Rows(4).Cells(1).Value = "80 - 90"
            .Rows(5).Cells(1).Value = "0 - 30"
            .Rows(6).Cells(1).Value = "30 - 60"
            .Rows(7).Cells(1).Value = "60 - 80"
            .Rows(8).Cells(1).Value = "80 - 90"
            .Rows(9).Cells(1).Value = "90 - 100"
            .Rows(10).Cells(1).Value = "100 - 180"
            .Rows(11).Cells(1).Value = "0 - 180"

            .RowTemplate.Height = 20

        End With

    End Sub
    ''' <summary>
    ''' Gives the diagram the grid to draw from. It runs after FillLCSDataGridView in the refresh,
    ''' so the diagram is set from the freshly written values.
    ''' </summary>
    Private Sub Set_LCSDiagram_Parameters()

        LCS_Diagram.Set_LCSParameters_DataGridView = LCS_Evolution.LCS_DataGridView

    End Sub
    ''' <summary>
    ''' Loads the file's angle grids, candela multiplier and intensity table into both calculators
    ''' and sets the menu checks and labels to match. The mounting convention depends on the file
    ''' extension. LDT data is converted to US mounting before use, while IES and any other
    ''' extension are used as stored.
    ''' </summary>
    Private Sub set_LCS_defalt_calc_parameters()

        ' Used only in the LDT branch to convert angles and intensities.
        Dim tmpCalc As libcalculation.Calculation = New libcalculation.Calculation

        'IS file mounting
        BUG_calculator.O_HType = Original_HType
        BUG_calculator.O_VType = Original_VType
        BUG_calculator.O_VerticalAngles = Symmetrized_V
        BUG_calculator.O_CandelaMultiplier = CandellaMultiplier

        ' The cases list the lower- and upper-case spellings. Any other value goes to Case Else,
        ' which configures everything exactly as the IES branch does.
        Select Case FileFormat
            Case ".ies", ".IES"

                LCS_Evolution.tsmi_calc_acc_US_mounting.Checked = True
                LCS_Evolution.tsmi_calc_acc_EU_mounting.Checked = False

                'Output file mounting
                LCS_Evolution.lbl_calculation_based_on.Text = GlobalLanguage.LCS_DIAGRAM_LABEL3_US_MOUNTING.Trim

                '"Filename"
                LCS_Evolution.lbl_fileName.Text = GlobalLanguage.LCS_FILENAME.Trim & ": " & GlobalVariables.Filename

                BUG_calculator.O_HorizontalAngles = Symmetrized_H
                BUG_calculator.O_IntDistr = Symmetrized_IntDistrTable

                IESNA_calculator.O_HorizontalAngles = Symmetrized_H
                IESNA_calculator.O_VerticalAngles = Symmetrized_V
                IESNA_calculator.O_CandelaMultiplier = CandellaMultiplier
                IESNA_calculator.O_IntDistr = Symmetrized_IntDistrTable
                IESNA_calculator.O_REL_TotalFlux = REL_TotalFlux

            Case ".ldt", ".LDT"

                LCS_Evolution.tsmi_calc_acc_US_mounting.Checked = False
                LCS_Evolution.tsmi_calc_acc_EU_mounting.Checked = True

                'Output file mounting
                LCS_Evolution.lbl_calculation_based_on.Text = GlobalLanguage.LCS_DIAGRAM_LABEL3_EU_MOUNTING.Trim

                '"Filename"
                LCS_Evolution.lbl_fileName.Text = GlobalLanguage.LCS_FILENAME.Trim & ": " & GlobalVariables.Filename

                ' The intensity conversion takes the original Symmetrized_H rather than the
                ' converted angles, so it can map each column of the table from its source angle.
                BUG_calculator.O_HorizontalAngles = tmpCalc.convert_H_EU_to_US_mounting(Symmetrized_H)
                BUG_calculator.O_IntDistr = tmpCalc.convert_intDistr_EU_to_US_mounting(Symmetrized_H, Symmetrized_IntDistrTable)

                ' The IESNA classifier gets the same converted arrays as the BUG calculator, so
                ' both results describe one orientation of the data.
                IESNA_calculator.O_HorizontalAngles = BUG_calculator.O_HorizontalAngles
                IESNA_calculator.O_VerticalAngles = Symmetrized_V
                IESNA_calculator.O_CandelaMultiplier = CandellaMultiplier
                IESNA_calculator.O_IntDistr = BUG_calculator.O_IntDistr
                IESNA_calculator.O_REL_TotalFlux = REL_TotalFlux

            Case Else

                LCS_Evolution.tsmi_calc_acc_US_mounting.Checked = True
                LCS_Evolution.tsmi_calc_acc_EU_mounting.Checked = False

                'Output file mounting
                LCS_Evolution.lbl_calculation_based_on.Text = GlobalLanguage.LCS_DIAGRAM_LABEL3_US_MOUNTING.Trim

                '"Filename"
                LCS_Evolution.lbl_fileName.Text = GlobalLanguage.LCS_FILENAME.Trim & ": " & GlobalVariables.Filename

                BUG_calculator.O_HorizontalAngles = Symmetrized_H
                BUG_calculator.O_IntDistr = Symmetrized_IntDistrTable

                IESNA_calculator.O_HorizontalAngles = Symmetrized_H
                IESNA_calculator.O_VerticalAngles = Symmetrized_V
                IESNA_calculator.O_CandelaMultiplier = CandellaMultiplier
                IESNA_calculator.O_IntDistr = Symmetrized_IntDistrTable
                IESNA_calculator.O_REL_TotalFlux = REL_TotalFlux

        End Select

    End Sub

    ''' <summary>
    ''' Reads the zonal lumens, the BUG rating and the lateral classification from the calculators,
    ''' which must already hold their inputs. It then writes three columns per row: the rounded
    ''' flux, the share of ABS_TotalFlux and the share of REL_TotalFlux. Array entries 0 to 9 map to
    ''' grid rows 1 to 10 in order, from FL through UH.
    ''' </summary>
    Private Sub FillLCSDataGridView()

        Dim IESNA_type_class As String = IESNA_calculator.lateral_IntDistr_class
        Dim Zonal_BUG_LumensTable() As Double = BUG_calculator.BUG_ZonalLumens
        Dim BUG_Rating As String = BUG_calculator.BUG

        ' Fixture ratio is a zone's share of the absolute total flux. For example, 250 lm in the
        ' FL zone with ABS_TotalFlux = 1000 gives 25.0 %. If ABS_TotalFlux is 0, the Double
        ' division yields Infinity or NaN instead of throwing.
        Dim fixture_ratio_ABS_LCS1 As Double = Zonal_BUG_LumensTable(0) / ABS_TotalFlux * 100
        Dim fixture_ratio_ABS_LCS2 As Double = Zonal_BUG_LumensTable(1) / ABS_TotalFlux * 100
        Dim fixture_ratio_ABS_LCS3 As Double = Zonal_BUG_LumensTable(2) / ABS_TotalFlux * 100
        Dim fixture_ratio_ABS_LCS4 As Double = Zonal_BUG_LumensTable(3) / ABS_TotalFlux * 100
        Dim fixture_ratio_ABS_LCS5 As Double = Zonal_BUG_LumensTable(4) / ABS_TotalFlux * 100
        Dim fixture_ratio_ABS_LCS6 As Double = Zonal_BUG_LumensTable(5) / ABS_TotalFlux * 100
        Dim fixture_ratio_ABS_LCS7 As Double = Zonal_BUG_LumensTable(6) / ABS_TotalFlux * 100
        Dim fixture_ratio_ABS_LCS8 As Double = Zonal_BUG_LumensTable(7) / ABS_TotalFlux * 100
        Dim fixture_ratio_ABS_LCS9 As Double = Zonal_BUG_LumensTable(8) / ABS_TotalFlux * 100
        Dim fixture_ratio_ABS_LCS10 As Double = Zonal_BUG_LumensTable(9) / ABS_TotalFlux * 100
        ' Always 100 when ABS_TotalFlux is nonzero, so the TOTAL row of the fixture column reads
        ' 100.
        Dim fixture_ratio_ABS_LCS11 As Double = ABS_TotalFlux / ABS_TotalFlux * 100

        ' Lamp ratio divides by REL_TotalFlux instead. For example, 250 lm against REL_TotalFlux =
        ' 1200 gives 20.8 % after rounding to one decimal.
        Dim fixture_ratio_REL_LCS1 As Double = Zonal_BUG_LumensTable(0) / REL_TotalFlux * 100
        Dim fixture_ratio_REL_LCS2 As Double = Zonal_BUG_LumensTable(1) / REL_TotalFlux * 100
        Dim fixture_ratio_REL_LCS3 As Double = Zonal_BUG_LumensTable(2) / REL_TotalFlux * 100
        Dim fixture_ratio_REL_LCS4 As Double = Zonal_BUG_LumensTable(3) / REL_TotalFlux * 100
        Dim fixture_ratio_REL_LCS5 As Double = Zonal_BUG_LumensTable(4) / REL_TotalFlux * 100
        Dim fixture_ratio_REL_LCS6 As Double = Zonal_BUG_LumensTable(5) / REL_TotalFlux * 100
        Dim fixture_ratio_REL_LCS7 As Double = Zonal_BUG_LumensTable(6) / REL_TotalFlux * 100
        Dim fixture_ratio_REL_LCS8 As Double = Zonal_BUG_LumensTable(7) / REL_TotalFlux * 100
        Dim fixture_ratio_REL_LCS9 As Double = Zonal_BUG_LumensTable(8) / REL_TotalFlux * 100
        Dim fixture_ratio_REL_LCS10 As Double = Zonal_BUG_LumensTable(9) / REL_TotalFlux * 100
        ' The TOTAL lamp ratio compares the two totals. For example, ABS 1000 against REL 1200
        ' gives 83.3.
        Dim fixture_ratio_REL_LCS11 As Double = ABS_TotalFlux / REL_TotalFlux * 100

        '"Luminous flux" & vbNewLine & "[lm]" 
        LCS_Evolution.LCS_DataGridView.Rows(1).Cells(2).Value = Math.Round(Zonal_BUG_LumensTable(0), 0).ToString
        LCS_Evolution.LCS_DataGridView.Rows(2).Cells(2).Value = Math.Round(Zonal_BUG_LumensTable(1), 0).ToString
        LCS_Evolution.LCS_DataGridView.Rows(3).Cells(2).Value = Math.Round(Zonal_BUG_LumensTable(2), 0).ToString
        LCS_Evolution.LCS_DataGridView.Rows(4).Cells(2).Value = Math.Round(Zonal_BUG_LumensTable(3), 0).ToString
        LCS_Evolution.LCS_DataGridView.Rows(5).Cells(2).Value = Math.Round(Zonal_BUG_LumensTable(4), 0).ToString
        LCS_Evolution.LCS_DataGridView.Rows(6).Cells(2).Value = Math.Round(Zonal_BUG_LumensTable(5), 0).ToString
        LCS_Evolution.LCS_DataGridView.Rows(7).Cells(2).Value = Math.Round(Zonal_BUG_LumensTable(6), 0).ToString
        LCS_Evolution.LCS_DataGridView.Rows(8).Cells(2).Value = Math.Round(Zonal_BUG_LumensTable(7), 0).ToString
        LCS_Evolution.LCS_DataGridView.Rows(9).Cells(2).Value = Math.Round(Zonal_BUG_LumensTable(8), 0).ToString
        LCS_Evolution.LCS_DataGridView.Rows(10).Cells(2).Value = Math.Round(Zonal_BUG_LumensTable(9), 0).ToString
        ' The TOTAL flux cell shows ABS_TotalFlux rounded to whole lumens, not the sum of the ten
        ' zone cells, so the shown zone values need not add up to it exactly.
        LCS_Evolution.LCS_DataGridView.Rows(11).Cells(2).Value = Math.Round(ABS_TotalFlux, 0).ToString

        '"Fixture ratio" & vbNewLine & "[%]"
        LCS_Evolution.LCS_DataGridView.Rows(1).Cells(3).Value = Math.Round(fixture_ratio_ABS_LCS1, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(2).Cells(3).Value = Math.Round(fixture_ratio_ABS_LCS2, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(3).Cells(3).Value = Math.Round(fixture_ratio_ABS_LCS3, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(4).Cells(3).Value = Math.Round(fixture_ratio_ABS_LCS4, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(5).Cells(3).Value = Math.Round(fixture_ratio_ABS_LCS5, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(6).Cells(3).Value = Math.Round(fixture_ratio_ABS_LCS6, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(7).Cells(3).Value = Math.Round(fixture_ratio_ABS_LCS7, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(8).Cells(3).Value = Math.Round(fixture_ratio_ABS_LCS8, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(9).Cells(3).Value = Math.Round(fixture_ratio_ABS_LCS9, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(10).Cells(3).Value = Math.Round(fixture_ratio_ABS_LCS10, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(11).Cells(3).Value = Math.Round(fixture_ratio_ABS_LCS11, 1).ToString

        '"Lamp ratio" & vbNewLine & "[%]" 
        LCS_Evolution.LCS_DataGridView.Rows(1).Cells(4).Value = Math.Round(fixture_ratio_REL_LCS1, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(2).Cells(4).Value = Math.Round(fixture_ratio_REL_LCS2, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(3).Cells(4).Value = Math.Round(fixture_ratio_REL_LCS3, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(4).Cells(4).Value = Math.Round(fixture_ratio_REL_LCS4, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(5).Cells(4).Value = Math.Round(fixture_ratio_REL_LCS5, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(6).Cells(4).Value = Math.Round(fixture_ratio_REL_LCS6, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(7).Cells(4).Value = Math.Round(fixture_ratio_REL_LCS7, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(8).Cells(4).Value = Math.Round(fixture_ratio_REL_LCS8, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(9).Cells(4).Value = Math.Round(fixture_ratio_REL_LCS9, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(10).Cells(4).Value = Math.Round(fixture_ratio_REL_LCS10, 1).ToString
        LCS_Evolution.LCS_DataGridView.Rows(11).Cells(4).Value = Math.Round(fixture_ratio_REL_LCS11, 1).ToString

        'Updating the datas
        LCS_Evolution.LCS_BUGRating_Value.Text = BUG_Rating

        ' The classification label is rebuilt from the language text each time, so repeated
        ' refreshes do not stack prefixes.
        LCS_Evolution.lbl_IES_classification.Text = GlobalLanguage.LCS_IESNA_CLASSIFICATION.Trim & ": " & IESNA_type_class.ToString

    End Sub

    ''' <summary>
    ''' Order matters: style first, then grid layout, then the cell values, then the hand-over of
    ''' the grid to the diagram, and finally a repaint of the picture box so the drawing reflects
    ''' the new values.
    ''' </summary>
    Private Sub LCS_Evolution_Refresh_ClickEvent()
        Set_LCSDiagram_Style()
        Set_Parameters_For_LCS_DataGridView()                                  'Setting the diagram
        FillLCSDataGridView()
        Set_LCSDiagram_Parameters()                      'Parameters
        LCS_Evolution.LCSDiagram_PictureBox.Refresh()
    End Sub

    '**********************************************************************************
    '***********************Events for menu items**************************************
    '**********************************************************************************

    Private Sub LCS_ExportDiagram_ClickEvent()
        ' Saves the image currently in the LCS picture box; refresh first if the data has changed.
        GlobalFunctions.ExportPictureBox(LCS_Evolution.LCSDiagram_PictureBox)
    End Sub

    Private Sub LCS_Evolution_Export_Clipboard()
        ' Copies the grid as shown, header row and rounded strings included, so exports carry the
        ' same precision as the screen.
        GlobalFunctions.DataTableExport_To_ClipBoard(LCS_Evolution.LCS_DataGridView)
    End Sub

    Private Sub LCS_Evolution_Export_CSVfile()
        ' The format string passed here picks CSV output; the TXT export below differs only in
        ' that argument.
        GlobalFunctions.DataTableExport_Into_File(LCS_Evolution.LCS_DataGridView, "CSV")
    End Sub

    Private Sub LCS_Evolution_Export_TXTfile()
        GlobalFunctions.DataTableExport_Into_File(LCS_Evolution.LCS_DataGridView, "TXT")
    End Sub

    ''' <summary>
    ''' Switches the LCS view to EU mounting. It checks only the EU menu item, rewrites the labels,
    ''' reloads the BUG and IESNA calculators' inputs with converted angles and intensities, and then rebuilds
    ''' the whole table and diagram through the refresh routine.
    ''' </summary>
    Private Sub set_LCS_calc_EU_mounting()

        ' Needed only for the two conversion calls below.
        Dim tmpCalc As libcalculation.Calculation = New libcalculation.Calculation

        LCS_Evolution.tsmi_calc_acc_EU_mounting.Checked = True
        LCS_Evolution.tsmi_calc_acc_US_mounting.Checked = False

        'Output file mounting
        LCS_Evolution.lbl_calculation_based_on.Text = GlobalLanguage.LCS_DIAGRAM_LABEL3_EU_MOUNTING.Trim

        '"Filename"
        LCS_Evolution.lbl_fileName.Text = GlobalLanguage.LCS_FILENAME.Trim() & ": " & GlobalVariables.Filename
        'IS file mounting
        BUG_calculator.O_HType = Original_HType
        BUG_calculator.O_VType = Original_VType
        BUG_calculator.O_VerticalAngles = Symmetrized_V
        BUG_calculator.O_CandelaMultiplier = CandellaMultiplier

        ' Same conversion as the LDT branch of set_LCS_defalt_calc_parameters: angles are
        ' converted from Symmetrized_H, and the intensity table is converted using the unconverted
        ' angles.
        BUG_calculator.O_HorizontalAngles = tmpCalc.convert_H_EU_to_US_mounting(Symmetrized_H)
        BUG_calculator.O_IntDistr = tmpCalc.convert_intDistr_EU_to_US_mounting(Symmetrized_H, Symmetrized_IntDistrTable)
        IESNA_calculator.O_HorizontalAngles = BUG_calculator.O_HorizontalAngles
        IESNA_calculator.O_VerticalAngles = Symmetrized_V
        IESNA_calculator.O_CandelaMultiplier = CandellaMultiplier
        IESNA_calculator.O_IntDistr = BUG_calculator.O_IntDistr
        IESNA_calculator.O_REL_TotalFlux = REL_TotalFlux

        ' Refreshing here makes the grid and diagram read the calculator's results after the new
        ' inputs are in place.
        LCS_Evolution_Refresh_ClickEvent()

    End Sub
    ''' <summary>
    ''' Counterpart of the EU handler. It reloads the BUG and IESNA calculators with the symmetrized angles and
    ''' intensity table unconverted, then refreshes, so the two menu items stay mutually exclusive.
    ''' </summary>
    Private Sub set_LCS_calc_US_mounting()

        LCS_Evolution.tsmi_calc_acc_EU_mounting.Checked = False
        LCS_Evolution.tsmi_calc_acc_US_mounting.Checked = True

        'Output file mounting
        LCS_Evolution.lbl_calculation_based_on.Text = GlobalLanguage.LCS_DIAGRAM_LABEL3_US_MOUNTING.Trim

        '"Filename"
        LCS_Evolution.lbl_fileName.Text = GlobalLanguage.LCS_FILENAME.Trim() & ": " & GlobalVariables.Filename
        'IS file mounting
        BUG_calculator.O_HType = Original_HType
        BUG_calculator.O_VType = Original_VType
        BUG_calculator.O_VerticalAngles = Symmetrized_V
        BUG_calculator.O_CandelaMultiplier = CandellaMultiplier
        BUG_calculator.O_HorizontalAngles = Symmetrized_H
        BUG_calculator.O_IntDistr = Symmetrized_IntDistrTable
        IESNA_calculator.O_HorizontalAngles = Symmetrized_H
        IESNA_calculator.O_VerticalAngles = Symmetrized_V
        IESNA_calculator.O_CandelaMultiplier = CandellaMultiplier
        IESNA_calculator.O_IntDistr = Symmetrized_IntDistrTable
        IESNA_calculator.O_REL_TotalFlux = REL_TotalFlux

        LCS_Evolution_Refresh_ClickEvent()

    End Sub

    ''' <summary>
    ''' Opens the shared properties form for the LCS diagram; the CU window calls the same routine
    ''' with its own key string.
    ''' </summary>
    Private Sub LCS_Properties_ClickEvent()
        loadPropertiesForm("LCS diagram")
    End Sub



#End Region

#Region "CU Diagram"

    ''' <summary>
    ''' Opens the CU window only for users with a full license. Otherwise it reports the missing
    ''' license and stops before touching the form.
    ''' </summary>
    Private Sub CUTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_Outdoor_CU.Click

        ' In VB, comparison binds tighter than Not, so this reads as Not (hasUserFullLicense =
        ' True).
        If Not LicenseManager.hasUserFullLicense = True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        Else

            ' Closing a form disposes it, so a closed CU window is replaced with a new instance
            ' here. CU_Diagram must already hold an instance, or this check would throw.
            If CU_Diagram.IsDisposed Then
                CU_Diagram = New libevaluation.CU_Diagram_FORM()
            End If

            ' The steps below are ordered on purpose. The language step writes default texts that
            ' the file-information step then overwrites with the file name and mounting. Handlers
            ' are attached to the current instance, which a new instance does not have. The table
            ' choice, style and data filling then run before Show.
            If Is_There_File_Succesfully_Loaded() = True Then
                Set_CU_Diagram_WindowStyle()
                set_CU_diagram_language()             'Language 
                Set_Default_ClickEvents()                 'Default By Selecting one from the advaced or default tables
                set_fileinformations_for_CU_table()  'Filename
                CU_Diagram_DefaultTable_Click()
                Set_CUDiagram_Style()                 'Setting table styles, Axis titles, refresh CUdiagrm
                Set_Parameters_For_CUDiagram()        'Diagram settings and data filling
                CU_Diagram.Show()
            Else
                ThereIsNoLoadedFile()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Copies the shared window colours and control-panel icons from GlobalVariables so the CU
    ''' window matches the rest of the application.
    ''' </summary>
    Private Sub Set_CU_Diagram_WindowStyle()
        CU_Diagram.ControlPanel_MinimizePanel_Icon = GlobalVariables.ControlPanel_MinimizePanel_Icon
        CU_Diagram.ControlPanel_ClosePanel_Icon = GlobalVariables.ControlPanel_ClosePanel_Icon

        CU_Diagram.ControlPanel_BackgroundColor_ClosePanel_Hover = GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
        CU_Diagram.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover

        CU_Diagram.WindowForm_BorderColor = GlobalVariables.WindowBorderColor
        CU_Diagram.WindowForm_HeaderColor = GlobalVariables.WindowHeaderColor
    End Sub

    ''' <summary>
    ''' Sets every caption of the CU window from the language tables. Menu headers are upper-cased
    ''' and all texts are trimmed. The two information labels set here are later overwritten by
    ''' set_fileinformations_for_CU_table.
    ''' </summary>
    Private Sub set_CU_diagram_language()

        With CU_Diagram
            .Text = CU_DIAGRAM_FORM_TITLE.Trim
            .lbl_Title.Text = CU_DIAGRAM_FORM_TITLE.ToUpper.Trim
            .FILEToolStripMenuItem.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM1.ToUpper.Trim
            .REFRESH_MenuItem.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM3.ToUpper.Trim
            .VIEWToolStripMenuItem.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM2.ToUpper.Trim

            .ExportToolStripMenuItem.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM1_SUB1.Trim
            .CloseToolStripMenuItem.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM1_SUB2.Trim

            .CUTable_ExportToClipboard_btn.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM1_SUB3.Trim
            .CUTable_ExportToCSVfile_btn.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM1_SUB4.Trim
            .CUTable_ExportToTXTfile_btn.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM1_SUB5.Trim

            .CU_ExportDiagram.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM1_SUB6.Trim

            .CU_Diagram_DefaultTable.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM2_SUB1.Trim
            .CU_Diagram_AdvancedTable.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM2_SUB2.Trim
            .CUDiagram_Properties.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM2_SUB3.Trim

            .tsmi_calc_method.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM4.ToUpper.Trim
            .tsmi_calc_acc_EU.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM4_SUB2.Trim
            .tsmi_calc_acc_NorthUSA.Text = GlobalLanguage.CU_DIAGRAM_MENUITEM4_SUB1.Trim

            .lbl_based_on_calculation.Text = GlobalLanguage.CU_DIAGRAM_INFORMATION1.Trim
            .lbl_CU_table.Text = GlobalLanguage.CU_DIAGRAM_INFORMATION2.Trim
        End With

    End Sub

    ''' <summary>
    ''' Rebuilds the CU view. It resets the file label, re-runs whichever table view is checked, and
    ''' then reapplies style and data before repainting. The Else path means the default table is
    ''' used whenever the advanced item is not checked.
    ''' </summary>
    Private Sub CU_Diagram_Refresh()
        CU_Diagram.lbl_CU_table.Text = GlobalLanguage.CU_DIAGRAM_INFORMATION1 & " " & GlobalVariables.Filename.ToString

        If CU_Diagram.CU_Diagram_AdvancedTable.Checked = True Then

            CU_Diagram_AdvancedTable_Click()
        Else
            CU_Diagram_DefaultTable_Click()
        End If

        Set_CUDiagram_Style()
        Set_Parameters_For_CUDiagram()

        CU_Diagram.CUDiagram.Refresh()

    End Sub


    ''' <summary>
    ''' Wires the CU window's menu items to handlers in Main, so these routines run with Main's
    ''' fields and the loaded file's data.
    ''' </summary>
    Private Sub Set_Default_ClickEvents()

        Static wiredForm As libevaluation.CU_Diagram_FORM = Nothing
        If wiredForm Is CU_Diagram Then Exit Sub
        wiredForm = CU_Diagram

        AddHandler CU_Diagram.CU_Diagram_DefaultTable.Click, AddressOf CU_Diagram_DefaultTable_Click
        AddHandler CU_Diagram.CU_Diagram_AdvancedTable.Click, AddressOf CU_Diagram_AdvancedTable_Click

        AddHandler CU_Diagram.tsmi_calc_acc_NorthUSA.Click, AddressOf set_calc_acc_NorthUSA_for_CU_Diagram
        AddHandler CU_Diagram.tsmi_calc_acc_EU.Click, AddressOf set_calc_acc_EU_for_CU_Diagram

        AddHandler CU_Diagram.CU_ExportDiagram.Click, AddressOf CU_ExportDiagram_Click
        AddHandler CU_Diagram.CUDiagram_Properties.Click, AddressOf CU_Properties_Click

        AddHandler CU_Diagram.CUTable_ExportToClipboard_btn.Click, AddressOf Outdoor_CUTable_Export_Clipboard
        AddHandler CU_Diagram.CUTable_ExportToCSVfile_btn.Click, AddressOf Outdoor_CUTable_Export_CSVfile
        AddHandler CU_Diagram.CUTable_ExportToTXTfile_btn.Click, AddressOf Outdoor_CUTable_Export_TXTfile

        ' The refresh menu item shares CU_Diagram_Refresh with the two mounting handlers, so all
        ' of them rebuild the view the same way.
        AddHandler CU_Diagram.REFRESH_MenuItem.Click, AddressOf CU_Diagram_Refresh


    End Sub

    Private Sub CU_Properties_Click()
        loadPropertiesForm("CU diagram")
    End Sub

    ''' <summary>
    ''' Writes the file label and picks the mounting check from the file extension: IES selects
    ''' North American, LDT selects EU. For any other extension, the label and checks keep whatever
    ''' they held before.
    ''' </summary>
    Private Sub set_fileinformations_for_CU_table()
        CU_Diagram.lbl_CU_table.Text = GlobalLanguage.CU_DIAGRAM_INFORMATION1 & " " & GlobalVariables.Filename.ToString

        Select Case FileFormat
            Case ".ies", ".IES"

                CU_Diagram.lbl_based_on_calculation.Text = GlobalLanguage.CU_DIAGRAM_INFORMATION2
                CU_Diagram.tsmi_calc_acc_NorthUSA.Checked = True
                CU_Diagram.tsmi_calc_acc_EU.Checked = False
            Case ".ldt", ".LDT"

                CU_Diagram.lbl_based_on_calculation.Text = GlobalLanguage.CU_DIAGRAM_INFORMATION3
                CU_Diagram.tsmi_calc_acc_NorthUSA.Checked = False
                CU_Diagram.tsmi_calc_acc_EU.Checked = True
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Sets the label and checks for North American mounting, leaving exactly one of the two items
    ''' checked, then rebuilds the view.
    ''' </summary>
    Private Sub set_calc_acc_NorthUSA_for_CU_Diagram()
        CU_Diagram.lbl_based_on_calculation.Text = GlobalLanguage.CU_DIAGRAM_INFORMATION2
        CU_Diagram.tsmi_calc_acc_NorthUSA.Checked = True
        CU_Diagram.tsmi_calc_acc_EU.Checked = False
        CU_Diagram_Refresh()
    End Sub

    ''' <summary>
    ''' EU counterpart of the handler above; it clears the North American check before refreshing.
    ''' </summary>
    Private Sub set_calc_acc_EU_for_CU_Diagram()
        CU_Diagram.lbl_based_on_calculation.Text = GlobalLanguage.CU_DIAGRAM_INFORMATION3
        CU_Diagram.tsmi_calc_acc_NorthUSA.Checked = False
        CU_Diagram.tsmi_calc_acc_EU.Checked = True
        CU_Diagram_Refresh()
    End Sub


#End Region


End Class
