Imports Xunit

''' <summary>
''' MANAGER menu. Each test starts behind the licence gate: it opens the manager with
''' the code the menu handler runs after the gate, edits the form's controls, presses the button the
''' program wires to its save and reads back the new working version of the file.
''' </summary>
Public Class ManagersTests

    ''' <summary>The decoded text of the first saved working version, which the program now shows.</summary>
    Private Shared Function WorkingVersion() As String
        Assert.EndsWith("_V1.tmp", libcore.GlobalVariables.TempFilePath)
        Return libcore.Crypt.decode_file(libcore.GlobalVariables.TempFilePath)
    End Function

    ''' <summary>A keyword typed and confirmed with Enter is normalised, a deleted row goes.</summary>
    <Fact>
    Public Sub IesKeywordsAreSaved()
        Dim main = TestSupport.MainWithFiles("test.ies")
        Try
            Garremex.DefaultControls.LoadProperties.Load_KeywordsManager_Start_Properties()
            TestSupport.CallPrivate(main, "LoadParametersForKeywordsManager")
            Dim form = main.KeywordsManagerIESWindow
            Dim grid = form.dgvCurrentKeywords
            grid.Rows(0).Cells(1).Value = "T-002"
            grid.CurrentCell = grid.Rows(1).Cells(0)
            form.btnDelete.PerformClick()
            form.btnAdd.PerformClick()
            grid.CurrentCell = grid.Rows(grid.RowCount - 1).Cells(0)
            grid.BeginEdit(True)
            grid.EditingControl.Text = "near field"
            TestSupport.CallPrivate(form, "AppliedKeyWordsTable_PreviewKeyDown", grid.EditingControl, New PreviewKeyDownEventArgs(Keys.Enter))
            grid.EndEdit()
            Dim wait = Now.AddSeconds(1)
            While Now < wait
                Application.DoEvents()
            End While
            form.btnSave.PerformClick()

            Dim saved = WorkingVersion()
            Assert.Contains("[TEST] T-002", saved)
            Assert.DoesNotContain("[TESTLAB]", saved)
            Assert.Contains("[NEAR_FIELD]", saved)
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>The luminaire name and the type indicator chosen in the combo box.</summary>
    <Fact>
    Public Sub LdtLuminaireInformationIsSaved()
        Dim main = TestSupport.MainWithFiles("test.ldt")
        Try
            TestSupport.CallPrivate(main, "LoadParametersForKeywordsManager")
            Dim form = main.KeywordsManagerLDTWindow
            Assert.Equal("Test downlight", form.tbxLuminaireName.Text)
            form.tbxLuminaireName.Text = "Edited downlight"
            form.cbxTypeIndicator.SelectedIndex = 2
            form.btnSave.PerformClick()

            Dim lines = WorkingVersion().Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal("2", lines(1))
            Assert.Equal("Edited downlight", lines(8))
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>A circular luminous shape is written with negative width and length.</summary>
    <Fact>
    Public Sub IesDimensionsAreSaved()
        Dim main = TestSupport.MainWithFiles("test.ies")
        Try
            TestSupport.CallPrivate(main, "load_parameters_to_dimension_manager")
            Dim form = main.DimensionManagerForm_IES
            Assert.Equal("Rectangular", form.cmbLuminousShape.SelectedItem)
            form.cmbLuminousShape.SelectedItem = "Circular"
            form.NumericUpDown1.Value = 0.5D
            form.UnitsFeetRDB.Checked = True
            form.btnApply.PerformClick()

            Assert.Contains("1 1000 1 19 9 1 1 -0.5 -0.5 0", WorkingVersion())
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>A width of 0 marks a round luminaire in the form and is saved.</summary>
    <Fact>
    Public Sub LdtDimensionsAreSaved()
        Dim main = TestSupport.MainWithFiles("test.ldt")
        Try
            TestSupport.CallPrivate(main, "load_parameters_to_dimension_manager")
            Dim form = main.DimensionManagerForm_LDT
            Assert.Equal(600D, form.nud_WidthOfLuminare.Value)
            form.nud_WidthOfLuminare.Value = 0
            form.nud_HeightOfLuminare.Value = 95
            Assert.False(form.lbl_WidthOfLuminare.Enabled)
            form.Save_BTN.PerformClick()

            Dim lines = WorkingVersion().Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal({"600", "0", "95"}, lines.Skip(12).Take(3))
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Input watts, and absolute photometry saved as -1 lumens per lamp. The menu is chosen
    ''' twice while the window stays open; Apply still saves one version.
    ''' </summary>
    <Fact>
    Public Sub IesLampValuesAreSaved()
        Dim main = TestSupport.MainWithFiles("test.ies")
        Try
            TestSupport.CallPrivate(main, "load_parameters_to_lamp_manager")
            TestSupport.CallPrivate(main, "load_parameters_to_lamp_manager")
            Dim form = main.IES_LampManager
            Assert.Equal(1000D, form.LumenPerLampNUD.Value)
            form.InputWattsNUD.Value = 42
            form.RelativePhotometry_CBX.Checked = False
            form.ApplyBtn.PerformClick()

            Dim saved = WorkingVersion()
            Assert.Contains("1 -1 1 19 9", saved)
            Assert.Contains("1 1 42", saved)
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>The flux of the first lamp set, typed in its tab.</summary>
    <Fact>
    Public Sub LdtLampSetIsSaved()
        Dim main = TestSupport.MainWithFiles("test.ldt")
        Try
            TestSupport.CallPrivate(main, "load_parameters_to_lamp_manager")
            Dim form = main.LDT_LampManager
            Dim flux As NumericUpDown = form.TabControl1.TabPages(0).Controls("nudLumFluxOfLamp1")
            flux.Value = 1200
            form.Save_BTN.PerformClick()

            Dim lines = WorkingVersion().Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal({"1", "LED", "1200"}, lines.Skip(26).Take(3))
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>Opens the direct ratio manager the way tsmi_DirectRatios_Click does after the gate.</summary>
    Private Shared Function ShowDirectRatios(main As Garremex.Main) As libmanager.DirectRatios_FORM
        For Each name In {"add_handlers_for_direct_ratios_form", "set_windowstyle_for_direct_ratios_form",
                          "set_language_for_direct_ratios_form", "get_values_for_direct_ratios_form"}
            TestSupport.CallPrivate(main, name)
        Next
        main.DirectRatios_FORM.Show()
        Return main.DirectRatios_FORM
    End Function

    ''' <summary>LDT: Calculate fills k1..k10, an edited k1 is saved in the LDT ratios.</summary>
    <Fact>
    Public Sub LdtDirectRatiosAreCalculatedAndSaved()
        Dim main = TestSupport.MainWithFiles("test.ldt")
        Try
            Dim form = ShowDirectRatios(main)
            Assert.Equal(0.5D, form.nud_k1.Value)
            form.btn_Calculate.PerformClick()
            Assert.NotEqual(0.96D, form.nud_k10.Value)
            form.nud_k1.Value = 0.555D
            form.btn_Save.PerformClick()

            Dim lines = WorkingVersion().Split({vbCrLf}, StringSplitOptions.None)
            Assert.Equal("0.555", lines(32))
            Assert.Equal(CDbl(form.nud_k10.Value), Double.Parse(lines(41), Globalization.CultureInfo.InvariantCulture))
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>IES: the ratios are kept as [_DIRECT_RATIOS_Kn] keywords and read back.</summary>
    <Fact>
    Public Sub IesDirectRatiosAreSavedAsKeywords()
        Dim main = TestSupport.MainWithFiles("test.ies")
        Try
            Dim form = ShowDirectRatios(main)
            form.nud_k3.Value = 0.7D
            form.btn_Save.PerformClick()

            Assert.Contains("[_DIRECT_RATIOS_K3] 0.7", WorkingVersion())
            Assert.Equal(0.7, libcore.GlobalVariables.LDT_DirectRatios(2))
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>
    ''' C0-C180 symmetry after Yes; only the planes C0..C180 are written. The menu is chosen
    ''' twice while the window stays open; Apply still asks once and saves one version.
    ''' </summary>
    <Fact>
    Public Sub SymmetryIsSaved()
        Dim main = TestSupport.MainWithFiles("test.ldt")
        Try
            TestSupport.AnswerDialogs(DialogResult.Yes)
            TestSupport.CallPrivate(main, "load_parameters_to_symmetry_manager")
            TestSupport.CallPrivate(main, "load_parameters_to_symmetry_manager")
            Dim form = main.SymmetryManagerWindow
            Assert.True(form.rbn_NoSymmetry.Checked)
            form.rbn_H0_H180.Checked = True
            form.btn_Apply.PerformClick()

            Dim lines = WorkingVersion().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal("2", lines(2))
            Assert.Equal(42 + 8 + 19 + 5 * 19, lines.Length)
            Assert.Equal(2, libcore.GlobalVariables.Original_HType)
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>Answering No to the question leaves the file as it was.</summary>
    <Fact>
    Public Sub SymmetryIsNotChangedOnNo()
        Dim main = TestSupport.MainWithFiles("test.ldt")
        Try
            TestSupport.AnswerDialogs(DialogResult.No)
            TestSupport.CallPrivate(main, "load_parameters_to_symmetry_manager")
            main.SymmetryManagerWindow.rbn_H0_H180.Checked = True
            main.SymmetryManagerWindow.btn_Apply.PerformClick()

            Assert.EndsWith("_V0.tmp", libcore.GlobalVariables.TempFilePath)
            Assert.Equal(4, libcore.GlobalVariables.Original_HType)
        Finally
            main.Close()
        End Try
    End Sub

End Class
