Imports System.IO
Imports OpenTK
Imports OpenTK.Graphics
Imports OpenTK.Graphics.OpenGL
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports libmanager.FileClass
Imports libvisualization
Imports libcore

Imports libevaluation

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "SETTINGS"
#End Region



#Region "EVALUATION"

    ''' <summary>
    ''' Splits the symmetrized intensity table into six zones with TotalLumen, then fills an 8 by 4
    ''' grid with lumens, percent of the zone sum and percent of REL_TotalFlux.
    ''' </summary>
    Private Sub CU_Diagram_DefaultTable_Click()
        Dim CU_Upper_Back_Lumen As Double
        Dim CU_Upper_Front_Lumen As Double
        Dim CU_Lower_Back_Lumen As Double
        Dim CU_Lower_Front_Lumen As Double

        Dim Upper_BackZone_UpWard_Lumen As Double
        Dim Upper_FrontZone_UpWard_Lumen As Double


        ' A new Calculation is created on each call, so no range bounds from an earlier table or
        ' curve carry over.
        Dim CalcCUDiagram As New libcalculation.Calculation()

        ' Only one of the two table menu items stays checked, marking which layout the grid
        ' currently shows.
        CU_Diagram.CU_Diagram_DefaultTable.Checked = True
        CU_Diagram.CU_Diagram_AdvancedTable.Checked = False
        CU_Diagram.dgw_CU_datatable.Rows.Clear()
        CU_Diagram.dgw_CU_datatable.RowCount = 27
        CU_Diagram.dgw_CU_datatable.ColumnCount = 3

        ' This table passes ABS_TotalFlux as total flux, while the advanced table and the curves
        ' pass REL_TotalFlux.
        CalcCUDiagram.O_HType = Original_HType
        CalcCUDiagram.O_VType = Original_VType
        CalcCUDiagram.O_HorizontalAngles = Symmetrized_H
        CalcCUDiagram.O_VerticalAngles = Symmetrized_V
        CalcCUDiagram.O_CandelaMultiplier = CandellaMultiplier
        CalcCUDiagram.Set_TotalFlux = ABS_TotalFlux

        ' With North USA checked, the symmetrized table is used unchanged; otherwise it is first
        ' passed through convert_intDistr_EU_to_US_mounting together with the horizontal angles.
        If (CU_Diagram.tsmi_calc_acc_NorthUSA.Checked = True) Then
            CalcCUDiagram.O_IntDistr = Symmetrized_IntDistrTable
        Else
            CalcCUDiagram.O_IntDistr = CalcCUDiagram.convert_intDistr_EU_to_US_mounting(Symmetrized_H, Symmetrized_IntDistrTable)
        End If

        ' The same object is reused for all six zones, so each zone sets all four bounds again.
        ' Horizontal ranges 0–90 and 270–360 together form one side, 90–270 the other, and
        ' vertical ranges 0–90 and 90–180 split each side in two.
        CalcCUDiagram.Set_Start_HorizontalAngleIndex = 0
        CalcCUDiagram.Set_End_HorizontalAngleIndex = 90
        CalcCUDiagram.Set_Start_VerticalAngleIndex = 0
        CalcCUDiagram.Set_End_VerticalAngleIndex = 90
        CU_Upper_Back_Lumen = CalcCUDiagram.TotalLumen()

        CalcCUDiagram.Set_Start_HorizontalAngleIndex = 270
        CalcCUDiagram.Set_End_HorizontalAngleIndex = 360
        CalcCUDiagram.Set_Start_VerticalAngleIndex = 0
        CalcCUDiagram.Set_End_VerticalAngleIndex = 90
        CU_Upper_Front_Lumen = CalcCUDiagram.TotalLumen()

        CalcCUDiagram.Set_Start_HorizontalAngleIndex = 0
        CalcCUDiagram.Set_End_HorizontalAngleIndex = 90
        CalcCUDiagram.Set_Start_VerticalAngleIndex = 90
        CalcCUDiagram.Set_End_VerticalAngleIndex = 180
        CU_Lower_Back_Lumen = CalcCUDiagram.TotalLumen()

        CalcCUDiagram.Set_Start_HorizontalAngleIndex = 270
        CalcCUDiagram.Set_End_HorizontalAngleIndex = 360
        CalcCUDiagram.Set_Start_VerticalAngleIndex = 90
        CalcCUDiagram.Set_End_VerticalAngleIndex = 180
        CU_Lower_Front_Lumen = CalcCUDiagram.TotalLumen()

        CalcCUDiagram.Set_Start_HorizontalAngleIndex = 90
        CalcCUDiagram.Set_End_HorizontalAngleIndex = 270
        CalcCUDiagram.Set_Start_VerticalAngleIndex = 0
        CalcCUDiagram.Set_End_VerticalAngleIndex = 90
        Upper_BackZone_UpWard_Lumen = CalcCUDiagram.TotalLumen()

        CalcCUDiagram.Set_Start_HorizontalAngleIndex = 90
        CalcCUDiagram.Set_End_HorizontalAngleIndex = 270
        CalcCUDiagram.Set_Start_VerticalAngleIndex = 90
        CalcCUDiagram.Set_End_VerticalAngleIndex = 180
        Upper_FrontZone_UpWard_Lumen = CalcCUDiagram.TotalLumen()

        ' Only the zones with vertical range 0–90 feed the downward total, and only those with
        ' 90–180 feed the upward total, whatever the individual variable names suggest.
        Dim DownWard_Total_Lumen As Double = CU_Upper_Back_Lumen + CU_Upper_Front_Lumen + Upper_BackZone_UpWard_Lumen
        Dim UpWard_Total_Lumen As Double = CU_Lower_Back_Lumen + CU_Lower_Front_Lumen + Upper_FrontZone_UpWard_Lumen
        Dim total_lumen As Double = DownWard_Total_Lumen + UpWard_Total_Lumen

        ' Dividing by the sum of the six zones makes the Fixt column add up to 100. Example:
        ' street down 600, house down 200, street up 150 and house up 50 give a total of 1000, so
        ' the percentages are 60, 20, 15 and 5. A zero total yields NaN or Infinity from Double
        ' division rather than an exception.
        Dim CU_StreetSide_Front_Ratio As Double = (CU_Upper_Back_Lumen + CU_Upper_Front_Lumen) / total_lumen * 100
        Dim CU_StreetSide_Up_Ratio As Double = (CU_Lower_Back_Lumen + CU_Lower_Front_Lumen) / total_lumen * 100
        Dim CU_HouseSide_Front_Ratio As Double = (Upper_BackZone_UpWard_Lumen) / total_lumen * 100
        Dim CU_HouseSide_Up_Ratio As Double = (Upper_FrontZone_UpWard_Lumen) / total_lumen * 100

        ' The Lamp column divides the same lumens by REL_TotalFlux instead. With the example above
        ' and REL_TotalFlux 1250, the percentages are 48, 16, 12 and 4, so the total row shows 80.
        Dim f_CU_StreetSide_Front_Ratio As Double = (CU_Upper_Back_Lumen + CU_Upper_Front_Lumen) / REL_TotalFlux * 100
        Dim f_CU_StreetSide_Up_Ratio As Double = (CU_Lower_Back_Lumen + CU_Lower_Front_Lumen) / REL_TotalFlux * 100
        Dim f_CU_HouseSide_Front_Ratio As Double = (Upper_BackZone_UpWard_Lumen) / REL_TotalFlux * 100
        Dim f_CU_HouseSide_Up_Ratio As Double = (Upper_FrontZone_UpWard_Lumen) / REL_TotalFlux * 100

        ' The grid is rebuilt as 8 rows by 4 columns, with row 0 holding captions and column 0
        ' holding the zone names.
        CU_Diagram.dgw_CU_datatable.Rows.Clear()
        CU_Diagram.dgw_CU_datatable.RowCount = 8
        CU_Diagram.dgw_CU_datatable.ColumnCount = 4

        CU_Diagram.dgw_CU_datatable.Rows(0).Cells(0).Value = "CU Zone"
        ' The CR LF pair only shows as a second line because the style routine sets the cell wrap
        ' mode to True.
        CU_Diagram.dgw_CU_datatable.Rows(0).Cells(1).Value = "Luminous Flux" & Chr(13) & Chr(10) & "[lm]"
        CU_Diagram.dgw_CU_datatable.Rows(0).Cells(2).Value = "Fixt" & Chr(13) & Chr(10) & "[%]"
        CU_Diagram.dgw_CU_datatable.Rows(0).Cells(3).Value = "Lamp" & Chr(13) & Chr(10) & "[%]"

        CU_Diagram.dgw_CU_datatable.Rows(1).Cells(0).Value = GlobalLanguage.CU_DIAGRAM_DOWNWARD_STREET_SIDE
        CU_Diagram.dgw_CU_datatable.Rows(2).Cells(0).Value = GlobalLanguage.CU_DIAGRAM_DOWNWARD_HOUSE_SIDE
        CU_Diagram.dgw_CU_datatable.Rows(3).Cells(0).Value = GlobalLanguage.CU_DIAGRAM_DOWNWARD_TOTAL
        CU_Diagram.dgw_CU_datatable.Rows(4).Cells(0).Value = GlobalLanguage.CU_DIAGRAM_UPWARD_STREET_SIDE
        CU_Diagram.dgw_CU_datatable.Rows(5).Cells(0).Value = GlobalLanguage.CU_DIAGRAM_UPWARD_HOUSE_SIDE
        CU_Diagram.dgw_CU_datatable.Rows(6).Cells(0).Value = GlobalLanguage.CU_DIAGRAM_UPWARD_TOTAL
        CU_Diagram.dgw_CU_datatable.Rows(7).Cells(0).Value = GlobalLanguage.CU_DIAGRAM_TOTAL_LUMEN

        ' Values are rounded only when written. The total rows are rounded from unrounded sums, so
        ' a total can differ by 0.01 from the sum of the rows shown above it.
        CU_Diagram.dgw_CU_datatable.Rows(1).Cells(1).Value = Math.Round((CU_Upper_Back_Lumen + CU_Upper_Front_Lumen), 2)
        CU_Diagram.dgw_CU_datatable.Rows(2).Cells(1).Value = Math.Round((Upper_BackZone_UpWard_Lumen), 2)
        CU_Diagram.dgw_CU_datatable.Rows(3).Cells(1).Value = Math.Round((DownWard_Total_Lumen), 2)
        CU_Diagram.dgw_CU_datatable.Rows(4).Cells(1).Value = Math.Round((CU_Lower_Back_Lumen + CU_Lower_Front_Lumen), 2)
        CU_Diagram.dgw_CU_datatable.Rows(5).Cells(1).Value = Math.Round((Upper_FrontZone_UpWard_Lumen), 2)
        CU_Diagram.dgw_CU_datatable.Rows(6).Cells(1).Value = Math.Round((UpWard_Total_Lumen), 2)
        CU_Diagram.dgw_CU_datatable.Rows(7).Cells(1).Value = Math.Round((total_lumen), 2)

        CU_Diagram.dgw_CU_datatable.Rows(1).Cells(2).Value = Math.Round((CU_StreetSide_Front_Ratio), 2)
        CU_Diagram.dgw_CU_datatable.Rows(2).Cells(2).Value = Math.Round((CU_HouseSide_Front_Ratio), 2)
        CU_Diagram.dgw_CU_datatable.Rows(3).Cells(2).Value = Math.Round((CU_StreetSide_Front_Ratio + CU_HouseSide_Front_Ratio), 2)
        CU_Diagram.dgw_CU_datatable.Rows(4).Cells(2).Value = Math.Round((CU_StreetSide_Up_Ratio), 2)
        CU_Diagram.dgw_CU_datatable.Rows(5).Cells(2).Value = Math.Round((CU_HouseSide_Up_Ratio), 2)
        CU_Diagram.dgw_CU_datatable.Rows(6).Cells(2).Value = Math.Round((CU_StreetSide_Up_Ratio + CU_HouseSide_Up_Ratio), 2)
        CU_Diagram.dgw_CU_datatable.Rows(7).Cells(2).Value = Math.Round((CU_StreetSide_Up_Ratio + CU_HouseSide_Up_Ratio + CU_StreetSide_Front_Ratio + CU_HouseSide_Front_Ratio), 2)

        CU_Diagram.dgw_CU_datatable.Rows(1).Cells(3).Value = Math.Round((f_CU_StreetSide_Front_Ratio), 2)
        CU_Diagram.dgw_CU_datatable.Rows(2).Cells(3).Value = Math.Round((f_CU_HouseSide_Front_Ratio), 2)
        CU_Diagram.dgw_CU_datatable.Rows(3).Cells(3).Value = Math.Round((f_CU_StreetSide_Front_Ratio + f_CU_HouseSide_Front_Ratio), 2)
        CU_Diagram.dgw_CU_datatable.Rows(4).Cells(3).Value = Math.Round((f_CU_StreetSide_Up_Ratio), 2)
        CU_Diagram.dgw_CU_datatable.Rows(5).Cells(3).Value = Math.Round((f_CU_HouseSide_Up_Ratio), 2)
        CU_Diagram.dgw_CU_datatable.Rows(6).Cells(3).Value = Math.Round((f_CU_StreetSide_Up_Ratio + f_CU_HouseSide_Up_Ratio), 2)
        CU_Diagram.dgw_CU_datatable.Rows(7).Cells(3).Value = Math.Round((f_CU_StreetSide_Up_Ratio + f_CU_HouseSide_Up_Ratio + f_CU_StreetSide_Front_Ratio + f_CU_HouseSide_Front_Ratio), 2)

        ' The style is applied after filling because it addresses Rows(0), which must already
        ' exist.
        Call Set_Default_CuDiagramTable_Style()
    End Sub

    ''' <summary>
    ''' Builds a 27 by 3 grid: row 0 holds captions, column 0 holds h from 0 to 5 in steps of 0.2,
    ''' and columns 1 and 2 hold the street and house curve values from the calculation as
    ''' percentages.
    ''' </summary>
    Private Sub CU_Diagram_AdvancedTable_Click()
        'Calculation
        Dim Street_CurveValues() As Double = {}
        Dim House_CurveValues() As Double = {}
        Dim CalcCUDiagram As New libcalculation.Calculation()

        CU_Diagram.CU_Diagram_DefaultTable.Checked = False
        CU_Diagram.CU_Diagram_AdvancedTable.Checked = True

        ' The template height is set before RowCount, so every row created below gets 20 pixels.
        CU_Diagram.dgw_CU_datatable.RowTemplate.Height = 20
        CU_Diagram.dgw_CU_datatable.Rows.Clear()
        CU_Diagram.dgw_CU_datatable.RowCount = 27
        CU_Diagram.dgw_CU_datatable.ColumnCount = 3

        CU_Diagram.dgw_CU_datatable.Rows(0).Cells(0).Value = "h"
        CU_Diagram.dgw_CU_datatable.Rows(0).Cells(1).Value = "Street Side" & Chr(13) & Chr(10) & "Flux Ratio [%]"
        CU_Diagram.dgw_CU_datatable.Rows(0).Cells(2).Value = "House Side" & Chr(13) & Chr(10) & "Flux Ratio [%]"


        ' c runs from 0 to 25, so rows 1 to 26 receive h = 0, 0.2, … up to 5.0.
        For c = 0 To 25
            CU_Diagram.dgw_CU_datatable.Rows(c + 1).Cells(0).Value = 0.2 * c
        Next

        CalcCUDiagram.O_HorizontalAngles = Symmetrized_H
        CalcCUDiagram.O_VerticalAngles = Symmetrized_V
        CalcCUDiagram.O_HType = Original_HType
        CalcCUDiagram.O_VType = Original_VType
        CalcCUDiagram.O_CandelaMultiplier = CandellaMultiplier
        CalcCUDiagram.Set_TotalFlux = REL_TotalFlux


        If (CU_Diagram.tsmi_calc_acc_NorthUSA.Checked = True) Then
            CalcCUDiagram.O_IntDistr = Symmetrized_IntDistrTable
        Else
            CalcCUDiagram.O_IntDistr = CalcCUDiagram.convert_intDistr_EU_to_US_mounting(Symmetrized_H, Symmetrized_IntDistrTable)
        End If

        ' These are the same horizontal bounds, start vertical bound and inputs that
        ' Set_Parameters_For_CUDiagram uses, so the table matches the drawn curves.
        CalcCUDiagram.Set_Start_HorizontalAngleIndex = 0
        CalcCUDiagram.Set_End_HorizontalAngleIndex = 360
        CalcCUDiagram.Set_Start_VerticalAngleIndex = 0
        Street_CurveValues = CalcCUDiagram.Get_CUDiagram_StreetCurve_Values()
        House_CurveValues = CalcCUDiagram.Get_CUDiagram_HouseCurve_Values()
        ' Each value is divided by CandellaMultiplier, multiplied by 100 and rounded to two
        ' decimals, so 0.3 with a multiplier of 2 shows as 15. Writing to Rows(c + 1) assumes at
        ' most 26 values; shorter arrays leave the lower cells empty.
        For c = 0 To Street_CurveValues.Length - 1
            CU_Diagram.dgw_CU_datatable.Rows(c + 1).Cells(1).Value = Math.Round(Street_CurveValues(c) / CandellaMultiplier * 100, 2)
        Next

        For c = 0 To House_CurveValues.Length - 1
            CU_Diagram.dgw_CU_datatable.Rows(c + 1).Cells(2).Value = Math.Round(House_CurveValues(c) / CandellaMultiplier * 100, 2)
        Next
        Call Set_Advanced_CuDiagramTable_Style()
    End Sub

    ''' <summary>
    ''' Makes the 8-row grid look like a fixed table. Column headers are hidden, so row 0 and column
    ''' 0 carry the headings and get a bold font and a grey background.
    ''' </summary>
    Private Sub Set_Default_CuDiagramTable_Style()
        With CU_Diagram.dgw_CU_datatable

            'Adattable
            .BackgroundColor = SystemColors.Control
            .BorderStyle = BorderStyle.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersVisible = False

            ' RowTemplate affects only rows added later. The rows already filled keep their
            ' height, and the 40 pixels apply the next time rows are created.
            .RowTemplate.Height = 40
            .RowHeadersVisible = False

            .AllowUserToResizeRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToOrderColumns = False
            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Width = 422
            .MultiSelect = False
            ' Read-only cells with single selection keep the results from being edited before they
            ' are copied or exported.
            .ReadOnly = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
        End With
    End Sub

    ''' <summary>
    ''' Matches the default style except for row heights. The value rows already got 20 pixels from
    ''' the template, so the two-line caption row is raised to 40 pixels directly.
    ''' </summary>
    Private Sub Set_Advanced_CuDiagramTable_Style()
        With CU_Diagram.dgw_CU_datatable
            'Adattable
            .RowTemplate.Height = 20
            .BackgroundColor = SystemColors.Control
            .BorderStyle = BorderStyle.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersVisible = False

            .Rows(0).Height = 40

            .RowHeadersVisible = False

            .AllowUserToResizeRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToOrderColumns = False
            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Width = 422
            .MultiSelect = False
            .ReadOnly = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
        End With
    End Sub

    ''' <summary>
    ''' Copies the user's CU diagram colors, fonts and visibility flags onto the drawing object one
    ''' property at a time. The flux ratio settings go to the AxisValue properties and the mounting
    ''' ratio settings go to the MountingStreetDIV properties.
    ''' </summary>
    Private Sub Set_CUDiagram_Style()
        CUDiagramCurves.Set_CUDiagram_PictureBoxBackGroundColor = CUDiagram_PictureBoxBackGroundColor
        CUDiagramCurves.Set_CUDiagram_DiagramBackGroundColor = CUDiagram_DiagramBackGroundColor
        CUDiagramCurves.Set_CUDiagram_AxisLineColor = CUDiagram_AxisLineColor
        CUDiagramCurves.Set_CUDiagram_SubLinesColor = CUDiagram_SubLinesColor
        CUDiagramCurves.Set_CUDiagram_MainLinesColor = CUDiagram_MainLinesColor
        CUDiagramCurves.Set_CUDiagram_InformationShow = CUDiagram_InformationShow
        CUDiagramCurves.Set_CUDiagram_InformationFont = CUDiagram_InformationFont
        CUDiagramCurves.Set_CUDiagram_InformationColor = CUDiagram_InformationColor

        CUDiagramCurves.Set_CUDIagram_SideInformationShow = CUDiagram_SideInformationShow
        CUDiagramCurves.Set_CUDIagram_SideInformationFont = CUDiagram_SideInformationFont
        CUDiagramCurves.Set_CUDIagram_SideInformationColor = CUDIagram_SideInformationColor

        CUDiagramCurves.Set_CUDiagram_AxisValueInformationShow = CUDiagram_FluxRatioInformationShow
        CUDiagramCurves.Set_CUDiagram_AxisValueInformationFont = CUDiagram_FluxRatioInformationFont
        CUDiagramCurves.Set_CUDiagram_AxisValueInformationFontColor = CUDiagram_FluxRatioInformationFontColor

        CUDiagramCurves.Set_CUDiagram_MountingStreetDIVInformationShow = CUDiagram_MountingRatioInformationShow
        CUDiagramCurves.Set_CUDiagram_MountingStreetDIVInformationFont = CUDiagram_MountingRatioInformationFont
        CUDiagramCurves.Set_CUDiagram_MountingStreetDIVInformationColor = CUDiagram_MountingRatioInformationColor

        CUDiagramCurves.Set_CUDiagram_HouseSide_LineColor = CUDiagram_HouseLineColor
        CUDiagramCurves.Set_CUDiagram_StreetSide_LineColor = CUDiagram_StreetLineColor

    End Sub

    ''' <summary>
    ''' Computes the street and house curves with the same inputs as the advanced table, hands them
    ''' to CUDiagramCurves and attaches its draw methods to the picture box's Paint event.
    ''' </summary>
    Private Sub Set_Parameters_For_CUDiagram()
        Dim Street_CurveValues() As Double = {}
        Dim House_CurveValues() As Double = {}

        Dim CalcCUDiagram As New libcalculation.Calculation()

        CalcCUDiagram.O_HorizontalAngles = Symmetrized_H
        CalcCUDiagram.O_VerticalAngles = Symmetrized_V
        CalcCUDiagram.O_HType = Original_HType
        CalcCUDiagram.O_VType = Original_VType
        CalcCUDiagram.O_CandelaMultiplier = CandellaMultiplier
        CalcCUDiagram.Set_Start_HorizontalAngleIndex = 0
        CalcCUDiagram.Set_End_HorizontalAngleIndex = 360
        CalcCUDiagram.Set_Start_VerticalAngleIndex = 0
        CalcCUDiagram.Set_TotalFlux = REL_TotalFlux

        If (CU_Diagram.tsmi_calc_acc_NorthUSA.Checked = True) Then
            CalcCUDiagram.O_IntDistr = Symmetrized_IntDistrTable
        Else
            CalcCUDiagram.O_IntDistr = CalcCUDiagram.convert_intDistr_EU_to_US_mounting(Symmetrized_H, Symmetrized_IntDistrTable)
        End If

        Street_CurveValues = CalcCUDiagram.Get_CUDiagram_StreetCurve_Values()
        House_CurveValues = CalcCUDiagram.Get_CUDiagram_HouseCurve_Values()

        ' Paint handlers run in the order they were added, so the base diagram is drawn first and
        ' the house and street curves are drawn over it.
        RemoveHandler CU_Diagram.CUDiagram.Paint, AddressOf CUDiagramCurves.DrawCuDiagram
        AddHandler CU_Diagram.CUDiagram.Paint, AddressOf CUDiagramCurves.DrawCuDiagram
        CUDiagramCurves.Set_CU_Curve_HouseValues = House_CurveValues
        RemoveHandler CU_Diagram.CUDiagram.Paint, AddressOf CUDiagramCurves.DrawCUDiagramForHouseSide
        AddHandler CU_Diagram.CUDiagram.Paint, AddressOf CUDiagramCurves.DrawCUDiagramForHouseSide
        CUDiagramCurves.Set_CU_Curve_StreetValues = Street_CurveValues
        RemoveHandler CU_Diagram.CUDiagram.Paint, AddressOf CUDiagramCurves.DrawCUDiagramForStreetSide
        AddHandler CU_Diagram.CUDiagram.Paint, AddressOf CUDiagramCurves.DrawCUDiagramForStreetSide

    End Sub

    ''' <summary>
    ''' Hands the CU picture box to GlobalFunctions.ExportPictureBox, so the export shows whatever
    ''' the Paint handlers drew.
    ''' </summary>
    Private Sub CU_ExportDiagram_Click()
        Call GlobalFunctions.ExportPictureBox(CU_Diagram.CUDiagram)
    End Sub


    ''' <summary>
    ''' Sends the CU grid in its current layout, default or advanced, to GlobalFunctions for copying
    ''' to the clipboard.
    ''' </summary>
    Private Sub Outdoor_CUTable_Export_Clipboard()
        Call GlobalFunctions.DataTableExport_To_ClipBoard(CU_Diagram.dgw_CU_datatable)
    End Sub

    ''' <summary>
    ''' The string "CSV" selects the file format inside GlobalFunctions.DataTableExport_Into_File.
    ''' </summary>
    Private Sub Outdoor_CUTable_Export_CSVfile()
        Call GlobalFunctions.DataTableExport_Into_File(CU_Diagram.dgw_CU_datatable, "CSV")
    End Sub

    ''' <summary>
    ''' Same export as above, with "TXT" selecting the format.
    ''' </summary>
    Private Sub Outdoor_CUTable_Export_TXTfile()
        Call GlobalFunctions.DataTableExport_Into_File(CU_Diagram.dgw_CU_datatable, "TXT")
    End Sub
