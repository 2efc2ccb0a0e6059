' Opens windows of other libraries the way the main program does and checks their controls: the
' LDT lamp manager with two lamp sets, and the caption panels of the main window and the tilt
' tool. Lamp values are read back by control name, as the manager's saving code reads them.
Imports Xunit

Public Class FormsTests

    ''' <summary>
    ''' Opens the LDT lamp manager the way the Manager menu does (theme from GlobalVariables, then Show)
    ''' with two lamp sets; img/ must be in the working directory.
    ''' </summary>
    Private Shared Function ShowLampManager(relative As Boolean) As libmanager.LampManager_FORM_LDT
        Dim form As New libmanager.LampManager_FORM_LDT
        ' False ticks the absolute-photometry box, which disables the count and shows
        ' ABS_TOTALFLUX in the flux field; True leaves both editable.
        form.Is_Photometry_Relative = relative
        form.ABS_TOTALFLUX = 4321
        ' One tab per row; the first field appears as the lamp count, the second as the type and
        ' the last as the power.
        form.LampInformations = {{"2", "LED A", "3200", "3000K", "80", "25.5"}, {"1", "LED B", "1500", "4000K", "90", "12"}}
        form.nud_ConversionFactor.Value = 1.5D
        form.ControlPanel_ClosePanel_Icon = libcore.GlobalVariables.ControlPanel_ClosePanel_Icon
        form.ControlPanel_MinimizePanel_Icon = libcore.GlobalVariables.ControlPanel_MinimizePanel_Icon
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub LdtLampManagerHandsBackWhatWasTypedPerLampSet()
        Dim form = ShowLampManager(True)
        Try
            Assert.Equal(2, form.TabControl1.TabCount)
            Assert.False(form.cbx_AbsolutePhotometry.Checked)

            Dim flux As NumericUpDown = form.TabControl1.TabPages(0).Controls("nudLumFluxOfLamp1")
            ' Set first, then found again by name below, to check that the typed value is what a
            ' lookup returns.
            flux.Value = 3600

            ' Read back by name, as Save_LDT_Manager_Modifications does.
            Dim readFlux As NumericUpDown = form.TabControl1.TabPages(0).Controls("nudLumFluxOfLamp1")
            Dim count As NumericUpDown = form.TabControl1.TabPages(0).Controls("nudNumberOfLamp1")
            Dim type2 As TextBox = form.TabControl1.TabPages(1).Controls("tbxTypeOfLamp2")
            Dim power2 As NumericUpDown = form.TabControl1.TabPages(1).Controls("nudPowerOfLamp2")
            Assert.Equal(3600.0, Double.Parse(readFlux.Value))
            Assert.Equal("2", Integer.Parse(count.Value).ToString)
            Assert.Equal("LED B", type2.Text.Trim)
            Assert.Equal(12.0, Double.Parse(power2.Value))
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub LdtLampManagerLocksCountAndFluxInAbsolutePhotometry()
        Dim form = ShowLampManager(False)
        Try
            Dim count As NumericUpDown = form.TabControl1.TabPages(0).Controls("nudNumberOfLamp1")
            Dim flux As NumericUpDown = form.TabControl1.TabPages(0).Controls("nudLumFluxOfLamp1")
            Assert.True(form.cbx_AbsolutePhotometry.Checked)
            Assert.False(count.Enabled)
            Assert.Equal(4321D, flux.Value)

            ' Unticking the box enables the flux field again.
            form.cbx_AbsolutePhotometry.Checked = False
            Assert.True(flux.Enabled)
        Finally
            form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PressingACaptionLeavesTheProgramRunning()
        Dim main = TestSupport.MainWithFiles("tools.ldt")
        ' Builds the tilt tool with the same private steps, in the same order, that its menu
        ' handler runs, then fetches its form.
        TestSupport.CallSteps(main, "setTiltToolFormDesign", "setTiltToolFormEvents", "setTiltToolFormLanguage", "setTiltToolDefaultValues", "showTiltForm")
        Dim tool As libtools.Tilting_FORM = TestSupport.GetPrivate(main, "form_TiltTool")
        Try
            main.WindowState = FormWindowState.Normal
            ' A left press on each caption, through the handler that the form wires to it.
            For Each caption As Control In {main.pnlCaption, tool.pnlCaption}
                ' A left press at (20, 10) goes straight to OnMouseDown, the handler each form
                ' wires to its caption.
                TestSupport.CallPrivate(caption, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, 10, 0))
            Next
            ' Lets queued window messages run before visibility is checked.
            Application.DoEvents()
            Assert.True(main.Visible AndAlso tool.Visible)
        Finally
            ' The tool closes before the main window that built it.
            tool.Close()
            main.Close()
        End Try
    End Sub

End Class
