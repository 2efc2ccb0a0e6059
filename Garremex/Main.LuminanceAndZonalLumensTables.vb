Imports System.ComponentModel
Imports System.IO
Imports System.Resources
Imports System.Runtime.InteropServices
Imports libcalculation.CoreFunctions
Imports libcore
Imports libcore.GlobalFunctions
Imports libcore.GlobalVariables
Imports libevaluation
Imports libtools.Form_Dimensions
Imports libcalculation
Imports libevaluation.ZonalLumensTable
Imports libevaluation.ZonalLumensTable.ZonalLumensTableForm_Functions
Imports System.Drawing.Drawing2D
Imports libvisualization
Imports libvisualization.PolarDiagram
Imports libcore.ProjectPath
Imports libevaluation.IntensityTableForm
Imports libevaluation.LuminanceTable_FORM

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "FORMS - Global Variables"
    ' ''' Global langulage file.

    'Zonal lumens table form.

#End Region

#Region "TOOLSTRIP FORM/INFO WINDOW"

    ''' <summary>
    ''' Applies a read-only, header-free look to the luminance grid. It touches Rows(0) and
    ''' Columns(0), so the grid must already hold at least one row and one column, which means the
    ''' table-filling routines below have to run before this one.
    ''' </summary>
    Private Sub Set_DatagridviewStyle_For_LuminanceTable()
        With LuminanceTable.dgv_LuminanceTable

            .BackgroundColor = SystemColors.Control
            .BorderStyle = BorderStyle.None

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .ColumnHeadersVisible = False

            ' Row 0 carries the C-plane labels written by the table routines. Together with column
            ' 0 it is bolded, greyed and frozen, so the labels stay visible while the values
            ' scroll.
            .Rows(0).Height = 20

            .RowHeadersVisible = False

            .AllowUserToResizeRows = False

            .AllowUserToAddRows = False

            .AllowUserToDeleteRows = False

            .AllowUserToResizeColumns = False

            .AllowUserToOrderColumns = False

            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)


            .MultiSelect = False

            .ReadOnly = True

            .DefaultCellStyle.WrapMode = DataGridViewTriState.True

            ' RowTemplate only affects rows added later, so the loop after this block sets the
            ' height of the rows that already exist.
            .RowTemplate.Height = 20

            .Rows(0).Frozen = True
            .Columns(0).Frozen = True

        End With

        For i As Integer = 0 To LuminanceTable.dgv_LuminanceTable.RowCount - 1
            LuminanceTable.dgv_LuminanceTable.Rows(i).Height = 20
        Next i
    End Sub

    ''' <summary>
    ''' The form caption and the title label share the same trimmed language string.
    ''' </summary>
    Private Sub Set_Language_For_LuminanceTable()

        LuminanceTable.Text = GlobalLanguage.lUMINANCE_TABLE_FORM_TITLE.Trim
        LuminanceTable.lbl_Title.Text = GlobalLanguage.lUMINANCE_TABLE_FORM_TITLE.Trim

    End Sub

    ''' <summary>
    ''' Starts with cd/klm·m² as the unit. The table routines test the unit items in a fixed order
    ''' with this one last, so any other unit item left checked as well would take precedence over
    ''' it.
    ''' </summary>
    Private Sub Set_Default_Parameters_For_LuminanceTable()

        LuminanceTable.tsmi_valueIn_cdklmm2_LuminanceTable.Checked = True

    End Sub

    ''' <summary>
    ''' The two checks are independent. If both view items were checked, the advanced table would be
    ''' built second and would replace the default one in the same grid.
    ''' </summary>
    Private Sub Set_Parameters_For_LuminanceTable()

        If LuminanceTable.tsmi_defaultTable.Checked Then
            get_default_luminance_table()
        End If

        If LuminanceTable.tsmi_advancedTable.Checked Then
            get_advanced_luminance_table()
        End If

    End Sub

    ''' <summary>
    ''' Builds the grid over the file's own angle sets. Row 0 holds C-plane labels and column 0
    ''' holds vertical angles. Cell (v+1, h+1) holds the intensity at that angle pair times
    ''' CandellaMultiplier, divided by a value derived from get_A for the same angles.
    ''' </summary>
    Private Sub get_default_luminance_table()

        Dim DistributionFunctions As DistributionFunctions = New DistributionFunctions

        ' One extra row and one extra column hold the labels. For example, 37 vertical and 25
        ' horizontal angles give a 38 × 26 grid.
        LuminanceTable.dgv_LuminanceTable.RowCount = VerticalAngles.Length + 1
        LuminanceTable.dgv_LuminanceTable.ColumnCount = HorizontalAngles.Length + 1

        Dim A As Double
        Dim Luminance As Double


        For i As Integer = 0 To VerticalAngles.Length - 1
            LuminanceTable.dgv_LuminanceTable.Rows(i + 1).Cells(0).Value = VerticalAngles(i).ToString & " °"
        Next i

        For i As Integer = 0 To HorizontalAngles.Length - 1
            LuminanceTable.dgv_LuminanceTable.Rows(0).Cells(i + 1).Value = "C" & HorizontalAngles(i).ToString
        Next i

        A = 0
        Luminance = 0


        For HorizontalAngleIndex = 0 To HorizontalAngles.Length - 1
            For VerticalAngleIndex = 0 To VerticalAngles.Length - 1

                ' The three area inputs are set before every get_A call, which itself receives
                ' only the horizontal and vertical angle.
                DistributionFunctions.A_base = Abase
                DistributionFunctions.A_side = Aside
                DistributionFunctions.A_end = Aend

                A = DistributionFunctions.get_A(HorizontalAngles(HorizontalAngleIndex), VerticalAngles(VerticalAngleIndex))


                ' The first checked unit item wins. The ft² variants multiply by 10.7639111056,
                ' the number of square feet in a square metre. The per-klm variants scale by
                ' REL_TotalFlux / 1000. If no unit item is checked, the divisor keeps the value
                ' from the previous cell.
                If LuminanceTable.tsmi_valueIn_cdklmft2_LuminanceTable.Checked Then
                    Luminance = (REL_TotalFlux / 1000) * A * 10.7639111056
                ElseIf LuminanceTable.tsmi_valueIn_cdm2_LuminanceTable.Checked Then
                    Luminance = A
                ElseIf LuminanceTable.tsmi_valueIn_cdft2_LuminanceTable.Checked Then
                    Luminance = A * 10.7639111056
                ElseIf LuminanceTable.tsmi_valueIn_cdklmm2_LuminanceTable.Checked Then
                    Luminance = (REL_TotalFlux / 1000) * A
                End If

                ' Rounding to six decimals makes a vanishingly small divisor count as exactly
                ' zero, so 0 is written instead of dividing. Example: A = 0.05 and REL_TotalFlux =
                ' 1000 in cd/klm·m² mode give a divisor of 0.05, so 200 cd with multiplier 1
                ' becomes 200 / 0.05 = 4000.
                Luminance = Math.Round(Luminance, 6)

                If Luminance = 0 Then LuminanceTable.dgv_LuminanceTable.Rows(VerticalAngleIndex + 1).Cells(HorizontalAngleIndex + 1).Value = 0

                ' A negative divisor matches neither test, so that cell is left as it was.
                If Luminance > 0 Then
                    LuminanceTable.dgv_LuminanceTable.Rows(VerticalAngleIndex + 1).Cells(HorizontalAngleIndex + 1).Value = Math.Round(((GlobalVariables.IntensityTable(HorizontalAngleIndex, VerticalAngleIndex) * CandellaMultiplier) / Luminance), 0)
                End If
            Next VerticalAngleIndex
        Next HorizontalAngleIndex

        DistributionFunctions.Dispose()

    End Sub

    ''' <summary>
    ''' Same computation as the default table, but the grid size and labels follow Symmetrized_V and
    ''' Symmetrized_H, and get_A receives the symmetrized angles. Intensities are read from
    ''' Symmetrized_IntDistrTable at the same index pair.
    ''' </summary>
    Private Sub get_advanced_luminance_table()

        Dim DistributionFunctions As DistributionFunctions = New DistributionFunctions

        LuminanceTable.dgv_LuminanceTable.RowCount = Symmetrized_V.Length + 1
        LuminanceTable.dgv_LuminanceTable.ColumnCount = Symmetrized_H.Length + 1


        Dim A As Double
        Dim Luminance As Double


        For i As Integer = 0 To Symmetrized_V.Length - 1
            LuminanceTable.dgv_LuminanceTable.Rows(i + 1).Cells(0).Value = Symmetrized_V(i).ToString & " °"
        Next i

        For i As Integer = 0 To Symmetrized_H.Length - 1
            LuminanceTable.dgv_LuminanceTable.Rows(0).Cells(i + 1).Value = "C" & Symmetrized_H(i).ToString
        Next i


        ' Unlike the default routine, A is not reset here; each cell assigns it from get_A before
        ' use.
        Luminance = 0


        For HorizontalAngleIndex = 0 To Symmetrized_H.Length - 1
            For VerticalAngleIndex = 0 To Symmetrized_V.Length - 1

                DistributionFunctions.A_base = Abase
                DistributionFunctions.A_side = Aside
                DistributionFunctions.A_end = Aend

                A = DistributionFunctions.get_A(Symmetrized_H(HorizontalAngleIndex), Symmetrized_V(VerticalAngleIndex))


                If LuminanceTable.tsmi_valueIn_cdklmft2_LuminanceTable.Checked Then
                    Luminance = (REL_TotalFlux / 1000) * A * 10.7639111056
                ElseIf LuminanceTable.tsmi_valueIn_cdm2_LuminanceTable.Checked Then
                    Luminance = A
                ElseIf LuminanceTable.tsmi_valueIn_cdft2_LuminanceTable.Checked Then
                    Luminance = A * 10.7639111056
                ElseIf LuminanceTable.tsmi_valueIn_cdklmm2_LuminanceTable.Checked Then
                    Luminance = (REL_TotalFlux / 1000) * A
                End If

                Luminance = Math.Round(Luminance, 6)

                ' Zero and negative divisors are handled as in the default table: zero writes 0,
                ' negative leaves the cell untouched.
                If Luminance = 0 Then LuminanceTable.dgv_LuminanceTable.Rows(VerticalAngleIndex + 1).Cells(HorizontalAngleIndex + 1).Value = 0

                If Luminance > 0 Then
                    LuminanceTable.dgv_LuminanceTable.Rows(VerticalAngleIndex + 1).Cells(HorizontalAngleIndex + 1).Value = Math.Round(((Symmetrized_IntDistrTable(HorizontalAngleIndex, VerticalAngleIndex) * CandellaMultiplier) / Luminance), 0)
                End If
            Next VerticalAngleIndex
        Next HorizontalAngleIndex

        DistributionFunctions.Dispose()

    End Sub

#End Region

#Region "TOOLSTRIP ZONAL LUMENS TABLE"

    ''' <summary>
    ''' One handler serves four menu entries. It requires a full licence and replaces a window the
    ''' user has closed, because a closed form is disposed and cannot be shown again. It fills and
    ''' shows the window only when a file is loaded.
    ''' </summary>
    Private Sub ZonalLumensTable(sender As Object, e As EventArgs) Handles tsmi_Lamp_ZonalLumens.Click, tsmi_Indoor_ZonalLumens.Click, tsmi_Outdoor_ZonalLumens.Click, tsmi_Flood_ZonalLumens.Click

        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        'Create new window if user close the window.
        If ZonalLumensTableWindow.IsDisposed Then
            ZonalLumensTableWindow = New libevaluation.ZonalLumensTable()
        End If

        If Is_There_File_Succesfully_Loaded() Then

            ' Menu events are wired and the table is built before Show, so the window appears
            ' already filled.
            Set_Events_For_ZonalLumensTable()
            Set_DefaultParameters_For_ZonalLumensTable()

            ZonalLumensTableWindow.Show()
        Else
            ThereIsNoLoadedFile()
        End If
    End Sub

    ''' <summary>
    ''' The lambdas route the window's menu clicks back to Main's methods, so every view switch,
    ''' refresh and export acts on Main's global photometric data and on whatever window the field
    ''' holds at that moment.
    ''' </summary>
    Private Sub Set_Events_For_ZonalLumensTable()
        Static handlersTarget As Object
        If handlersTarget Is ZonalLumensTableWindow Then Exit Sub
        handlersTarget = ZonalLumensTableWindow

        With ZonalLumensTableWindow

            AddHandler .tsmiDefaultTable.Click, Sub() DefaultZonalTable_ClickEvents()
            AddHandler .tsmiAdvancedTable.Click, Sub() AdvancedZonalTable_ClickEvents()
            AddHandler .RefreshZonalLumensTable.Click, Sub() RefreshZonalTable_ClickEvents()

            AddHandler .tsmiToClipboard.Click, Sub() ZonalLumensTable_Export_To_Clipboard()
            AddHandler .tsmiToCSV.Click, Sub() ZonalLumensTable_Export_To_CSVfile()
            AddHandler .tsmiToTXT.Click, Sub() ZonalLumensTable_Export_To_TXTfile()

            AddHandler .tsmiProperties.Click, Sub() ZonalLumensTableForm_Properties_ClickEvent()

        End With

    End Sub

    ''' <summary>
    ''' Copies the stored view choice into the two menu items and builds the matching table. If both
    ''' stored flags are true, the ElseIf makes the default table win; if neither is true, the grid
    ''' stays empty.
    ''' </summary>
    Private Sub Set_DefaultParameters_For_ZonalLumensTable()

        With ZonalLumensTableWindow

            .tsmiDefaultTable.Checked = ZonalLumensTable_TableView_Default
            .tsmiAdvancedTable.Checked = ZonalLumensTable_TableView_Advanced

            ' HTTOP is used as the X coordinate and the top edge is fixed at 92.
            .ZonalLumensTable_DGV.Location = New Point(HTTOP, 92)

            If .tsmiDefaultTable.Checked Then
                CreateDefaultZonalLumensTable()
            ElseIf .tsmiAdvancedTable.Checked Then
                CreateAdvancedZonalLumensTable()
            End If

        End With

    End Sub

    ''' <summary>
    ''' Builds the one-line header above the grid. The filename always appears, "Unit: lm" only in
    ''' the advanced view, and the multiplier only when it differs from 1, labelled by file format.
    ''' Example: an LDT file with multiplier 1.23456 adds "Conversion factor: 1.235". Formats other
    ''' than ".IES" and ".LDT" get no multiplier text.
    ''' </summary>
    Private Sub Set_ZonalLumensTable_File_Informations()

        Dim FileInformations As String = ""

        FileInformations = FileInformations & "Filename: " & GlobalVariables.Filename

        If ZonalLumensTableWindow.tsmiAdvancedTable.Checked Then
            FileInformations = FileInformations & "            "
            FileInformations = FileInformations & "Unit: " & "lm"
        End If

        If CandellaMultiplier <> 1 Then

            Select Case GlobalVariables.FileFormat

                Case ".IES"

                    FileInformations = FileInformations & "            "
                    FileInformations = FileInformations & "Candela multiplier: " & Math.Round(GlobalVariables.CandellaMultiplier, 3).ToString

                Case ".LDT"

                    FileInformations = FileInformations & "            "
                    FileInformations = FileInformations & "Conversion factor: " & Math.Round(GlobalVariables.CandellaMultiplier, 3).ToString

            End Select

        End If

        ZonalLumensTableWindow.lbl_FileInformations.Text = FileInformations

    End Sub

    ''' <summary>
    ''' Builds the per-angle summary. Row 0 holds column titles and row v+1 holds Symmetrized_V(v).
    ''' The columns hold min, max and mean intensity across C-planes, zonal lumens, the running
    ''' total in lumens, that total as a percentage of ABS_TotalFlux, and that total as a percentage
    ''' of the lamp flux. Rows made redundant by symmetry are dropped at the end.
    ''' </summary>
    Private Sub CreateDefaultZonalLumensTable()

        Dim ZonalLumensTable As DataGridView = ZonalLumensTableWindow.ZonalLumensTable_DGV

        Dim Array_ZonalLumensTable(-1, -1) As Double
        Dim PhotometricCoordinates As String = "C"
        Dim PhotometricCoordinates_V As String = "γ"
        Dim AbsoluteTotalLumen As Double = 0

        Dim ZonalLumensTableFunc As New Calculation

        ' The header label is written first, so it reflects the view items as they are checked at
        ' the moment of the build.
        Set_ZonalLumensTable_File_Informations()

        ZonalLumensTableFunc.O_HType = Original_HType
        ZonalLumensTableFunc.O_VType = Original_VType

        ZonalLumensTableFunc.O_HorizontalAngles = Symmetrized_H
        ZonalLumensTableFunc.O_VerticalAngles = Symmetrized_V

        ZonalLumensTableFunc.O_IntDistr = Symmetrized_IntDistrTable

        ZonalLumensTableFunc.O_CandelaMultiplier = CandellaMultiplier

        ' The default view sets the full 0–360 horizontal and 0–180 vertical range. The advanced
        ' routine leaves these at whatever Calculation already holds.
        ZonalLumensTableFunc.Set_Start_HorizontalAngleIndex = 0
        ZonalLumensTableFunc.Set_End_HorizontalAngleIndex = 360

        ZonalLumensTableFunc.Set_Start_VerticalAngleIndex = 0
        ZonalLumensTableFunc.Set_End_VerticalAngleIndex = 180

        ' Both views use the same band array; this view collapses it per vertical index further
        ' down.
        Array_ZonalLumensTable = ZonalLumensTableFunc.CalculateZonalLumens_ForAdvancedTable
        AbsoluteTotalLumen = ABS_TotalFlux

        ZonalLumensTable.Rows.Clear()
        ZonalLumensTable.RowCount = Symmetrized_V.Length + 1
        ' Column 0 for the angle plus seven value columns.
        ZonalLumensTable.ColumnCount = 8

        ZonalLumensTable.Rows(0).Cells(1).Value = "Imin" & vbCrLf & "[cd]"
        ZonalLumensTable.Rows(0).Cells(2).Value = "Imax" & vbCrLf & "[cd]"
        ZonalLumensTable.Rows(0).Cells(3).Value = "Iavg" & vbCrLf & "[cd]"
        ZonalLumensTable.Rows(0).Cells(4).Value = "Zonal Lumen" & vbCrLf & "[lm]"
        ZonalLumensTable.Rows(0).Cells(5).Value = "Total Lumen" & vbCrLf & "[lm]"
        ZonalLumensTable.Rows(0).Cells(6).Value = "Total Lumen" & vbCrLf & "[%]"
        ZonalLumensTable.Rows(0).Cells(7).Value = "LOR" & vbCrLf & "[%]"

        ' Only the vertical symbol is used in this view. For a photometric type not listed, the
        ' initial "γ" remains.
        Select Case TypeOfPhotometric

            Case TypePhotometric.GONIOMETER
                PhotometricCoordinates = "C"
                PhotometricCoordinates_V = "γ"

            Case TypePhotometric.TYPE_B
                PhotometricCoordinates = "H"
                PhotometricCoordinates_V = "V"

            Case TypePhotometric.TYPE_C
                PhotometricCoordinates = "X"
                PhotometricCoordinates_V = "Y"

        End Select

        ZonalLumensTable.Rows(0).Cells(0).Value = PhotometricCoordinates_V.ToString.Trim

        For RowIndex = 0 To ZonalLumensTableFunc.O_VerticalAngles.Length - 1
            ZonalLumensTable.Rows(RowIndex + 1).Cells(0).Value = ZonalLumensTableFunc.O_VerticalAngles(RowIndex).ToString & " °"
        Next

        Dim Imin As Double = 0

        ' The inner loops for Imin, Imax and Iavg stop at Length - 2, so the last horizontal
        ' column of Symmetrized_IntDistrTable is not included in these three columns.
        For VerticalAngleIndex As Integer = 0 To Symmetrized_V.Length - 1

            ' Seeded with the first C-plane, so any later value, including zero, can replace it
            ' through the >= test.
            Imin = Symmetrized_IntDistrTable(0, VerticalAngleIndex)

            For HorizontalAngleIndex As Integer = 0 To Symmetrized_H.Length - 2
                If Imin >= Symmetrized_IntDistrTable(HorizontalAngleIndex, VerticalAngleIndex) Then
                    Imin = Symmetrized_IntDistrTable(HorizontalAngleIndex, VerticalAngleIndex)
                End If
            Next

            ZonalLumensTable.Rows(VerticalAngleIndex + 1).Cells(1).Value = Math.Round(Imin, 2).ToString
        Next

        Dim Imax As Double = 0

        For VerticalAngleIndex As Integer = 0 To Symmetrized_V.Length - 1

            Imax = Symmetrized_IntDistrTable(0, VerticalAngleIndex)

            For HorizontalAngleIndex As Integer = 0 To Symmetrized_H.Length - 2

                If Imax <= Symmetrized_IntDistrTable(HorizontalAngleIndex, VerticalAngleIndex) Then
                    Imax = Symmetrized_IntDistrTable(HorizontalAngleIndex, VerticalAngleIndex)
                End If
            Next

            ZonalLumensTable.Rows(VerticalAngleIndex + 1).Cells(2).Value = Math.Round(Imax, 2).ToString
        Next

        Dim Iavg As Double = 0

        For VerticalAngleIndex As Integer = 0 To Symmetrized_V.Length - 1

            For HorizontalAngleIndex As Integer = 0 To Symmetrized_H.Length - 2
                Iavg = Iavg + Symmetrized_IntDistrTable(HorizontalAngleIndex, VerticalAngleIndex)
            Next

            ' The divisor Length - 1 equals the number of columns the loop adds. For example,
            ' summed values 100, 120 and 140 give Iavg 120. The sum is reset after each row.
            ZonalLumensTable.Rows(VerticalAngleIndex + 1).Cells(3).Value = Math.Round(Iavg / (Symmetrized_H.Length - 1), 2).ToString

            Iavg = 0

        Next

        Dim ZonalLumen As Double = 0.0

        ' The band array is summed across its first dimension for each index of its second, so row
        ' v+1 shows the flux of all C-planes at that index. For example, band values 1.2, 0.8 and
        ' 1.0 give 3.0. The second dimension's upper bound must not exceed Symmetrized_V.Length -
        ' 1, or the row index would run past the grid.
        For VerticalAngleIndex As Integer = 0 To Array_ZonalLumensTable.GetUpperBound(1)
            For HorizontalAngleIndex = 0 To Array_ZonalLumensTable.GetUpperBound(0)
                ZonalLumen = ZonalLumen + Array_ZonalLumensTable(HorizontalAngleIndex, VerticalAngleIndex)
            Next
            ZonalLumensTable.Rows(VerticalAngleIndex + 1).Cells(4).Value = Math.Round(ZonalLumen, 2).ToString

            ZonalLumen = 0
        Next

        Dim TotalLumen As Double = 0

        'Initialize the firs zero from zonal total lumen
        ZonalLumensTable.Rows(1).Cells(5).Value = 0.0

        'Countinau from first total ( 0+0 = 0 )
        For VerticalAngleIndex = 2 To ZonalLumensTable.RowCount - 1
            ' Cells hold rounded text, so each step parses the previous running total and the
            ' current zonal value and adds them. Row 1 is set to 0 and its own zonal cell is never
            ' added. For example, zonal values 0, 12.5 and 30 give totals 0, 12.5 and 42.5.
            TotalLumen = Double.Parse(ZonalLumensTable.Rows(VerticalAngleIndex - 1).Cells(5).Value) + Double.Parse(ZonalLumensTable.Rows(VerticalAngleIndex).Cells(4).Value)
            ZonalLumensTable.Rows(VerticalAngleIndex).Cells(5).Value = Math.Round(TotalLumen, 2).ToString
        Next


        For VerticalAngleIndex As Integer = 1 To ZonalLumensTable.RowCount - 1

            ' The running-total cell is converted back to a number by late binding. For example,
            ' 42.5 lm against an absolute total of 850 lm gives 5.
            ZonalLumensTable.Rows(VerticalAngleIndex).Cells(6).Value = Math.Round((ZonalLumensTable.Rows(VerticalAngleIndex).Cells(5).Value / AbsoluteTotalLumen) * 100, 2).ToString

        Next

        'Check file type for unit of total lmens
        Dim TotalLumen_If_MultipleLamp As Double = AbsoluteTotalLumen
        'Lumen per lamp values is sett for IES
        If LumensPerLamp <> -1 Then
            TotalLumen_If_MultipleLamp = REL_TotalFlux
        Else
            'If file is LDT, then summarized the all CCS
            TotalLumen_If_MultipleLamp = ABS_TotalFlux
        End If

        For VerticalAngleIndex As Integer = 1 To ZonalLumensTable.RowCount - 1

            ' Same ratio against the lamp flux chosen above. For example, 42.5 lm against
            ' REL_TotalFlux 1000 gives 4.25.
            ZonalLumensTable.Rows(VerticalAngleIndex).Cells(7).Value = Math.Round((ZonalLumensTable.Rows(VerticalAngleIndex).Cells(5).Value / TotalLumen_If_MultipleLamp) * 100, 2).ToString

        Next

        ' Styling runs before the row deletion, so heights and widths are applied while all rows
        ' exist. The 60 px title row fits the two-line headers.
        Set_Style_ForDefaultZonalLumensTable()

        'Delete the not necessary rows from the table by symmetry
        Delete_NotNecessary_Rows_FromTheDefaultZonalTable()

    End Sub

    ''' <summary>
    ''' Builds a band grid. Row 0 carries C-plane intervals such as "C0-15", column 0 carries
    ''' vertical intervals such as "0° - 5°", and each cell holds one band's flux rounded to four
    ''' decimals. N angles bound N - 1 bands, which with one label row or column gives
    ''' Symmetrized_V.Length rows and Symmetrized_H.Length columns.
    ''' </summary>
    Private Sub CreateAdvancedZonalLumensTable()

        With ZonalLumensTableWindow

            Dim Array_ZonalLumensTable(-1, -1) As Double
            Dim PhotometricCoordinates As String = "C"
            Dim PhotometricCoordinates_V As String = "γ"

            Dim ZonalLumensTableFunc As New Calculation

            Set_ZonalLumensTable_File_Informations()

            ZonalLumensTableFunc.O_HType = Original_HType
            ZonalLumensTableFunc.O_VType = Original_VType

            ZonalLumensTableFunc.O_HorizontalAngles = Symmetrized_H
            ZonalLumensTableFunc.O_VerticalAngles = Symmetrized_V

            ZonalLumensTableFunc.O_IntDistr = Symmetrized_IntDistrTable

            ZonalLumensTableFunc.O_CandelaMultiplier = CandellaMultiplier

            .ZonalLumensTable_DGV.Rows.Clear()
            .ZonalLumensTable_DGV.RowCount = Symmetrized_V.Length
            .ZonalLumensTable_DGV.ColumnCount = Symmetrized_H.Length

            Array_ZonalLumensTable = ZonalLumensTableFunc.CalculateZonalLumens_ForAdvancedTable

            Select Case TypeOfPhotometric

                Case TypePhotometric.GONIOMETER
                    PhotometricCoordinates = "C"
                    PhotometricCoordinates_V = "γ"

                Case TypePhotometric.TYPE_B
                    PhotometricCoordinates = "H"
                    PhotometricCoordinates_V = "V"

                Case TypePhotometric.TYPE_C
                    PhotometricCoordinates = "X"
                    PhotometricCoordinates_V = "Y"

            End Select

            ' The top-left cell shows the vertical symbol, and the horizontal labels are prefixed
            ' with the letter chosen for the photometric type.
            .ZonalLumensTable_DGV.Rows(0).Cells(0).Value = PhotometricCoordinates_V.ToString

            For ColumIndex = 1 To ZonalLumensTableFunc.O_HorizontalAngles.Length - 1
                .ZonalLumensTable_DGV.Rows(0).Cells(ColumIndex).Value = PhotometricCoordinates.ToString & ZonalLumensTableFunc.O_HorizontalAngles(ColumIndex - 1).ToString & "-" & ZonalLumensTableFunc.O_HorizontalAngles(ColumIndex).ToString
            Next

            For RowIndex = 1 To ZonalLumensTableFunc.O_VerticalAngles.Length - 1
                .ZonalLumensTable_DGV.Rows(RowIndex).Cells(0).Value = ZonalLumensTableFunc.O_VerticalAngles(RowIndex - 1).ToString & "° - " & ZonalLumensTableFunc.O_VerticalAngles(RowIndex).ToString & "°"
            Next

            ' The loops start at 1, so the label row and column are never overwritten and index 0
            ' of the band array is not displayed. Array element (c, r) goes to grid row r, column
            ' c.
            For ColIndex As Integer = 1 To Array_ZonalLumensTable.GetUpperBound(0)
                For RowIndex As Integer = 1 To Array_ZonalLumensTable.GetUpperBound(1)
                    .ZonalLumensTable_DGV.Rows(RowIndex).Cells(ColIndex).Value = Math.Round(Array_ZonalLumensTable(ColIndex, RowIndex), 4).ToString
                Next
            Next

            ' Styling precedes the symmetry deletion here too, so every row receives the 30 px
            ' height.
            Set_Style_ForAdvancedZonalLumensTable()

            'Delete the not necessary rows from the table by symmetry
            Delete_NotNecessary_Rows_FromTheAdvancedZonalTable()

        End With

    End Sub

    ' Delete the rows from the table in symmetrical cases
    Private Sub Delete_NotNecessary_Rows_FromTheDefaultZonalTable()

        ' In the default grid, row r shows Symmetrized_V(r - 1) below one label row. TWOQUANTRANTS
        ' and LOWER_QUATRANTS remove nothing, and any other Original_VType also leaves the grid
        ' whole.
        Dim ZonalLumensTable As DataGridView = ZonalLumensTableWindow.ZonalLumensTable_DGV

        Dim Q1and2V As Integer = 0
        Dim Q1_4V As Integer = 0

        Select Case Original_VType

            'For two side symmetric cases
            Case LuminaryOperation.LuminaryTypesAroundAxis.FOURQUATRANTS

                ' VB's / yields a Double that is rounded half-to-even on assignment. With 37
                ' angles (0–180 in 5° steps), Q1and2V = 38 / 2 + 1 = 20, and rows 37 down to 20
                ' are removed, leaving 0° to 90°. Deleting from the bottom keeps the lower indices
                ' valid while rows disappear.
                Q1and2V = ((Symmetrized_V.Length + 1) / 2) + 1
                Q1_4V = Symmetrized_V.Length

                For Row = Q1_4V To Q1and2V Step -1
                    ZonalLumensTable.Rows.RemoveAt(Row)
                Next

                'For one side symmetric cases
            Case LuminaryOperation.LuminaryTypesAroundAxis.TWOQUANTRANTS

                'For two side symmetric cases
            Case LuminaryOperation.LuminaryTypesAroundAxis.UPPER_QUATRANTS

                ' With 37 angles, Q1_4V = 18, so row 1 is removed 18 times. Each removal shifts
                ' the next row up, and the table is left starting at 90°.
                Q1and2V = 1
                Q1_4V = ((Symmetrized_V.Length + 1) / 2) - 1

                For Row = Q1and2V To Q1_4V
                    ZonalLumensTable.Rows.RemoveAt(Q1and2V)
                Next

                'For one side symmetric cases
            Case LuminaryOperation.LuminaryTypesAroundAxis.LOWER_QUATRANTS

        End Select

    End Sub

    ' Delete the rows from the table in symmetrical cases
    Private Sub Delete_NotNecessary_Rows_FromTheAdvancedZonalTable()

        ' In the advanced grid, row r shows the band from V(r - 1) to V(r), so the cut points sit
        ' one row lower than in the default grid.
        Dim ZonalLumensTable As DataGridView = ZonalLumensTableWindow.ZonalLumensTable_DGV

        Dim Q1and2V As Integer = 0
        Dim Q1_4V As Integer = 0

        Select Case Original_VType

            'For two side symmetric cases
            Case LuminaryOperation.LuminaryTypesAroundAxis.FOURQUATRANTS

                ' With 37 angles, Q1and2V = 19 and rows 36 down to 19 go, leaving bands up to
                ' 85°–90°.
                Q1and2V = ((Symmetrized_V.Length + 1) / 2)
                Q1_4V = Symmetrized_V.Length - 1

                For Row = Q1_4V To Q1and2V Step -1
                    ZonalLumensTable.Rows.RemoveAt(Row)
                Next

                'For one side symmetric cases
            Case LuminaryOperation.LuminaryTypesAroundAxis.TWOQUANTRANTS

                'For two side symmetric cases
            Case LuminaryOperation.LuminaryTypesAroundAxis.UPPER_QUATRANTS

                ' With 37 angles, row 1 is removed 18 times, so the first remaining band is
                ' 90°–95°.
                Q1and2V = 1
                Q1_4V = ((Symmetrized_V.Length + 1) / 2) - 1

                For Row = Q1and2V To Q1_4V
                    ZonalLumensTable.Rows.RemoveAt(Q1and2V)
                Next

                'For one side symmetric cases
            Case LuminaryOperation.LuminaryTypesAroundAxis.LOWER_QUATRANTS

        End Select

    End Sub

    ''' <summary>
    ''' Requires row 0 and column 0 to exist. The title row is 60 px tall, data rows 20 px, and
    ''' every column is 80 px wide.
    ''' </summary>
    Private Sub Set_Style_ForDefaultZonalLumensTable()

        With ZonalLumensTableWindow.ZonalLumensTable_DGV

            .BackgroundColor = SystemColors.Control
            .BorderStyle = BorderStyle.None

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .ColumnHeadersVisible = False

            .Rows(0).Height = 60

            .RowHeadersVisible = False

            .AllowUserToResizeRows = False

            .AllowUserToAddRows = False

            .AllowUserToDeleteRows = False

            .AllowUserToResizeColumns = False

            .AllowUserToOrderColumns = False

            .Rows(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)

            .Rows(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .MultiSelect = False

            .ReadOnly = True

            .DefaultCellStyle.WrapMode = DataGridViewTriState.True

            .Rows(0).Frozen = True
            .Columns(0).Frozen = True

            For row = 1 To .RowCount - 1
                .Rows(row).Height = 20
            Next

            For column = 0 To .ColumnCount - 1
                .Columns(column).Width = 80
            Next

        End With

    End Sub

    ''' <summary>
    ''' Every row, including the label row, is 30 px tall, and every column is 60 px wide, for the
    ''' narrower interval labels.
    ''' </summary>
    Private Sub Set_Style_ForAdvancedZonalLumensTable()

        With ZonalLumensTableWindow.ZonalLumensTable_DGV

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

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .MultiSelect = False

            .ReadOnly = True

            .DefaultCellStyle.WrapMode = DataGridViewTriState.True

            .Rows(0).Frozen = True
            .Columns(0).Frozen = True

            For row = 0 To .RowCount - 1
                .Rows(row).Height = 30
            Next

            For column = 0 To .ColumnCount - 1
                .Columns(column).Width = 60
            Next

        End With

    End Sub

    ''' <summary>
    ''' Makes the two view items mutually exclusive, then rebuilds through the refresh path.
    ''' </summary>
    Private Sub DefaultZonalTable_ClickEvents()

        ZonalLumensTableWindow.tsmiDefaultTable.Checked = True
        ZonalLumensTableWindow.tsmiAdvancedTable.Checked = False

        RefreshZonalTable_ClickEvents()

    End Sub

    ''' <summary>
    ''' Mirror of the default switch, so exactly one view item is checked before the rebuild.
    ''' </summary>
    Private Sub AdvancedZonalTable_ClickEvents()

        ZonalLumensTableWindow.tsmiDefaultTable.Checked = False
        ZonalLumensTableWindow.tsmiAdvancedTable.Checked = True

        RefreshZonalTable_ClickEvents()

    End Sub

    ''' <summary>
    ''' Clears the rows, writes a provisional label, then rebuilds. The Create methods call
    ''' Set_ZonalLumensTable_File_Informations, which replaces this label text. If neither view item
    ''' is checked, the grid is left empty.
    ''' </summary>
    Private Sub RefreshZonalTable_ClickEvents()

        With ZonalLumensTableWindow

            .ZonalLumensTable_DGV.Rows.Clear()

            .lbl_FileInformations.Text = "Current filename: " & GlobalVariables.Filename

            If CandellaMultiplier <> 1 Then
                .lbl_FileInformations.Text = .lbl_FileInformations.Text & "             "
                .lbl_FileInformations.Text = .lbl_FileInformations.Text & "Candela Multiplier: " & CandellaMultiplier.ToString
            End If

            If .tsmiDefaultTable.Checked Then
                CreateDefaultZonalLumensTable()
            ElseIf .tsmiAdvancedTable.Checked Then
                CreateAdvancedZonalLumensTable()
            End If

        End With

    End Sub

#End Region

#Region "TOOLSTRIP WINDOW EVENTS"

    ''' <summary>
    ''' Delegates to loadPropertiesForm, passing the table's name.
    ''' </summary>
    Private Sub ZonalLumensTableForm_Properties_ClickEvent()

        loadPropertiesForm("Zonal lumens table")

    End Sub

    '##################################################################################'
    '*** ZONAL LUMENS TABLE form events ***'
    '##################################################################################'
    Private Sub ZonalLumensTable_Export_To_Clipboard()

        ' The export checks the licence again on every click, independent of the check made when
        ' the window was opened.
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        ' Copies the grid as currently shown, after symmetry trimming and with the label row and
        ' column included.
        DataTableExport_To_ClipBoard(ZonalLumensTableWindow.ZonalLumensTable_DGV)

    End Sub

    Private Sub ZonalLumensTable_Export_To_CSVfile()

        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        ' Writes the same displayed grid to a file, passing the format "CSV".
        DataTableExport_Into_File(ZonalLumensTableWindow.ZonalLumensTable_DGV, "CSV")

    End Sub

#End Region

End Class
