Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' Evaluation menu, on cosine.ldt / cosine.ies: a rotationally symmetric
''' I = 1000·cos γ cd below the horizon (0 above) on a 0.5 m × 0.5 m luminous area. Its flux is
''' 1000·π lm, its half maximum lies at γ = 60° and its luminance is 1000 / 0.25 = 4000 cd/m² in
''' every direction below the horizon. Each window is built by the steps its menu handler runs
''' after the licence gate.
''' </summary>
Public Class LampEvaluationTests

    ''' <summary>Loads the settings as the splash screen does before Main, then opens the file.</summary>
    Private Shared Function Open(ParamArray files As String()) As Garremex.Main
        Garremex.DefaultControls.LoadProperties.LoadAppAllProperties()
        Return MainWithFiles(files)
    End Function

    ''' <summary>
    ''' Runs an export and answers the Save dialog it opens with a new file of the given extension,
    ''' as a user types the name and presses Save; other windows are answered OK. Returns the path.
    ''' </summary>
    Private Shared Function SaveAs(export As Action, ext As String) As String
        Return AnswerFileDialog(Path.Combine(Path.GetTempPath(), "evalA-" & Guid.NewGuid().ToString("N") & ext), DialogResult.OK, export)
    End Function

    ''' <summary>True when the image file holds any pixel that is not white.</summary>
    Private Shared Function HasDrawing(file As String) As Boolean
        Using b As New Bitmap(file)
            For x = 0 To b.Width - 1 Step 3
                For y = 0 To b.Height - 1 Step 3
                    Dim c = b.GetPixel(x, y)
                    If c.A > 0 AndAlso (c.R < 200 OrElse c.G < 200 OrElse c.B < 200) Then Return True
                Next
            Next
        End Using
        Return False
    End Function

    Private Shared Function Row(grid As DataGridView, label As String) As DataGridViewRow
        Return grid.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells(0).Value) = label)
    End Function

    <Fact>
    Public Sub ZonalLumensTableSumsTheSphereAndExportsIt()
        Dim main = Open("cosine.ldt")
        Try
            CallSteps(main, "Set_Events_For_ZonalLumensTable", "Set_DefaultParameters_For_ZonalLumensTable")
            Dim grid = main.ZonalLumensTableWindow.ZonalLumensTable_DGV
            ' Zone 0°–10° holds 1000·π·sin²10° = 94.7 lm; the running total at 90° is 1000·π.
            Assert.Equal(94.72, CDbl(Row(grid, "10 °").Cells(4).Value), 0.05)
            Assert.Equal(1000 * Math.PI, CDbl(Row(grid, "90 °").Cells(5).Value), 0.5)

            Dim csv = File.ReadAllLines(SaveAs(Sub() libcore.GlobalFunctions.DataTableExport_Into_File(grid, "CSV"), ".csv"))
            Assert.Contains(csv, Function(l) l.StartsWith("90 °,0,0,0,") AndAlso l.Contains(",3141."))
            Dim txt = File.ReadAllLines(SaveAs(Sub() libcore.GlobalFunctions.DataTableExport_Into_File(grid, "TXT"), ".txt"))
            Assert.Contains(txt, Function(l) l.StartsWith("90 ° 0 0 0 "))

            ' The advanced view splits each zone over the 24 C sectors.
            main.ZonalLumensTableWindow.tsmiAdvancedTable.PerformClick()
            Dim zone = Enumerable.Range(1, grid.ColumnCount - 1).Sum(Function(c) CDbl(grid.Rows(1).Cells(c).Value))
            Assert.Equal(94.72, zone, 0.05)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub IntensityTableIsOpenToAFreeUserButNotItsExports()
        Dim main = Open("cosine.ies")
        Try
            CallPrivate(main, "show_intDistrTable", main, EventArgs.Empty)
            Application.DoEvents()
            Dim grid = main.IntensityTable.IntensityTable_DGV
            Assert.True(main.IntensityTable.Visible)
            Assert.Equal("C0", grid.Rows(0).Cells(1).Value)
            Assert.Equal("500", Row(grid, "60 °").Cells(1).Value)

            main.IntensityTable.IntensityTable_ExportToCSVfile_btn.PerformClick()
            Assert.Contains(Answered, Function(a) a.Contains("You do not have right to use this function"))

            ' Behind the gate: the whole grid goes to the clipboard.
            libcore.GlobalFunctions.DataTableExport_To_ClipBoard(grid)
            Assert.Contains("60 °" & vbTab & "500", Clipboard.GetText())
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>uplight.ies: 100, 200 and 300 cd at γ 90, 135 and 180, so the minimum is the first cell.</summary>
    <Fact>
    Public Sub IntensityTableShowsAMinimumInItsFirstCell()
        Dim main = Open("uplight.ies")
        Try
            CallPrivate(main, "show_intDistrTable", main, EventArgs.Empty)
            Dim grid = main.IntensityTable.IntensityTable_DGV
            grid.ClearSelection()
            main.IntensityTable.ShowMininum_In_IntensityTable.PerformClick()
            Assert.True(grid.Rows(1).Cells(1).Selected)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LuminanceTableOfTheCosineIsConstantAndExportsFromItsMenu()
        Dim main = Open("cosine.ldt")
        Try
            CallPrivate(main, "showLuminanceTable")
            main.LuminanceTable.tsmi_valueIn_cdm2_LuminanceTable.PerformClick()
            Dim grid = main.LuminanceTable.dgv_LuminanceTable
            For Each g In {"0 °", "30 °", "60 °"}
                Assert.Equal("4000", Row(grid, g).Cells(1).Value.ToString)
            Next

            Dim csv = File.ReadAllText(SaveAs(AddressOf main.LuminanceTable.tsmi_toCSV.PerformClick, ".csv"))
            Assert.Contains("60 °,4000", csv)
            Dim txt = File.ReadAllText(SaveAs(AddressOf main.LuminanceTable.tsmi_toTXT.PerformClick, ".txt"))
            Assert.Contains("60 ° 4000", txt)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AdvancedLuminanceTableFillsTheSymmetrizedGrid()
        ' Quadrant symmetric, C 0 to 90 by 22.5 and γ 0 to 90 by 5: I = 1000·cos γ·(1 + sin γ·C / 180)
        ' on a 0.6 m × 1.2 m luminous area.
        Dim main = Open("quadrant.ies")
        Try
            CallPrivate(main, "showLuminanceTable")
            main.LuminanceTable.tsmi_valueIn_cdm2_LuminanceTable.PerformClick()
            main.LuminanceTable.tsmi_advancedTable.PerformClick()
            Dim grid = main.LuminanceTable.dgv_LuminanceTable
            Assert.Equal({38, 18}, {grid.RowCount, grid.ColumnCount})
            For Each r In Enumerable.Range(1, 19)
                Assert.All(Enumerable.Range(1, 17), Sub(c) Assert.NotNull(grid.Rows(r).Cells(c).Value))
            Next
            ' C292.5 mirrors C67.5: 950.7 cd / (0.72 m² · cos 40°) = 1724 cd/m².
            Dim col = Enumerable.Range(1, 17).First(Function(c) CStr(grid.Rows(0).Cells(c).Value) = "C292.5")
            Assert.Equal("1724", Row(grid, "40 °").Cells(col).Value.ToString)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LuminanceTableIsRefusedWithoutLuminousArea()
        Dim main = Open("noarea.ldt")
        Try
            CallPrivate(main, "showLuminanceTable")
            Application.DoEvents()
            Assert.Contains(Answered, Function(a) a.Contains("There are no dimensions."))
            Assert.False(main.LuminanceTable.Visible)
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>Read with a candela multiplier of 2, as a file that declares it.</summary>
    <Fact>
    Public Sub BeamAndFieldAnglesOfTheCosine()
        Dim main = Open("cosine.ies")
        Try
            libcore.GlobalVariables.CandellaMultiplier = 2
            CallSteps(main, "setBeamAndFieldAngleFormDesign", "setBeamAndFieldAngleClickEvents", "setBeamAndFieldAngleLanguage", "showBeamAndFieldAngleForm", "calcBeamAndFieldAngle")
            Dim form = main.form_BeamAndFieldAngles
            Dim until = DateTime.Now.AddSeconds(20)
            While Not form.lbl_FieldLumenValue.Text.EndsWith(" lm") AndAlso DateTime.Now < until
                Application.DoEvents()
            End While
            ' Half maximum at 60° gives a 120° beam; 10 % at about 84.3° gives the field.
            Assert.Equal("60° (Full: 120°)", form.lbl_BeamEllipseLongAxisValue.Text)
            Assert.Equal("120°", form.lbl_DeclaredBeamAngleValue.Text)
            Assert.StartsWith("84.", form.lbl_FieldEllipseShortAxisValue.Text)
            Assert.Equal("2000 cd", form.lbl_CentreBeamIntensityValue.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PolarDiagramIsDrawnAndExportedAsImage()
        Dim main = Open("cosine.ldt", "tools.ldt")
        ' Under the test host the colour settings read back empty (transparent), so the
        ' diagram starts from the default colours that Options › Restore sets.
        Garremex.DefaultControls.RestoreProperties.Restore_PolarDiagram_Properties()
        Try
            CallSteps(main, "SetAdvancedPolarDiagramFormLanguage", "SetAdvancedPolarDiagramFormStyle", "setAdvanvedPolarDiagramFormDefaultValues", "setAdvancedPolarDiagramFormHandlers", "getAdvancedPolarDiagram", "showAdvancedPolarDiagramForm")
            Assert.NotNull(main.form_AdvancedPolarDiagram.pbx_PolarDiagram.Image)
            Dim png = SaveAs(AddressOf main.form_AdvancedPolarDiagram.tsmi_Export.PerformClick, ".png")
            Assert.True(HasDrawing(png))
            ' Another file picked with user-defined half planes on lists that file's C-planes.
            main.form_AdvancedPolarDiagram.cbx_ShowUserDefinedHalfPlanes.Checked = True
            main.form_AdvancedPolarDiagram.cbx_FileSelector.SelectedItem = "tools.ldt"
            Assert.Equal(5, main.form_AdvancedPolarDiagram.cbx_DiagramLeftSide.Items.Count)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PolarPlot3DIsRenderedAndExportedAsImage()
        Dim main = Open("cosine.ldt")
        Try
            CallSteps(main, "setPolarPlotFormLanguage", "addPolarPlotEventHandlers", "addPolatPlotFormStyle", "setPolarPlotDefaultProperties", "addIntDistrTo3DPolarPlot", "showPolarPlotForm")
            Dim until = DateTime.Now.AddSeconds(1)
            While DateTime.Now < until
                Application.DoEvents()
            End While
            ' The label texture loads without a message box.
            Assert.Empty(Answered)
            ' Zooming keeps the field of view between 0 and π, where the projection is defined.
            Dim plot = main.PolarPlot3DWindow
            For k = 1 To 100
                plot.btn_ZoomIn.PerformClick()
            Next
            Assert.True(plot.nud_fov.Value > 0D)
            For k = 1 To 400
                plot.btn_ZoomOut.PerformClick()
            Next
            Assert.True(plot.nud_fov.Value <= CDec(Math.PI))
            Dim png = SaveAs(AddressOf main.PolarPlot3DWindow.tsmi_ExportDiagram.PerformClick, ".png")
            Assert.True(HasDrawing(png))
        Finally
            main.Close()
        End Try
    End Sub

End Class