#End Region



#Region "ROAD LUMINOUS INSTENSITY EVALUATION"


    ''' <summary>
    ''' Runs the license check first, then makes sure a usable window exists, then requires a loaded
    ''' file before building, calculating and showing the isolux diagram.
    ''' </summary>
    Private Sub tsmi_RoadwayIsoLuxDiagram_Click(sender As Object, e As System.EventArgs) Handles tsmi_RoadwayIsoLuxDiagram.Click
        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
            Return
        End If
        ' A disposed form cannot be shown again, so a new instance replaces it.
        If form_IsoluxDiagram.IsDisposed Then
            form_IsoluxDiagram = New IsoluxDiagram_FORM
        End If
        ' This check comes after the form is recreated, so returning here leaves a fresh form that
        ' is never shown.
        If (Is_There_File_Succesfully_Loaded() = False) Then
            ThereIsNoLoadedFile()
            Return
        End If
        ' The mounting check marks and the file selector are set before calcRoadwayIsoluxDiagram
        ' runs, and the menu handlers are attached only after the first calculation.
        setIsoluxDiagramFormDesign()
        setIsoluxDiagramLanguage()
        setIsoluxDiagramLuminaireMountingStd()
        setIsoluxDiagramFileSelector()
        calcRoadwayIsoluxDiagram()
        setIsoluxDiagramClickEvents()
        showIsoluxDiagramForm()
    End Sub

    ''' <summary>
    ''' BringToFront raises the window if it was already open behind others.
    ''' </summary>
    Private Sub showIsoluxDiagramForm()
        form_IsoluxDiagram.Show()
        form_IsoluxDiagram.BringToFront()
    End Sub

    Private Sub setIsoluxDiagramFormDesign()
        With form_IsoluxDiagram
            .WindowForm_HeaderColor = WindowHeaderColor
            .WindowForm_BorderColor = WindowBorderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_MaximazePanel_Icon = ControlPanel_MaximazePanel_Icon
            .ControlPanel_NormalizePanel_Icon = ControlPanel_NormalizePanel_Icon

            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        End With
    End Sub

    Private isoluxDiagramEventsForm As IsoluxDiagram_FORM

    ''' <summary>
    ''' Wires the mounting items, refresh, export, properties and the file selector to the routines
    ''' below; this runs on every opening of the diagram, wiring each form instance only once.
    ''' </summary>
    Private Sub setIsoluxDiagramClickEvents()
        If isoluxDiagramEventsForm Is form_IsoluxDiagram Then
            Return
        End If
        isoluxDiagramEventsForm = form_IsoluxDiagram
        With form_IsoluxDiagram
            AddHandler .tsmi_AccToUS.Click, AddressOf changeIsoluxDiagramLuminaireMountingUSStd
            AddHandler .tsmi_AccToEU.Click, AddressOf changeIsoluxDiagramLuminaireMountingEUStd
            AddHandler .tsmi_Refresh.Click, AddressOf refreshIsoluxDiagram
            AddHandler .tsmi_ExportDiagram.Click, AddressOf exportIsoluxDiagram
            AddHandler .tsmi_Properties.Click, AddressOf clickPropertiesIsoluxDiagram
            AddHandler .cbxFileSelector.SelectedIndexChanged, AddressOf getSelectedFileIsoluxDiagram
        End With
    End Sub

    ''' <summary>
    ''' Recalculates for the file chosen in the selector while keeping the current mounting check
    ''' marks. It temporarily loads that file without showing it, calculates, then reopens the file
    ''' at currentLoadedFileIndex with its changes shown.
    ''' </summary>
    Private Sub refreshIsoluxDiagram()
        Dim listIndex As Integer
        listIndex = GlobalFunctions.getOpenedFileListIndexFromFileSelector(form_IsoluxDiagram.cbxFileSelector)
        ' An index of -1 from the selector means there is no usable selection, so nothing is
        ' loaded or recalculated.
        If (listIndex = -1) Then
            Return
        End If
        openFileWithoutShowingChanges(listIndex)
        calcRoadwayIsoluxDiagram()
        openFileWithShowingChanges(GlobalFunctions.currentLoadedFileIndex)
    End Sub

    ''' <summary>
    ''' The "Roadway isolux" string selects which properties page loadPropertiesForm opens.
    ''' </summary>
    Private Sub clickPropertiesIsoluxDiagram()
        loadPropertiesForm("Roadway isolux")
    End Sub

    ''' <summary>
    ''' The selector is cleared and refilled so it lists the files that are open at this moment.
    ''' </summary>
    Private Sub setIsoluxDiagramFileSelector()
        With form_IsoluxDiagram
            GlobalFunctions.removeFileListFromFileSelector(.cbxFileSelector)
            GlobalFunctions.addFileListToFileSelector(.cbxFileSelector)
        End With
    End Sub

    ''' <summary>
    ''' Unlike refresh, this resets the US or EU check marks from the newly selected file's format
    ''' before calculating, so a manual mounting choice does not carry over to another file.
    ''' </summary>
    Private Sub getSelectedFileIsoluxDiagram()
        Dim listIndex As Integer
        listIndex = GlobalFunctions.getOpenedFileListIndexFromFileSelector(form_IsoluxDiagram.cbxFileSelector)
        If (listIndex = -1) Then
            Return
        End If
        openFileWithoutShowingChanges(listIndex)
        setIsoluxDiagramLuminaireMountingStd()
        calcRoadwayIsoluxDiagram()
        openFileWithShowingChanges(GlobalFunctions.currentLoadedFileIndex)
    End Sub

    ''' <summary>
    ''' Sets the check marks before refreshing; refresh does not call
    ''' setIsoluxDiagramLuminaireMountingStd, so the EU choice stays in place.
    ''' </summary>
    Private Sub changeIsoluxDiagramLuminaireMountingEUStd()
        form_IsoluxDiagram.tsmi_AccToEU.Checked = True
        form_IsoluxDiagram.tsmi_AccToUS.Checked = False
        refreshIsoluxDiagram()
    End Sub

    ''' <summary>
    ''' Same as the EU routine, with US checked; the choice survives the refresh that follows.
    ''' </summary>
    Private Sub changeIsoluxDiagramLuminaireMountingUSStd()
        form_IsoluxDiagram.tsmi_AccToEU.Checked = False
        form_IsoluxDiagram.tsmi_AccToUS.Checked = True
        refreshIsoluxDiagram()
    End Sub

    ''' <summary>
    ''' Loads the selected file so that getRoadwayIsoluxDiagramFilePath refers to it, exports the
    ''' diagram file if it exists, then reopens the file at currentLoadedFileIndex.
    ''' </summary>
    Private Sub exportIsoluxDiagram()
        Dim listIndex As Integer
        Dim diagramFilePath As String
        listIndex = GlobalFunctions.getOpenedFileListIndexFromFileSelector(form_IsoluxDiagram.cbxFileSelector)
        If (listIndex = -1) Then
            Return
        End If
        openFileWithoutShowingChanges(listIndex)
        diagramFilePath = getRoadwayIsoluxDiagramFilePath()
        ' When the file is missing, only a message is shown, and the previously loaded file is
        ' still restored below.
        If (IO.File.Exists(diagramFilePath) = True) Then
            GlobalFunctions.exportDiagram(diagramFilePath)
        Else
            MsgBox("The file does not exist.")
        End If
        openFileWithShowingChanges(GlobalFunctions.currentLoadedFileIndex)
    End Sub

    ''' <summary>
    ''' Captions are trimmed, and the top-level menu entries and the refresh item are also
    ''' uppercased.
    ''' </summary>
    Private Sub setIsoluxDiagramLanguage()
        With form_IsoluxDiagram
            .Text = GlobalLanguage.ISOLINE_FORMTITLE.Trim()
            .lbl_Title.Text = GlobalLanguage.ISOLINE_FORMTITLE.Trim()
            .tsmi_File.Text = GlobalLanguage.ISOLINE_MENUITEM1.Trim().ToUpper()
            .tsmi_Export.Text = GlobalLanguage.ISOLINE_MENUITEM2.Trim()
            .tsmi_ExportDiagram.Text = GlobalLanguage.ISOLINE_MENUITEM3.Trim()
            .tsmi_Close.Text = GlobalLanguage.ISOLINE_MENUITEM4.Trim()
            .tsmi_View.Text = GlobalLanguage.ISOLINE_MENUITEM5.Trim().ToUpper()
            .tsmi_Properties.Text = GlobalLanguage.ISOLINE_MENUITEM6.Trim()
            .tsmi_Mounting.Text = GlobalLanguage.ISOLINE_MENUITEM7.Trim().ToUpper()
            .tsmi_AccToUS.Text = GlobalLanguage.ISOLINE_MENUITEM8.Trim()
            .tsmi_AccToEU.Text = GlobalLanguage.ISOLINE_MENUITEM9.Trim()
            .tsmi_Refresh.Text = GlobalLanguage.ISOLINE_MENUITEM10.Trim().ToUpper()
            .lblFileSelector.Text = GlobalLanguage.ISOLINE_FILENAME.Trim()
        End With
    End Sub

    ''' <summary>
    ''' Chooses the default mounting from FileFormat: ".ies" or ".IES" gives US, ".ldt" or ".LDT"
    ''' gives EU, and any other value, including mixed case such as ".Ies", falls back to US.
    ''' </summary>
    Private Sub setIsoluxDiagramLuminaireMountingStd()
        Select Case FileFormat
            Case Is = ".ies", ".IES"
                form_IsoluxDiagram.tsmi_AccToUS.Checked = True
                form_IsoluxDiagram.tsmi_AccToEU.Checked = False
            Case Is = ".ldt", ".LDT"
                form_IsoluxDiagram.tsmi_AccToUS.Checked = False
                form_IsoluxDiagram.tsmi_AccToEU.Checked = True
            Case Else
                form_IsoluxDiagram.tsmi_AccToUS.Checked = True
                form_IsoluxDiagram.tsmi_AccToEU.Checked = False
        End Select
    End Sub

#End Region


End Class
