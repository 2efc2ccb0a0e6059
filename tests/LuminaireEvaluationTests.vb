' Drives each evaluation window of the main form the way its menu handler does after the licence
' gate. A test opens sample files through Open, runs the handler's private setup steps by name in
' the handler's order, shows the form and reads grid cells or labels. Exports are checked through
' SaveAs, which clicks an export item and answers its Save dialog with a fresh temp file, so the
' written CSV, TXT or PNG can be read back. Messages from other windows are collected in Answered,
' which tests search for refusal texts. Every test closes the main window in Finally, so a failing
' assertion still closes it.
Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' Evaluation and Extension menus. Each window is built by the steps its menu
''' handler runs after the licence gate, on the sample files whose distribution is
''' I = 300·cos γ·(1 + 0.2·cos C) cd/klm below the horizon and 0 above it (1000 lm lamp, so about
''' 942 lm leave the luminaire); uplight.ies has light only above the horizon and no dimensions.
''' </summary>
Public Class LuminaireEvaluationTests

    ''' <summary>
    ''' Gives the diagram and table options their factory values (what the splash screen loads from
    ''' a new install's settings), then opens the files.
    ''' </summary>
    Private Shared Function Open(ParamArray files As String()) As Garremex.Main
        ' Resetting the options before the files load means rounding and table settings left over
        ' from an earlier test cannot change the numbers the assertions expect.
        Garremex.DefaultControls.RestoreProperties.RestoreAppAllProperties()
        Return MainWithFiles(files)
    End Function

    ''' <summary>
    ''' Clicks an export item and answers the Save dialog it opens with a new file of the given
    ''' extension, as a user types the name and presses Save; every other window is answered OK
    ''' and noted in Answered. Returns the file name.
    ''' </summary>
    Private Shared Function SaveAs(item As ToolStripItem, ext As String) As String
        ' The Guid gives every export its own file in the temp folder, so one export never
        ' overwrites another and a stale file from an earlier run cannot pass the assertion.
        Return AnswerFileDialog(Path.Combine(Path.GetTempPath(), "evalB-" & Guid.NewGuid().ToString("N") & ext), DialogResult.OK, AddressOf item.PerformClick)
    End Function

    <Fact>
    Public Sub CoefficientOfUtilizationTableGoesToClipboardCsvAndTxt()
        Dim main = Open("test.ldt")
        Try
            ' The steps run in the order the menu handler uses: handlers, layout and language
            ' first, then the default table, the calculation, the data table and finally its
            ' styling.
            CallSteps(main, "set_handlers_for_coeffutilization", "set_window_form_design_for_coeffutilization", "set_language_for_coeffutilization",
                "set_default_cu_datatable_for_coeffutilization", "get_cu_for_coeffutilization", "set_datatable_for_coeffutilization", "set_datatable_design_for_coeffutilization")
            Dim form = main.CoeffUtilization_FORM
            ' The form is shown before any grid cell is read.
            form.Show()
            ' All light goes down, so at RCR 0 with pcc 80 % CU = 1 / (1 - 0.8 · 0.2) = 1.19.
            Assert.Equal("1.19", form.dgv_CU.Rows(3).Cells(1).Value)
            ' The CSV and TXT exports both start a line with the row label "RCR = 0", followed by
            ' the same 1.19 as grid row 3, column 1; the CSV separates values with commas and the
            ' TXT with spaces.
            Assert.Contains("RCR = 0,1.19,", File.ReadAllText(SaveAs(form.tsmi_csv_export, ".csv")))
            Assert.Contains("RCR = 0 1.19 ", File.ReadAllText(SaveAs(form.tsmi_txt_export, ".txt")))
            ' The clipboard item goes through the same helper, but the returned name is not used;
            ' only the clipboard text is checked.
            SaveAs(form.tsmi_clipboard_export, "")
            Assert.Contains("1.19", Clipboard.GetText())
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CoefficientOfUtilizationOfUplightOnlyDataHasNumbers()
        ' uplight.ies with 0 cd at γ 90: all light goes up.
        Dim copy = Path.Combine(Path.GetTempPath(), "uplight-" & Guid.NewGuid().ToString("N") & ".ies")
        ' The edited copy goes to a new temp file, so the shared uplight.ies sample stays
        ' unchanged for the other tests.
        File.WriteAllText(copy, File.ReadAllText(Path.Combine(DataDir, "uplight.ies")).Replace("100 200 300", "0 200 300"))
        Dim main = Open(copy)
        Try
            CallSteps(main, "set_handlers_for_coeffutilization", "set_window_form_design_for_coeffutilization", "set_language_for_coeffutilization",
                "set_default_cu_datatable_for_coeffutilization", "get_cu_for_coeffutilization", "set_datatable_for_coeffutilization", "set_datatable_design_for_coeffutilization")
            Dim grid = main.CoeffUtilization_FORM.dgv_CU
            ' Rows from 3 and columns from 1 cover every data cell, leaving out the header rows
            ' and the label column. A zero downward flux must not show up as NaN in any of them.
            For r = 3 To grid.RowCount - 1
                For c = 1 To grid.ColumnCount - 1
                    Assert.NotEqual("NaN", CStr(grid.Rows(r).Cells(c).Value))
                Next
            Next
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub WallAndCeilingCavityExitanceTables()
        Dim main = Open("test.ies")
        Try
            CallSteps(main, "set_handlers_for_WEC", "set_window_form_design_for_WEC", "set_language_for_WEC", "set_default_WEC_datatable", "set_WEC_datatable_design", "get_result_for_WEC", "set_WEC_datatable",
                "set_handlers_for_CCEC", "set_window_form_design_for_CCEC", "set_language_for_CCEC", "set_default_CCEC_datatable", "set_CCEC_datatable_design", "get_result_for_CCEC", "set_CCEC_datatable")
            main.WEC_FORM.Show()
            main.CCEC_FORM.Show()
            Dim wec = main.WEC_FORM.dgv_WEC, ccec = main.CCEC_FORM.dgv_CCEC
            ' Grid row 3 is the RCR 0 row, where the wall value is shown as n.a while the ceiling
            ' cavity table still has a number. Row 4 holds the first computed wall value.
            Assert.Equal("n.a", wec.Rows(3).Cells(1).Value)
            Assert.Equal("0.494", wec.Rows(4).Cells(1).Value)
            Assert.Equal("n.a", wec.Rows(4).Cells(18).Value)
            ' No uplight: at RCR 0, CCEC = pcc · pf / (1 - pcc · pf) = 0.16 / 0.84 = 0.19.
            Assert.Equal("0.19", ccec.Rows(3).Cells(1).Value)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub WallExitanceRefusesUplightOnlyData()
        ' Both files are opened, with test.ies active, so the wall exitance window is built on
        ' data that has downlight.
        Dim main = Open("test.ies", "uplight.ies")
        Try
            CallSteps(main, "set_handlers_for_WEC", "set_window_form_design_for_WEC", "set_language_for_WEC", "set_default_WEC_datatable", "set_WEC_datatable_design", "get_result_for_WEC", "set_WEC_datatable")
            main.WEC_FORM.Show()
            ' Index 1 makes uplight.ies the active file while the window stays open. Refresh then
            ' recalculates on data with no downward light and raises the refusal message.
            CallPrivate(main, "openFileWithShowingChanges", 1)
            main.WEC_FORM.tsmi_Refresh.PerformClick()
            Assert.Contains(Answered, Function(a) a.Contains("does not have light in downward hemisphere"))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UgrTableAfterCie117AndCie190()
        Dim main = Open("test.ldt")
        Try
            Assert.True(CallPrivate(main, "check_dimensions_for_UGR"))
            CallSteps(main, "set_language_to_UGR", "set_windowstyle_to_UGR", "add_handlers_to_UGR", "set_UGR_datatable", "set_datatable_design_to_UGR", "calc_and_fill_UGR_table_with_data")
            Dim ugr = main.eval_UGR
            ugr.Show()
            ' Four header rows and 19 room sizes by ten reflectance columns.
            Assert.Equal(23, ugr.dgv_UGR.RowCount)
            ' Column 0 holds the room-size labels, and columns 1 to 10 hold one reflectance
            ' combination each. Row 22, the last row, is the largest room, 12H by 8H.
            Assert.Equal(11, ugr.dgv_UGR.ColumnCount)
            Assert.Equal("x=12H   y=8H", ugr.dgv_UGR.Rows(22).Cells(0).Value)
            Assert.Equal("14.5", ugr.dgv_UGR.Rows(4).Cells(1).Value)
            ' Choosing the CIE 190:2010 parameter set and pressing recalculate refills the same
            ' table, so the first value changes from 14.5 to 13 and the note label names the
            ' chosen standard.
            ugr.cbx_std_parameters.SelectedIndex = ugr.cbx_std_parameters.FindStringExact("CIE 190:2010")
            ugr.btn_std_reCalculate.PerformClick()
            Assert.Equal("Calculation is based on CIE 190:2010 parameters.", ugr.lbl_calculation_basedOn.Text)
            Assert.Equal("13", ugr.dgv_UGR.Rows(4).Cells(1).Value)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UgrNeedsLuminaireDimensions()
        Dim main = Open("uplight.ies")
        Try
            Assert.False(CallPrivate(main, "check_dimensions_for_UGR"))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EN13201IntensityClassG6AndGlareClassD6()
        Dim main = Open("test.ldt")
        Try
            CallSteps(main, "set_handlers_for_EN13201", "set_window_form_design_for_EN13201", "set_language_for_EN13201", "set_default_datatable_for_EN13201", "set_datatable_design_for_EN13201", "get_result_for_EN13201")
            Dim f = main.EN13201_FORM
            f.Show()
            ' 300 · cos 70° · 1.2 = 123 cd/klm at 70°, 0 at 90° and above: G*6, at its 0 cd limit.
            Assert.EndsWith("= 123 cd/klm", f.lbl_maxRelInt_at_V70.Text)
            Assert.EndsWith("= G*6", f.lbl_intClass.Text)
            ' I85 = 31.3 cd over √(0.25 m² · cos 85°) gives 212 cd/m, within D6's 500.
            Assert.EndsWith("= 212 cd/m", f.lbl_glare_index.Text)
            Assert.EndsWith("= D6", f.lbl_glareClass.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EN13201WithoutLuminousAreaGivesNoGlareIndex()
        Dim main = Open("uplight.ies")
        Try
            ' Only the handlers, the default table and the calculation run here. The form is never
            ' shown or styled, yet the result labels are filled and can be read.
            CallSteps(main, "set_handlers_for_EN13201", "set_default_datatable_for_EN13201", "get_result_for_EN13201")
            Assert.EndsWith("= n.a", main.EN13201_FORM.lbl_intClass.Text)
            Assert.Contains("= n.a (", main.EN13201_FORM.lbl_glare_index.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub BugRatingWithLcsDiagramAndItsExport()
        Dim main = Open("test.ies")
        Try
            CallSteps(main, "set_BUGrating_language", "Add_LCSDiagram_Handlers", "Set_LCSDiagram_Style", "Set_Parameters_For_LCS_DataGridView", "set_LCS_defalt_calc_parameters",
                "FillLCSDataGridView", "Set_LCSDataGridview_Style", "Set_LCSDiagram_Parameters")
            Dim lcs = main.LCS_Evolution
            lcs.Show()
            ' BVH 12 lm and FVH 16 lm are above G0's 10 lm; BL 104 lm stays within B0's 110 lm.
            Assert.Equal("B0-U0-G1", lcs.LCS_BUGRating_Value.Text)
            ' Row 11, column 2 holds the total flux, the same 942 lm found in the comparison and
            ' zonal tests.
            Assert.Equal("942", lcs.LCS_DataGridView.Rows(11).Cells(2).Value)
            ' The exported PNG is opened inside Using, so the bitmap's file handle is released
            ' before the test ends.
            Using image As New Bitmap(SaveAs(lcs.ExportDiagram_SUBMENUITEM, ".png"))
                Assert.Equal(Color.Black.ToArgb(), image.GetPixel(275, 275).ToArgb())
            End Using
            ' On EU mounting the stronger C 0 half turns to the side, so both halves get BL 118 lm.
            lcs.tsmi_calc_acc_EU_mounting.PerformClick()
            ' Switching to EU mounting is enough to recalculate the rating; no refresh step is
            ' called.
            Assert.Equal("B1-U0-G1", lcs.LCS_BUGRating_Value.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RoadwayCoefficientOfUtilizationDiagram()
        Dim main = Open("test.ies")
        Try
            CallSteps(main, "Set_CU_Diagram_WindowStyle", "set_CU_diagram_language", "Set_Default_ClickEvents", "set_fileinformations_for_CU_table",
                "CU_Diagram_DefaultTable_Click", "Set_CUDiagram_Style", "Set_Parameters_For_CUDiagram")
            Dim cu = main.CU_Diagram
            cu.Show()
            Assert.Equal(527.24, cu.dgw_CU_datatable.Rows(1).Cells(1).Value)
            ' Row 7 reaches the full 942.47 lm output, so the default table's last roadway width
            ' collects all the light.
            Assert.Equal(942.47, cu.dgw_CU_datatable.Rows(7).Cells(1).Value)
            Assert.True(File.Exists(SaveAs(cu.CU_ExportDiagram, ".png")))
            cu.CU_Diagram_AdvancedTable.PerformClick()
            ' The advanced table has more rows. The first cell of row 26 is parsed and compared
            ' with 5.0 to six decimal places, so a formatting difference in that cell cannot fail
            ' the test.
            Assert.Equal(5.0, CDbl(cu.dgw_CU_datatable.Rows(26).Cells(0).Value), 6)
            Assert.Equal(49.49, cu.dgw_CU_datatable.Rows(26).Cells(1).Value)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RoadwayIsoluxDiagramAndItsExport()
        ' Two files are opened so the isolux window has entries for its file selector step.
        Dim main = Open("test.ldt", "test.ies")
        Try
            CallSteps(main, "setIsoluxDiagramFormDesign", "setIsoluxDiagramLanguage", "setIsoluxDiagramLuminaireMountingStd", "setIsoluxDiagramFileSelector",
                "calcRoadwayIsoluxDiagram", "setIsoluxDiagramClickEvents", "showIsoluxDiagramForm")
            Dim iso = main.form_IsoluxDiagram
            ' setIsoluxDiagramLuminaireMountingStd leaves the EU mounting item checked under the
            ' factory options Open restores.
            Assert.True(iso.tsmi_AccToEU.Checked)
            Assert.Equal(New Size(1100, 950), iso.pbx_IsoluxDiagram.Image.Size)
            ' The exported PNG has the same 1100 by 950 size as the picture box image, so the
            ' export keeps the diagram's full size.
            Using image As New Bitmap(SaveAs(iso.tsmi_ExportDiagram, ".png"))
                Assert.Equal(New Size(1100, 950), image.Size)
            End Using
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ComparationOfAllOpenedFiles()
        Dim main = Open("test.ldt", "test.ies")
        Try
            CallSteps(main, "add_comparation_button_event_handlers", "Set_ComparationTable_WindowStyle", "get_comparation_datatable", "set_comparation_datatable_default_style")
            main.ComparationTable.Show()
            ' The active file is reloaded while the comparison window is open, and the export must
            ' still hold a column for each of the two files.
            CallSteps(main, "Reload_Active_File")
            Dim csv = File.ReadAllLines(SaveAs(main.ComparationTable.ExportToCSVFile, ".csv"))
            Assert.Equal("Parameter,Unit \ Filename,test.ldt,test.ies,AVERAGE,STDEV,STDEV%,MAX,MIN,MAX-MIN", csv(0))
            Assert.Contains("Total flux,[lm],942,942,942,0,0,942,942,0", csv)
            ' The BUG rating is text, so AVERAGE, STDEV, STDEV%, MAX, MIN and MAX-MIN are all n.a
            ' for that row, while the numeric flux row gets 942, 0 and so on.
            Assert.Contains("BUG Rating,[1],B1-U0-G1,B0-U0-G1,n.a,n.a,n.a,n.a,n.a,n.a", csv)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ZonalLumenCalculator()
        Dim main = Open("test.ldt", "test.ies")
        Try
            CallSteps(main, "SetZonalLumenCalculatorStartValues", "SetZonalLumenCalculatorEvents", "SetZonalLumenCalculatorWindowStyle", "SetZonalLumenCalculatorLanguage", "ShowZonalLumenCalculatorWindow")
            Dim z = main.ZonalLumenCalculatorWindow
            ' 0° to 30°: 300 · π · sin² 30° = 235.6 lm; the rest of the 942.47 lm is 706.86 lm.
            z.cmbVEndPoint.Text = "30"
            z.btnCalculate.PerformClick()
            Assert.Equal("235.61 lm", z.lblCalculatedZonalLumen.Text)
            z.cbxInverseCalc.Checked = True
            z.btnCalculate.PerformClick()
            Assert.Equal("706.86 lm", z.lblCalculatedZonalLumen.Text)
            ' A refused angle order on another file leaves the shown file loaded.
            z.cbxFileSelector.SelectedItem = "test.ies"
            ' With the other file selected, a horizontal end point of 0 gives an angle order the
            ' calculator refuses. It shows INFORMATION_MESSAGE_1, hides the result label and
            ' leaves test.ldt as the loaded file.
            z.cmbHEndPoint.Text = "0"
            z.btnCalculate.PerformClick()
            Assert.Contains(Answered, Function(a) a.Contains(libcore.GlobalLanguage.INFORMATION_MESSAGE_1))
            Assert.False(z.lblCalculatedZonalLumen.Visible)
            Assert.Equal("test.ldt", libcore.GlobalVariables.Filename)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ConeLumenCalculator()
        Dim main = Open("test.ldt")
        Try
            CallSteps(main, "SetConeLumenCalculatorStartValues", "ConeLumenCalculatorEventHandlers", "ConeLumenCalculatorWindowStyle", "SetConeLumenCalculatorLanguage", "ShowConeLumenCalculatorWindow")
            Dim c = main.ConeLumenCalculatorWindow
            ' A 60° cone reaches 30° from the nadir.
            c.ConeAngle.Text = "60"
            c.btnCalculate.PerformClick()
            ' A 60 degree cone covers the 0 to 30 degree zone from the nadir, so it gives the same
            ' 235.61 lm as the zonal lumen test.
            Assert.Equal("235.61 lm", c.lblResult.Text)
        Finally
            main.Close()
        End Try
    End Sub

End Class
