' Tests the Tools menu by opening tools.ldt and test.ies through the file list's drag-and-drop
' handler, calling each tool's setup methods in the order given, setting the form's controls and
' pressing Apply. RunTool checks that only the edited row's version column went from 0 to 1,
' reloads that row and returns the program's shared symmetrized table, indexed by C plane first
' and γ second. Results are read from shared variables such as Symmetrized_IntDistrTable,
' Symmetrized_H and ABS_TotalFlux, so each assertion sees whichever file was read last. The tests
' run one at a time because they share this state and the UI thread.
Imports Xunit
Imports libcore.GlobalVariables

''' <summary>
''' Tools menu. Each test runs a tool as its menu handler does after the licence gate
''' on tools.ldt: C 0, 90, 180, 270 (C360 repeats C0), γ 0 to 180 by 30, at γ 30 the planes hold
''' 90, 80, 70 and 60 cd, at γ 60 they hold 60.4, 50.6, 40.25 and 30.75 cd.
''' </summary>
Public Class ToolsTests

    ''' <summary>
    ''' Opens tools.ldt and test.ies and calls the handler's code after the gate (its setup methods
    ''' fill the form and wire Apply).
    ''' </summary>
    Private Shared Function OpenTool(formField As String, setups As String, ByRef main As Garremex.Main) As Object
        ' MainWithFiles calls Setup first, so each test gets a fresh temp app data folder. The
        ' tests treat tools.ldt as row 0 and test.ies as row 1.
        main = TestSupport.MainWithFiles("tools.ldt", "test.ies")
        ' Each name is called with no arguments, and CallPrivate takes the first method of that
        ' name with zero parameters. A doubled space would yield an empty name, which no method
        ' matches, so First throws.
        TestSupport.CallSteps(main, setups.Split(" "c))
        ' The form is taken from main's field, so it is the same instance the setup methods filled
        ' and wired; Show and the control accesses below are late-bound on Object.
        Dim form As Object = TestSupport.GetPrivate(main, formField)
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Sets the controls, presses Apply answered with Yes and returns the table of the given row as
    ''' read back from its new temp version (version column 1).
    ''' </summary>
    Private Shared Function RunTool(formField As String, setups As String, setControls As Action(Of Object), Optional row As Integer = 0) As Double(,)
        Dim main As Garremex.Main = Nothing
        ' main comes back ByRef so the version checks and the Finally work on the same window the
        ' form belongs to.
        Dim form = OpenTool(formField, setups, main)
        Try
            If setControls IsNot Nothing Then setControls(form)
            ' Yes makes the tool write a new temp version.
            ' Normalization_AnsweredNoWritesANewLdtFile shows that No instead leads to a Save
            ' dialog and leaves the version at 0.
            TestSupport.AnswerDialogs(DialogResult.Yes)
            form.btn_Apply.PerformClick()
            ' Lets the queued window messages run before the grid's version column is read.
            Application.DoEvents()
            Assert.Equal(1, CInt(main.OpenedFilesDataGridView.Rows(row).Cells(4).Value))
            ' The other file keeps its version.
            Assert.Equal(0, CInt(main.OpenedFilesDataGridView.Rows(1 - row).Cells(4).Value))
            ' Reads the row's current version without showing it; this refills the shared
            ' Symmetrized_* variables that the assertions read.
            TestSupport.CallPrivate(main, "openFileWithoutShowingChanges", row)
            Return Symmetrized_IntDistrTable
        Finally
            ' Closing in Finally means a failed assertion does not leave windows open for the next
            ' test.
            form.Close()
            main.Close()
        End Try
    End Function

    ''' <summary>The column of one γ index, planes C0 to C270.</summary>
    Private Shared Function AtGamma(t As Double(,), g As Integer) As Double()
        ' Indexes 0 to 3 are C0, C90, C180 and C270; C360 at index 4 repeats C0 and is left out.
        Return {t(0, g), t(1, g), t(2, g), t(3, g)}
    End Function

    ''' <summary>The tool is opened twice from the menu while its window stays open.</summary>
    <Fact>
    Public Sub Average_LineMethodAveragesCWithItsMirror()
        ' The second setHandlersForAveragingTool call repeats a menu opening; the expected values
        ' are those of one averaging pass. C0 and C180 lie on the mirror line and keep 90 and 70.
        Dim t = RunTool("form_AverageTool", "setHandlersForAveragingTool setWindowFormDesignForAveragingTool setLanguageForAveragingTool showAveragingToolForm setHandlersForAveragingTool",
                        Sub(f) f.cbx_AveragingMethodSelector.SelectedIndex = 1)
        ' C90 and C270 pair up: (80 + 60) / 2.
        Assert.Equal({90.0, 70, 70, 70}, AtGamma(t, 1))
    End Sub

    <Fact>
    Public Sub Scale_MultipliesTheChosenRangeOfAnotherFile()
        ' Operation index 2 multiplies by nud_OpValue. Row 1 makes RunTool expect version 1 on
        ' test.ies and 0 on tools.ldt.
        Dim t = RunTool("form_ScaleTool", "setLanguageForScalingTool setFormStyleForScalingTool resetAllSelectorScalingTool setDefaultValuesForScalingTool setHandlersForScalingTool showScalingToolForm",
                        Sub(f)
                            ' Switching the selector makes the tool work on test.ies although
                            ' tools.ldt is the file shown.
                            f.cbx_FileSelector.SelectedItem = "test.ies"
                            f.cbx_Operation.SelectedIndex = 2
                            f.nud_OpValue.Value = 2
                            ' The selection matches items with Equals, so the value must be a
                            ' Double like the items; the start stays at its default.
                            f.cbx_EndH.SelectedItem = 45.0
                            f.cbx_EndV.SelectedItem = 10.0
                        End Sub, 1)
        ' test.ies: I = 300·cos γ·(1 + 0.2·cos C); C0 and C45 at γ 10 doubled, C90 and γ 20 kept.
        Assert.Equal({709.0, 674.4, 295.4}, {t(0, 1), t(1, 1), t(2, 1)})
        ' γ 20 lies outside the range: 300·0.9397·1.2 = 338.3, unchanged.
        Assert.Equal(338.3, t(0, 2))
    End Sub

    <Fact>
    Public Sub Adjust_SetsTheRangeToTheValue()
        Dim t = RunTool("form_AdjustTool", "setLanguageForAdjustTool setFormStyleForAdjustTool resetAllSelectorAdjustTool setDefaultValuesForAdjustTool setHandlersForAdjustTool showAdjustTool",
                        Sub(f)
                            f.nud_OpValue.Value = 50
                            f.cbx_StartH.SelectedItem = 90.0
                            f.cbx_EndH.SelectedItem = 180.0
                            f.cbx_StartV.SelectedItem = 30.0
                            f.cbx_EndV.SelectedItem = 30.0
                        End Sub)
        ' Only C90 and C180 at γ 30 fall in the range: 80 and 70 become 50, while C0 keeps 90 and
        ' C270 keeps 60.
        Assert.Equal({90.0, 50, 50, 60}, AtGamma(t, 1))
    End Sub

    <Fact>
    Public Sub Eliminate_ZeroesTheRangeAndSavesDirectly()
        Dim t = RunTool("form_EliminateTool", "setEliminateToolLanguage setEliminateToolFormStyle resetAllSelectorEliminateTool setEliminateToolDefaultValues setEliminateToolHandlers showEliminateTool",
                        Sub(f)
                            ' With only the start set, the end stays at its default; the result
                            ' shows C270 zeroed as well.
                            f.cbx_StartH.SelectedItem = 180.0
                            f.cbx_StartV.SelectedItem = 30.0
                            f.cbx_EndV.SelectedItem = 60.0
                        End Sub)
        Assert.Equal({90.0, 80, 0, 0}, AtGamma(t, 1))
        ' γ 60 lies inside the γ 30 to 60 range, so C180 and C270 are zeroed there too.
        Assert.Equal({60.4, 50.6, 0, 0}, AtGamma(t, 2))
    End Sub

    <Fact>
    Public Sub Round_RoundsToTheDecimalsAndSavesDirectly()
        Dim t = RunTool("form_RoundTool", "setLanguageForRoundingTool setFormStyleForRoundingTool resetAllSelectorRoundingTool setDefaultValuesForRoundingTool setHandlersForRoundingTool showRoundingTool",
                        Sub(f) f.nud_OpValue.Value = 0)
        ' Half to even: 40.25 to 40, 30.75 to 31.
        Assert.Equal({60.0, 51, 40, 31}, AtGamma(t, 2))
    End Sub

    <Fact>
    Public Sub Rotate_By90MovesC0ToC90()
        Dim t = RunTool("form_RotateTool", "setRotateToolEvents setRotateToolFormDesign setRotateToolLanguage setRotateToolDefaultValues showRotateToolForm",
                        Sub(f) f.nud_RotationAngle.Value = 90)
        ' Each value moves 90° up, and C270's 60 wraps round to C0. Values are rounded to one
        ' decimal before comparing, so only the first decimal is checked.
        Assert.Equal({60.0, 90, 80, 70}, AtGamma(t, 1).Select(Function(v) Math.Round(v, 1)))
    End Sub

    ''' <summary>tools.ldt with a conversion factor of 0.5 turns the same way.</summary>
    <Fact>
    Public Sub Rotate_By90KeepsTheValuesOfAFileWithAConversionFactor()
        ' A unique name keeps parallel or repeated runs from sharing the copy.
        Dim copy = IO.Path.Combine(IO.Path.GetTempPath(), "tools-" & Guid.NewGuid().ToString("N") & ".ldt")
        Dim lines = IO.File.ReadAllLines(IO.Path.Combine(TestSupport.DataDir, "tools.ldt"))
        ' Index 23 is the file's 24th line, which holds the conversion factor per the summary.
        lines(23) = "0.5"
        IO.File.WriteAllText(copy, String.Join(vbCrLf, lines) & vbCrLf)
        ' The copy's path is absolute, so Path.Combine(DataDir, copy) in DropFiles returns it
        ' unchanged; it becomes row 0.
        Dim main = TestSupport.MainWithFiles(copy)
        Try
            TestSupport.CallSteps(main, "setRotateToolEvents setRotateToolFormDesign setRotateToolLanguage setRotateToolDefaultValues showRotateToolForm".Split(" "c))
            main.form_RotateTool.nud_RotationAngle.Value = 90
            TestSupport.AnswerDialogs(DialogResult.Yes)
            main.form_RotateTool.btn_Apply.PerformClick()
            TestSupport.CallPrivate(main, "openFileWithoutShowingChanges", 0)
            ' Same expected values as Rotate_By90MovesC0ToC90, so the factor does not change the
            ' values read back.
            Assert.Equal({60.0, 90, 80, 70}, AtGamma(Symmetrized_IntDistrTable, 1).Select(Function(v) Math.Round(v, 1)))
        Finally
            main.form_RotateTool.Close()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Tilt_By30TurnsTheNadirIntoC0AndKeepsTheFlux()
        Dim flux As Double
        Dim t = RunTool("form_TiltTool", "setTiltToolFormDesign setTiltToolFormEvents setTiltToolFormLanguage setTiltToolDefaultValues showTiltForm",
                        Sub(f)
                            ' Read after the files are opened and the form is set up but before
                            ' Apply, so this is the flux of the untilted tools.ldt.
                            flux = ABS_TotalFlux
                            f.nud_TiltingAngle.Value = 30
                        End Sub)
        ' Saved on the 2.5° × 1° grid; the 100 cd nadir is now the peak at C0, γ 30.
        Assert.Equal({145, 181}, {Symmetrized_H.Length, Symmetrized_V.Length})
        ' On the 1° grid, γ index 30 is γ 30.
        Assert.Equal(t.Cast(Of Double).Max(), t(0, 30))
        Assert.InRange(ABS_TotalFlux, flux * 0.99, flux * 1.01)
    End Sub

    <Fact>
    Public Sub Tilt_WorksOnTheFileChosenInTheSelector()
        ' Row 1 makes RunTool expect the new version on test.ies; only the grid size of the result
        ' is checked.
        RunTool("form_TiltTool", "setTiltToolFormDesign setTiltToolFormEvents setTiltToolFormLanguage setTiltToolDefaultValues showTiltForm",
                Sub(f)
                    f.cbx_FileSelector.SelectedItem = "test.ies"
                    f.nud_TiltingAngle.Value = 90
                End Sub, 1)
        Assert.Equal({145, 181}, {Symmetrized_H.Length, Symmetrized_V.Length})
    End Sub

    <Fact>
    Public Sub Mirror_CopiesC0To180OntoC180To360()
        ' There is no show step here; OpenTool's own Show opens the form.
        Dim t = RunTool("form_MirrorTool", "setHandlersForMirrorTool setFormStyleForMirrorTool setLanguageForMirrorTool setDefaultValuesForMirrorTool",
                        Sub(f) f.cbx_MirroringPlane.SelectedIndex = 2)
        ' C270 takes C90.
        Assert.Equal({90.0, 80, 70, 80}, AtGamma(t, 1))
    End Sub

    <Fact>
    Public Sub Mirror_CancelOnAnotherFileKeepsTheShownFile()
        Dim main As Garremex.Main = Nothing
        Dim form = OpenTool("form_MirrorTool", "setHandlersForMirrorTool setFormStyleForMirrorTool setLanguageForMirrorTool setDefaultValuesForMirrorTool", main)
        Try
            form.cbx_FileSelector.SelectedItem = "test.ies"
            TestSupport.AnswerDialogs(DialogResult.Cancel)
            form.btn_Apply.PerformClick()
            Assert.Equal("tools.ldt", libcore.GlobalVariables.Filename)
            ' Five H values, C0 to C360, leave four steps, so tools.ldt is still the table loaded.
            Assert.Equal(4, Symmetrized_H.Length - 1)
            ' Cancel leaves test.ies without a new version.
            Assert.Equal(0, CInt(main.OpenedFilesDataGridView.Rows(1).Cells(4).Value))
        Finally
            form.Close()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Flip_AboutC0C180SwapsC90AndC270()
        Dim t = RunTool("form_FlipTool", "setHandlersForFlippingTool setWindowFormDesignForFlippingTool setLanguageForFlippingTool showFlippingToolForm",
                        Sub(f) f.cbx_FlippingPlaneSelector.SelectedIndex = 0)
        ' C0 and C180 lie on the flip plane and keep 90 and 70.
        Assert.Equal({90.0, 60, 70, 80}, AtGamma(t, 1))
    End Sub

    <Fact>
    Public Sub Resolution_ResamplesTo15And1AndKeepsTheFlux()
        Dim flux As Double
        ' No control is changed, so the defaults give the 15° × 1° grid; the lambda only records
        ' the flux before Apply.
        Dim t = RunTool("form_ResolutionTool", "setResolutionToolHandlers setResolutionToolFormStyle setResolutionToolLanguage setResolutionToolDefaultValues showResolutionToolForm",
                        Sub(f) flux = ABS_TotalFlux)
        ' 25 = 360 / 15 + 1 planes and 181 angles.
        Assert.Equal({25, 181}, {Symmetrized_H.Length, Symmetrized_V.Length})
        ' The tool rescales with LumenCalculator; the flux the program works out on reading the
        ' file back uses its own rule and may differ by a few tenths of a percent.
        Assert.InRange(ABS_TotalFlux, flux * 0.99, flux * 1.01)
        ' The shape is kept: at C0, γ 30 still holds 90 % of the nadir value.
        Assert.Equal(0.9, t(0, 30) / t(0, 0), 3)
    End Sub

    <Fact>
    Public Sub MountConverter_UsToEuTurnsThePlanesBy90()
        ' Nothing is allowed here because RunTool skips setControls when it is Nothing.
        Dim t = RunTool("form_MountingConverterTool", "setLanguageForMountingConverterTool setFormStyleForMountingConverterTool setHandlersForMountingConverterTool showMountingConverterTool", Nothing)
        ' C0 takes C270, C90 takes C0.
        Assert.Equal({60.0, 90, 80, 70}, AtGamma(t, 1))
    End Sub

    <Fact>
    Public Sub Normalization_MakesTheTotalFluxTheTarget()
        Dim target As Double
        Dim t = RunTool("form_FluxConverterTool", "setLanguageForFluxConverterTool setFormStyleForFluxConverterTool setDefaultValuesForFluxCovnerterTool setHandlersForFluxConverterTool showFluxConverter",
                        Sub(f)
                            ' Twice the flux, rounded to two decimals for the Decimal control, so
                            ' every intensity doubles: 90, 80, 70 and 60 become 180, 160, 140 and
                            ' 120.
                            target = Math.Round(ABS_TotalFlux * 2, 2)
                            f.nud_NormalizeTo.Value = CDec(target)
                        End Sub)
        Assert.Equal({180.0, 160, 140, 120}, AtGamma(t, 1))
        ' Compared to one decimal place.
        Assert.Equal(target, ABS_TotalFlux, 1)
    End Sub

    <Fact>
    Public Sub Symmetrization_AboutC90C270TakesTheHigherValue()
        Dim t = RunTool("form_SymmetrizationTool", "setHandlersForSymmetrizationTool setWindowFormDesignForSymmetrizationTool setLanguageForSymmetrizationTool showSymmetrizatonToolForm",
                        Sub(f)
                            f.cbx_symmetryPlaneSelector.SelectedIndex = 1
                            f.cbx_symmetryMethodSelector.SelectedIndex = 2
                        End Sub)
        ' C0 pairs with C180: max(90, 70).
        Assert.Equal({90.0, 80, 90, 60}, AtGamma(t, 1))
    End Sub

    <Fact>
    Public Sub Normalization_AnsweredNoWritesANewLdtFile()
        Dim main As Garremex.Main = Nothing
        Dim form = OpenTool("form_FluxConverterTool", "setLanguageForFluxConverterTool setFormStyleForFluxConverterTool setDefaultValuesForFluxCovnerterTool setHandlersForFluxConverterTool showFluxConverter", main)
        ' A unique temp name the Save dialog gets typed into, so runs do not overwrite each
        ' other's file.
        Dim target = IO.Path.Combine(IO.Path.GetTempPath(), "tools-" & Guid.NewGuid().ToString("N") & ".ldt")
        Try
            ' The Save dialog gets the new name typed and Save pressed; every message box is answered No.
            TestSupport.AnswerFileDialog(target, DialogResult.No,
                                         Sub()
                                             form.nud_NormalizeTo.Value = CDec(Math.Round(ABS_TotalFlux * 2, 2))
                                             form.btn_Apply.PerformClick()
                                         End Sub)
            ' With No, the edit goes to the new file, and tools.ldt keeps version 0.
            Assert.Equal(0, CInt(main.OpenedFilesDataGridView.Rows(0).Cells(4).Value))
            ' The saved file is dropped as a third file and becomes row 2.
            TestSupport.DropFiles(main, {target})
            TestSupport.CallPrivate(main, "openFileWithoutShowingChanges", 2)
            Assert.Equal({180.0, 160, 140, 120}, AtGamma(Symmetrized_IntDistrTable, 1))
        Finally
            form.Close()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EmptyFileSelectorStopsTheToolWithAMessage()
        Dim main As Garremex.Main = Nothing
        Dim form = OpenTool("form_FluxConverterTool", "setLanguageForFluxConverterTool setFormStyleForFluxConverterTool setDefaultValuesForFluxCovnerterTool setHandlersForFluxConverterTool showFluxConverter", main)
        Try
            ' With no items nothing can be selected, so Apply finds no file; Setup's default
            ' answer is OK for the message.
            form.cbx_FileSelector.Items.Clear()
            form.btn_Apply.PerformClick()
            ' Answered holds the message box text that CloseModalForms recorded.
            Assert.Contains(TestSupport.Answered, Function(a) a.Contains("The selected file does not exist."))
            Assert.Equal(0, CInt(main.OpenedFilesDataGridView.Rows(0).Cells(4).Value))
        Finally
            form.Close()
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UnevenCStepFailsTheCheckOfAverageFlipAndSymmetrization()
        ' The three menu handlers show their message and open no form when this check fails.
        Dim main = TestSupport.MainWithFiles("tools_uneven.ldt")
        Try
            ' The C steps are 60, 120, 90 and 90, so they are not all equal.
            Assert.Equal({0.0, 60, 180, 270, 360}, Symmetrized_H)
            Assert.False(libcore.GlobalFunctions.isIntDistrHStepConstant())
        Finally
            main.Close()
        End Try
    End Sub

End Class
