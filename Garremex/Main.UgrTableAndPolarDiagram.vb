Imports libevaluation

Partial Public Class Main
    Inherits System.Windows.Forms.Form


    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '                                                                           VARIABLES
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    'UGR

    'form_standard_candella
    ''' <summary>
    ''' Holds the form instance that already has its handlers attached. AdvancedPolarDiagram_Click
    ''' compares against it so the handlers are wired once per instance.
    ''' </summary>
    Private _advancedPolarDiagramHandlersOwner As libevaluation.PolarDiagram



    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    '                                                                           Metódusok, Eljárások, elagazások
    '------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------

#Region "UGR"
    ''' <summary>
    ''' Builds the empty UGR grid. It selects the CIE 117-1995 entry and sets the two calculation
    ''' fields from it, writes reflectance headers in rows 0-2, a direction header in row 3 and
    ''' room-size labels in column 0, and leaves rows 4-22 and columns 1-10 for
    ''' calc_and_fill_UGR_table_with_data. It must run before that method, which reads the two
    ''' fields.
    ''' </summary>
    Private Sub set_UGR_datatable()
        'set default parameter of calculation
        eval_UGR.cbx_std_parameters.SelectedIndex = eval_UGR.cbx_std_parameters.FindStringExact("CIE 117-1995")
        ' The selected entry decides both parameters and the label text. If FindStringExact finds
        ' no exact match it returns -1, SelectedItem becomes Nothing and ToString throws, so the
        ' combo box must contain this entry.
        Select Case eval_UGR.cbx_std_parameters.SelectedItem.ToString
            Case "CIE 117-1995"
                UGR_mounting_height_above_eye_level = 2.0
                UGR_luminaire_scaling = 0.5
                eval_UGR.lbl_calculation_basedOn.Text = "Calculation is based on CIE 117-1995 parameters."
            Case "CIE 190:2010"
                UGR_mounting_height_above_eye_level = 2.0
                UGR_luminaire_scaling = 2.0
                eval_UGR.lbl_calculation_basedOn.Text = "Calculation is based on CIE 190:2010 parameters."
            ' Any other entry leaves both fields and the label as they were before, which is 0 on
            ' the first call.
            Case Else
        End Select

        '--------------------------------------------------------------------------------------
        ' Create an table for result
        '--------------------------------------------------------------------------------------

        eval_UGR.dgv_UGR.RowCount = 23
        ' HTRIGHT is &HB, so the grid gets 11 columns: column 0 for labels and columns 1-10 for
        ' the ten reflectance combinations in z. Together with 23 rows, this gives four header
        ' rows plus one row for each of the 19 room sizes in r.
        eval_UGR.dgv_UGR.ColumnCount = HTRIGHT
        eval_UGR.lbl_FileInformations.Text = "Filename: " & libcore.GlobalVariables.Filename.ToString.Trim
        '------------------------------------------------------------------------
        '
        'Fill up the reflection and roomsize rows
        '
        '-------------------------------------------------------------------------
        Dim z(,) As String = {
            {"0.70", "0.50", "0.20"},
            {"0.70", "0.30", "0.20"},
            {"0.50", "0.50", "0.20"},
            {"0.50", "0.30", "0.20"},
            {"0.30", "0.30", "0.20"},
            {"0.70", "0.50", "0.20"},
            {"0.70", "0.30", "0.20"},
            {"0.50", "0.50", "0.20"},
            {"0.50", "0.30", "0.20"},
            {"0.30", "0.30", "0.20"}
        }

        ' Nineteen room sizes, written to rows 4-22 in this order. The order fixes which grid row
        ' each UGR result row lands in.
        Dim r() As String = {
            "x=2H   y=2H",
            "x=2H   y=3H",
            "x=2H   y=4H",
            "x=2H   y=6H",
            "x=2H   y=8H",
            "x=2H   y=12H",
            "x=4H   y=2H",
            "x=4H   y=3H",
            "x=4H   y=4H",
            "x=4H   y=6H",
            "x=4H   y=8H",
            "x=4H   y=12H",
            "x=8H   y=4H",
            "x=8H   y=6H",
            "x=8H   y=8H",
            "x=8H   y=12H",
            "x=12H   y=4H",
            "x=12H   y=6H",
            "x=12H   y=8H"
                            }

        'vertical surfaces columns
        For ncount As Integer = 0 To z.GetUpperBound(0)
            ' Each row of z becomes one grid column: z(ncount, 0..2) fills rows 0-2 of column
            ' ncount+1, so z(5, ...) ends up in column 6. The last five entries repeat the first
            ' five, giving two identical reflectance groups in columns 1-5 and 6-10.
            eval_UGR.dgv_UGR.Rows(0).Cells(ncount + 1).Value = z(ncount, 0)
            eval_UGR.dgv_UGR.Rows(1).Cells(ncount + 1).Value = z(ncount, 1)
            eval_UGR.dgv_UGR.Rows(2).Cells(ncount + 1).Value = z(ncount, 2)
        Next

        'roomsize rows
        For ncount As Integer = 0 To r.GetUpperBound(0)
            ' The offset of 4 skips the three reflectance rows and the header row 3. So r(0) lands
            ' in row 4 and r(18) in row 22, the last row of the 23.
            eval_UGR.dgv_UGR.Rows(ncount + 4).Cells(0).Value = r(ncount)
        Next

        'reflection 
        eval_UGR.dgv_UGR.Rows(0).Cells(0).Value = libcore.GlobalLanguage.UGR_TABLE_REFL1.Trim
        eval_UGR.dgv_UGR.Rows(1).Cells(0).Value = libcore.GlobalLanguage.UGR_TABLE_REFL2.Trim
        eval_UGR.dgv_UGR.Rows(2).Cells(0).Value = libcore.GlobalLanguage.UGR_TABLE_REFL3.Trim

        'roomsize word
        eval_UGR.dgv_UGR.Rows(3).Cells(0).Value = libcore.GlobalLanguage.UGR_TABLE_ROOMSIZE.Trim
        ' Each direction header sits over the first column of its reflectance group: column 1 for
        ' columns 1-5, and column 6 for columns 6-10.
        eval_UGR.dgv_UGR.Rows(3).Cells(1).Value = libcore.GlobalLanguage.UGR_TABLE_DIRECTION1.Trim
        eval_UGR.dgv_UGR.Rows(3).Cells(6).Value = libcore.GlobalLanguage.UGR_TABLE_DIRECTION2.Trim

    End Sub
    ''' <summary>
    ''' Feeds the loaded file's data and the two standard parameters into shared properties of
    ''' libcalculation.UGR2, then reads UGR_table. Each value, plus an optional flux correction, is
    ''' written into the grid past the headers. The largest value and the sum divided by 190 are
    ''' shown in two labels. set_UGR_datatable must have run first so that the 23×11 cells exist and
    ''' the parameters are set.
    ''' </summary>
    Private Sub calc_and_fill_UGR_table_with_data()
        Dim UGR_table(-1, -1) As Double
        ' These offsets match the layout from set_UGR_datatable: result cell (0,0) goes to grid
        ' row 4, column 1.
        Dim UGR_offset_row As Integer = 4
        Dim UGR_offset_column As Integer = 1
        ' UGR2 is configured only through shared properties, so every one of these must be
        ' assigned before UGR_table is read below. The values come from the global state of the
        ' currently loaded file.
        libcalculation.UGR2.total_flux = libcore.GlobalVariables.ABS_TotalFlux
        libcalculation.UGR2.total_bare_lamp_flux = libcore.GlobalVariables.REL_TotalFlux
        libcalculation.UGR2.zonal_flux = libcore.GlobalVariables.ZonalLumens
        libcalculation.UGR2.mounting_height = UGR_mounting_height_above_eye_level
        libcalculation.UGR2.spacing = UGR_luminaire_scaling
        libcalculation.UGR2.O_HorizontalAngles = libcore.GlobalVariables.Symmetrized_H
        libcalculation.UGR2.O_VerticalAngles = libcore.GlobalVariables.Symmetrized_V
        libcalculation.UGR2.O_IntDistr = libcore.GlobalVariables.Symmetrized_IntDistrTable
        libcalculation.UGR2.luminous_base_area = libcore.GlobalVariables.Abase
        libcalculation.UGR2.luminous_side_area = libcore.GlobalVariables.Aside
        libcalculation.UGR2.luminous_end_area = libcore.GlobalVariables.Aend

        Dim fluxCorrection As Double = 0
        ' The maximum starts at 0, so if every corrected value were negative the reported maximum
        ' would stay 0.
        Dim max_UGR As Double = 0
        Dim avg_UGR As Double = 0
        UGR_table = libcalculation.UGR2.UGR_table

        'Normalizing flux if the checkbox is checked
        If eval_UGR.tsmi_CorrectedUGRTable.Checked Then
            ' The correction scales with flux relative to 1000 lm. REL_TotalFlux 2000 gives 8 ×
            ' log10(2) ≈ 2.41 added to every cell; 1000 gives 0; 500 gives about -2.41. A flux of
            ' 0 makes Math.Log10 return negative infinity, which then shows in every cell.
            fluxCorrection = 8.0 * Math.Log10(libcore.GlobalVariables.REL_TotalFlux / 1000.0)
        Else
            fluxCorrection = 0
        End If

        For rw As Integer = 0 To UGR_table.GetUpperBound(0)
            For clmn As Integer = 0 To UGR_table.GetUpperBound(1)
                ' Each cell is written as text rounded to one decimal, so a table value of 19.26
                ' with a correction of 2.41 appears as "21.7". The unrounded sum is what feeds the
                ' maximum and the average.
                eval_UGR.dgv_UGR.Rows(rw + UGR_offset_row).Cells(clmn + UGR_offset_column).Value = Math.Round(UGR_table(rw, clmn) + fluxCorrection, 1).ToString

                'Max UGR tabella esetén = a legnagyobb érték
                If max_UGR < (UGR_table(rw, clmn) + fluxCorrection) Then
                    max_UGR = (UGR_table(rw, clmn) + fluxCorrection)
                End If

                'UGR tabella esetén avg UGR = 190 x átlag értéknek kell lennie
                avg_UGR += UGR_table(rw, clmn) + fluxCorrection
            Next
        Next
        eval_UGR.lbl_avgUGR.Text = libcore.GlobalLanguage.UGR_INFO1.Trim & ": " & Math.Round(max_UGR, 1).ToString
        ' The divisor 190 is the 19 room sizes times the 10 reflectance columns laid out in the
        ' grid. For example, a sum of 3990 shows as 21.0.
        eval_UGR.lbl_maxUGR.Text = libcore.GlobalLanguage.UGR_INFO2.Trim & ": " & Math.Round((avg_UGR / 190), 1).ToString
    End Sub


#End Region


#Region "Advanced Polar Diagram"
    ''' <summary>
    ''' Entry point for every 2D polar-diagram menu and toolbar item. Without a full license it only
    ''' calls setUserNotHaveLicense. A form disposed by closeAdvancedPolarDiagramForm is replaced by
    ''' a new instance. With a file loaded, it sets texts, style and defaults, wires handlers,
    ''' renders the diagram to the temp file and shows it.
    ''' </summary>
    Private Sub AdvancedPolarDiagram_Click(sender As Object, e As EventArgs) Handles tsmi_PolarDiagram.Click, tsb_2D_polar_diagram.Click, tsmi_Lamp_PolarDiagram.Click, tsmi_Flood_PolarDiagram.Click, tsmi_Indoor_PolarDiagram.Click, tsmi_Outdoor_PolarDiagram.Click
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        ' The field must already hold an instance here, because IsDisposed is read on it directly.
        If form_AdvancedPolarDiagram.IsDisposed Then
            form_AdvancedPolarDiagram = New PolarDiagram
            form_AdvancedPolarDiagram.BringToFront()
        End If
        If Is_There_File_Succesfully_Loaded() = True Then
            SetAdvancedPolarDiagramFormLanguage()
            SetAdvancedPolarDiagramFormStyle()
            ' On the first open of an instance, handlers are attached only after these defaults,
            ' so the default assignments cause no redraw. When the same undisposed instance is
            ' opened again, the already-attached handlers do fire on them.
            setAdvanvedPolarDiagramFormDefaultValues()
            ' Each AddHandler adds another subscription. Comparing with
            ' _advancedPolarDiagramHandlersOwner keeps a second copy of every handler off the same
            ' form; otherwise each change would redraw twice. A new instance differs from the
            ' stored one and gets its own set.
            If form_AdvancedPolarDiagram IsNot _advancedPolarDiagramHandlersOwner Then
                setAdvancedPolarDiagramFormHandlers()
                _advancedPolarDiagramHandlersOwner = form_AdvancedPolarDiagram
            End If
            ' Rendering comes first because showAdvancedPolarDiagramForm only loads the file that
            ' getAdvancedPolarDiagram has just written.
            getAdvancedPolarDiagram()
            showAdvancedPolarDiagramForm()
        Else
            ThereIsNoLoadedFile()
        End If
    End Sub

    ''' <summary>
    ''' Copies the current language strings onto the form's title, menus, labels and group boxes.
    ''' Several are upper-cased, and the file selector label gets a trailing colon.
    ''' </summary>
    Private Sub SetAdvancedPolarDiagramFormLanguage()
        With form_AdvancedPolarDiagram
            .Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_TITLE.Trim
            .lbl_Title.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_TITLE.Trim.ToUpper
            .tsmi_File.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_FILE_MENUITEM.Trim.ToUpper
            .tsmi_View.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_VIEW_MENUITEM.Trim.ToUpper
            .lbl_FileSelector.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_FILESELECTOR.Trim & ":"
            .tsmi_Export.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_EXPORT_SUBMENUITEM.Trim
            .tsmi_Close.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_CLOSE_SUBMENUITEM.Trim
            .tsmi_UnitCdKlm.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_CDKLM_SUBMENUITEM.Trim
            .tsmi_UnitCd.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_CD_SUBMENUITEM.Trim
            .tsmi_Properties.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_PROPERTIES_SUBMENUITEM.Trim
            .grp_Properties.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_PLANE_PROPERTIES.Trim
            .lbl_DiagramLeftSide.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_DIAGRAM_LEFT_SIDE.Trim
            .lbl_DiagramRightSide.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_DIAGRAM_RIGHT_SIDE.Trim
            .grp_Zoom.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_ZOOM.Trim
            .lbl_Magnification.Text = libcore.GlobalLanguage.POLARDIAGRAM_FORM_MAGNIFICATION.Trim
        End With
    End Sub

    ''' <summary>
    ''' Copies the shared window icons, hover colors, border color and header color onto the form's
    ''' custom frame properties.
    ''' </summary>
    Private Sub SetAdvancedPolarDiagramFormStyle()
        With form_AdvancedPolarDiagram
            .ControlPanel_MinimizePanel_Icon = libcore.GlobalVariables.ControlPanel_MinimizePanel_Icon
            .ControlPanel_NormalizePanel_Icon = libcore.GlobalVariables.ControlPanel_NormalizePanel_Icon
            .ControlPanel_MaximazePanel_Icon = libcore.GlobalVariables.ControlPanel_MaximazePanel_Icon
            .ControlPanel_ClosePanel_Icon = libcore.GlobalVariables.ControlPanel_ClosePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = libcore.GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = libcore.GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = libcore.GlobalVariables.WindowBorderColor
            .WindowForm_HeaderColor = libcore.GlobalVariables.WindowHeaderColor
        End With
    End Sub
    ''' <summary>
    ''' Resets the form's controls for the loaded file. The track bar spans all Symmetrized_H
    ''' indices, the unit is cd, and track-bar mode is on with both plane combos disabled. Both
    ''' combos list every C-plane with index 0 selected, magnification is 1, and the file list is
    ''' rebuilt.
    ''' </summary>
    Private Sub setAdvanvedPolarDiagramFormDefaultValues()
        With form_AdvancedPolarDiagram
            .tb_TrackH.Minimum = 0
            ' For example, 25 C-planes give track positions 0-24. getAdvancedPolarDiagram turns
            ' each position into two half-plane indices.
            .tb_TrackH.Maximum = libcore.GlobalVariables.Symmetrized_H.Length - 1
            .tsmi_UnitCd.Checked = True
            .tsmi_UnitCdKlm.Checked = False
            .cbx_ShowUserDefinedHalfPlanes.Checked = False
            .cbx_DiagramLeftSide.Enabled = False
            .cbx_DiagramRightSide.Enabled = False
            .cbx_DiagramLeftSide.Items.Clear()
            .cbx_DiagramRightSide.Items.Clear()

            ' A combo item's index equals its Symmetrized_H index. getAdvancedPolarDiagram passes
            ' SelectedIndex straight on as the half-plane index, so the lists must keep this
            ' order.
            For i As Integer = 0 To libcore.GlobalVariables.Symmetrized_H.Length - 1
                .cbx_DiagramLeftSide.Items.Add("C" & libcore.GlobalVariables.Symmetrized_H(i).ToString)
                .cbx_DiagramRightSide.Items.Add("C" & libcore.GlobalVariables.Symmetrized_H(i).ToString)
            Next

            ' Setting SelectedIndex to 0 needs at least one entry; with an empty Symmetrized_H it
            ' throws.
            .cbx_DiagramLeftSide.SelectedIndex = 0
            .cbx_DiagramRightSide.SelectedIndex = 0
            .nud_Magnification.Value = 1.0
            ' The list is removed before being added again, so reopening the form does not
            ' duplicate its entries.
            libcore.GlobalFunctions.removeFileListFromFileSelector(.cbx_FileSelector)
            libcore.GlobalFunctions.addFileListToFileSelector(.cbx_FileSelector)
        End With
    End Sub
    ''' <summary>
    ''' Builds the temp path shared by rendering, display and export:
    ''' AppDataDir\temp\&lt;TempFileName&gt;_V&lt;TempFileVersion&gt;.PolarDiagram.wmf. For example,
    ''' TempFileName "lamp" with version 3 gives ...\temp\lamp_V3.PolarDiagram.wmf. The globals are
    ''' read at call time. No return type is declared, so the result is typed as Object and
    ''' converted to String where callers assign it.
    ''' </summary>
    Private Function getAdvancedPolarDiagramFilePath()
        Dim default_unit As String = "cd"
        Dim write_out As String = ""
        Dim fpath As String = ""
        Dim full_fpath As String = ""
        With form_AdvancedPolarDiagram
            write_out = libcore.GlobalVariables.TempFileName & "_V" & libcore.GlobalVariables.TempFileVersion & ".PolarDiagram.wmf"
            fpath = LocalVariables.AppDataDir & "\temp"
            full_fpath = fpath & "\" & write_out.ToString
        End With
        Return full_fpath
    End Function
    ''' <summary>
    ''' Wires the form's controls to the handlers in this file. AdvancedPolarDiagram_Click runs this
    ''' once per form instance. The handlers take no parameters, which VB accepts through relaxed
    ''' delegate conversion.
    ''' </summary>
    Private Sub setAdvancedPolarDiagramFormHandlers()
        With form_AdvancedPolarDiagram
            AddHandler .tsmi_UnitCd.Click, AddressOf changeAdvancedPolarDiagramValuesToCd
            AddHandler .tsmi_UnitCdKlm.Click, AddressOf changeAdvancedPolarDiagramValuesToCdKlm
            AddHandler .tsmi_Export.Click, AddressOf exportAdvancedPolarDiagram
            AddHandler .tsmi_Properties.Click, AddressOf loadPolarDiagramProperties
            AddHandler .tb_TrackH.Scroll, AddressOf scrollAdvancedPolarDiagramTrackBar
            AddHandler .tsmi_Close.Click, AddressOf closeAdvancedPolarDiagramForm
            AddHandler .pnl_CloseWindow.Click, AddressOf closeAdvancedPolarDiagramForm
            AddHandler .cbx_FileSelector.SelectedIndexChanged, AddressOf changeAdvancedPolarDiagramFileSelector
            AddHandler .cbx_ShowUserDefinedHalfPlanes.CheckedChanged, AddressOf changeAdvancedPolarDiagramShowSelectedHalfPlanes
            AddHandler .cbx_DiagramRightSide.SelectedIndexChanged, AddressOf changePolarDiagramSelectedIntDistrPlane
            AddHandler .cbx_DiagramLeftSide.SelectedIndexChanged, AddressOf changePolarDiagramSelectedIntDistrPlane
            AddHandler .nud_Magnification.ValueChanged, AddressOf changeAdvancedPolarDiagramMagnification
        End With
    End Sub

    Private Sub loadPolarDiagramProperties()
        ' Opens the shared properties form with the "Polar diagram" key.
        loadPropertiesForm("Polar diagram")
    End Sub

    ''' <summary>
    ''' Logs the source file name and the wmf path, separated by CR LF, then passes that path to
    ''' exportDiagram. The path comes from the current globals, computed the same way
    ''' getAdvancedPolarDiagram computed it when rendering.
    ''' </summary>
    Private Sub exportAdvancedPolarDiagram()
        Dim polar_diagram_filepath As String = getAdvancedPolarDiagramFilePath()
        libcore.GlobalFunctions.createLog("Polar Diagram", "exportAdvancedPolarDiagram", "Click export diagram button", "OK", "Filename: " + libcore.GlobalVariables.Filename + Chr(13) + Chr(10) + "Diagram filename: " & polar_diagram_filepath)
        libcore.GlobalFunctions.exportDiagram(polar_diagram_filepath)
    End Sub

    ''' <summary>
    ''' Renders the diagram of another opened file picked in the form's selector. That file is
    ''' loaded into the globals for the moment, the track bar and both plane lists are rebuilt for
    ''' its C-planes, and the diagram is redrawn. The Finally block reloads currentLoadedFileIndex,
    ''' so the globals return to the main file even when drawing fails. BeginUpdate and EndUpdate
    ''' hold back combo repaints during the refill.
    ''' </summary>
    Private Sub changeAdvancedPolarDiagramFileSelector()
        With form_AdvancedPolarDiagram
            Dim i As Integer = libcore.GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            ' -1 means no opened file matches the selection, so nothing is loaded or drawn.
            If i = -1 Then Exit Sub

            Try
                .cbx_DiagramLeftSide.BeginUpdate()
                .cbx_DiagramRightSide.BeginUpdate()
                openFileWithoutShowingChanges(i)

                ' Maximum is taken from the newly loaded file before Value is reset. Setting Value
                ' in code does not raise Scroll, so the track bar triggers no extra redraw.
                .tb_TrackH.Minimum = 0
                .tb_TrackH.Maximum = libcore.GlobalVariables.Symmetrized_H.Length - 1
                .tb_TrackH.Value = 0
                .tb_TrackH.Enabled = True
                ' With the flag set, unchecking the box, clearing the items and setting
                ' SelectedIndex below do not each start a load-render-restore cycle through
                ' changePolarDiagramSelectedIntDistrPlane.
                _isPolarDiagramSelectedFileChanged = True
                .cbx_ShowUserDefinedHalfPlanes.Checked = False
                .cbx_DiagramLeftSide.Items.Clear()
                .cbx_DiagramRightSide.Items.Clear()

                For ii As Integer = 0 To libcore.GlobalVariables.Symmetrized_H.Length - 1
                    .cbx_DiagramLeftSide.Items.Add("C" & libcore.GlobalVariables.Symmetrized_H(ii).ToString)
                    .cbx_DiagramRightSide.Items.Add("C" & libcore.GlobalVariables.Symmetrized_H(ii).ToString)
                Next

                ' Guards a file without C-planes, where SelectedIndex 0 would throw.
                If .cbx_DiagramLeftSide.Items.Count > 0 Then
                    .cbx_DiagramLeftSide.SelectedIndex = 0
                    .cbx_DiagramRightSide.SelectedIndex = 0
                End If

                .nud_Magnification.Value = 1.0
                getAdvancedPolarDiagram()
                showAdvancedPolarDiagramForm()
            Catch ex As Exception
                ' Any exception from loading or drawing only shows its message; the Finally block
                ' still runs.
                MessageBox.Show("Picture loading error: " & ex.Message)
            Finally
                ' This reload runs on both the success and error paths, so the main window keeps
                ' its own file's data after the preview.
                openFileWithoutShowingChanges(libcore.GlobalFunctions.currentLoadedFileIndex)
                .cbx_DiagramLeftSide.EndUpdate()
                .cbx_DiagramRightSide.EndUpdate()
                _isPolarDiagramSelectedFileChanged = False
            End Try

        End With
    End Sub

    ''' <summary>
    ''' Redraws at the new magnification. The selected file is loaded around the redraw because
    ''' getAdvancedPolarDiagram reads only the globals; the main file is restored afterwards.
    ''' </summary>
    Private Sub changeAdvancedPolarDiagramMagnification()
        With form_AdvancedPolarDiagram
            Dim i As Integer = libcore.GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If i = -1 Then Exit Sub

            openFileWithoutShowingChanges(i)
            getAdvancedPolarDiagram()
            showAdvancedPolarDiagramForm()
            openFileWithoutShowingChanges(libcore.GlobalFunctions.currentLoadedFileIndex)
        End With
    End Sub

    Private Sub changePolarDiagramSelectedIntDistrPlane()
        ' Returns early while changeAdvancedPolarDiagramFileSelector is rebuilding the plane
        ' lists.
        If _isPolarDiagramSelectedFileChanged Then Exit Sub

        With form_AdvancedPolarDiagram
            Dim i As Integer = libcore.GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If i = -1 Then Exit Sub

            openFileWithoutShowingChanges(i)
            getAdvancedPolarDiagram()
            showAdvancedPolarDiagramForm()
            openFileWithoutShowingChanges(libcore.GlobalFunctions.currentLoadedFileIndex)
        End With
    End Sub

    ''' <summary>
    ''' Switches between track-bar mode and user-picked planes, keeping only the active input
    ''' enabled. getAdvancedPolarDiagram reads the same checkbox to decide which input sets the half
    ''' planes, and the call below redraws.
    ''' </summary>
    Private Sub changeAdvancedPolarDiagramShowSelectedHalfPlanes()
        With form_AdvancedPolarDiagram
            If .cbx_ShowUserDefinedHalfPlanes.Checked Then
                .tb_TrackH.Enabled = False
                .cbx_DiagramLeftSide.Enabled = True
                .cbx_DiagramRightSide.Enabled = True
            Else
                .tb_TrackH.Enabled = True
                .cbx_DiagramLeftSide.Enabled = False
                .cbx_DiagramRightSide.Enabled = False
            End If
            changePolarDiagramSelectedIntDistrPlane()
        End With
    End Sub
    ''' <summary>
    ''' Checks cd and clears cd/klm so exactly one unit item is checked when getAdvancedPolarDiagram
    ''' reads them. The selected file is loaded around the redraw and the main file is restored
    ''' after it.
    ''' </summary>
    Private Sub changeAdvancedPolarDiagramValuesToCd()
        With form_AdvancedPolarDiagram
            Dim i As Integer = libcore.GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If i = -1 Then Exit Sub

            openFileWithoutShowingChanges(i)
            .tsmi_UnitCd.Checked = True
            .tsmi_UnitCdKlm.Checked = False
            getAdvancedPolarDiagram()
            showAdvancedPolarDiagramForm()
            openFileWithoutShowingChanges(libcore.GlobalFunctions.currentLoadedFileIndex)
        End With

    End Sub

    ''' <summary>
    ''' Mirror of the cd handler: checks cd/klm, clears cd, redraws, and restores the main file.
    ''' </summary>
    Private Sub changeAdvancedPolarDiagramValuesToCdKlm()
        With form_AdvancedPolarDiagram
            Dim i As Integer = libcore.GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If i = -1 Then Exit Sub

            openFileWithoutShowingChanges(i)
            .tsmi_UnitCd.Checked = False
            .tsmi_UnitCdKlm.Checked = True
            getAdvancedPolarDiagram()
            showAdvancedPolarDiagramForm()
            openFileWithoutShowingChanges(libcore.GlobalFunctions.currentLoadedFileIndex)
        End With

    End Sub

    Private Sub scrollAdvancedPolarDiagramTrackBar()
        With form_AdvancedPolarDiagram
            ' In user-defined mode the planes come from the combos, so moving the track bar would
            ' not change the drawing.
            If .cbx_ShowUserDefinedHalfPlanes.Checked Then
                Exit Sub
            End If

            Dim i As Integer = libcore.GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If i = -1 Then Exit Sub

            openFileWithoutShowingChanges(i)
            getAdvancedPolarDiagram()
            showAdvancedPolarDiagramForm()
            openFileWithoutShowingChanges(libcore.GlobalFunctions.currentLoadedFileIndex)
        End With
    End Sub
    ''' <summary>
    ''' Renders the diagram to the temp wmf. It gives the renderer the data, flux, unit,
    ''' magnification, colors, fonts and visibility flags from the globals and form controls, picks
    ''' two half planes, and calls createPolarDiagram. The picture box image is disposed first
    ''' because an Image from Image.FromFile keeps its file locked, which would block overwriting
    ''' it. Using disposes the renderer afterwards.
    ''' </summary>
    Private Sub getAdvancedPolarDiagram()
        Dim polar_diagram_filepath As String = getAdvancedPolarDiagramFilePath()
        With form_AdvancedPolarDiagram
            If .pbx_PolarDiagram.Image IsNot Nothing Then .pbx_PolarDiagram.Image.Dispose()

            Using obj As New libvisualization.PolarDiagram.AdvancedPolarDiagram
                obj.filepath = polar_diagram_filepath
                obj.isAnimated = False
                obj.HorizontalAngles = libcore.GlobalVariables.Symmetrized_H
                obj.VerticalAngles = libcore.GlobalVariables.Symmetrized_V
                obj.O_IntDistr = libcore.GlobalVariables.Symmetrized_IntDistrTable
                obj.CandelaMultiplier = libcore.GlobalVariables.CandellaMultiplier
                obj.MBCP = libcore.GlobalVariables.MBCP
                Dim lumens_per_lamp As Double = libcore.GlobalVariables.LumensPerLamp
                ' A LumensPerLamp of -1 selects ABS_TotalFlux; any other value selects
                ' REL_TotalFlux.
                If lumens_per_lamp = -1 Then
                    obj.TotalFlux = libcore.GlobalVariables.ABS_TotalFlux
                Else
                    obj.TotalFlux = libcore.GlobalVariables.REL_TotalFlux
                End If

                ' The unit starts as cd. If both menu items were checked, the later cd test wins.
                obj.TypeOfIntValuesOnDiagram = "cd"
                If .tsmi_UnitCdKlm.Checked = True Then obj.TypeOfIntValuesOnDiagram = "cd/klm"
                If .tsmi_UnitCd.Checked = True Then obj.TypeOfIntValuesOnDiagram = "cd"
                ' The NumericUpDown Value is a Decimal and is converted on assignment.
                obj.Magnification = .nud_Magnification.Value
                obj.Set_BackgroundColor = libcore.GlobalVariables.PolarDiagram_BackGroundColor
                obj.Set_Diagram_BackgroundColor = libcore.GlobalVariables.PolarDiagram_Diagram_BackgroundColor
                obj.Set_Diagram_Lines_Color = libcore.GlobalVariables.PolarDiagram_Diagram_MainLines_Color
                obj.Set_Diagram_SubLines_Color = libcore.GlobalVariables.PolarDiagram_Diagram_SublinesColor
                obj.Set_Diagram_BorderLines_Color = libcore.GlobalVariables.PolarDiagram_Diagram_BorderLines_Color
                obj.showMBCP = libcore.GlobalVariables.PolarDiagram_ShowMaxIntensity
                obj.showTotalFlux = libcore.GlobalVariables.PolarDiagram_ShowTotalLumen
                obj.Set_ShowIntensityValues = libcore.GlobalVariables.PolarDiagram_ShowIntensityValues
                obj.Set_ShowAngles = libcore.GlobalVariables.PolarDiagram_ShowAngles
                obj.Set_ShowInformationOfPlanes = libcore.GlobalVariables.PolarDiagram_ShowInformationOfPlanes
                obj.Set_ShowUnit = libcore.GlobalVariables.PolarDiagram_ShowUnit
                obj.Set_PenColor_For_C0_C180 = libcore.GlobalVariables.PolarDiagram_DefaultColorOfC0_180
                obj.Set_PenColor_For_C90_C270 = libcore.GlobalVariables.PolarDiagram_DefaultColorOfC90_270
                obj.Set_PenColor_Under_Rotation = libcore.GlobalVariables.PolarDiagram_DefaultColor_RotatedDiagram
                obj.Set_AnglesFontFamily = libcore.GlobalVariables.PolarDiagram_AnglesFontType
                obj.Set_ValuesFontFamily = libcore.GlobalVariables.PolarDiagram_ValuesFontType
                obj.Set_InformationsFontFamily = libcore.GlobalVariables.PolarDiagram_InformationsFontType
                obj.Set_UnitInformationFontFamily = libcore.GlobalVariables.PolarDiagram_UnitInformationFontType
                obj.Set_AnglesColor = libcore.GlobalVariables.PolarDiagram_AnglesColor
                obj.Set_ValuesColor = libcore.GlobalVariables.PolarDiagram_ValuesColor
                obj.Set_ValuesBackgroundColor = libcore.GlobalVariables.PolarDiagram_Values_BackGroundColor
                obj.Set_InformationsColor = libcore.GlobalVariables.PolarDiagram_InformationsColor
                obj.Set_UnitInformation_Color = libcore.GlobalVariables.PolarDiagram_UnitInformation_Color
                obj.Set_UnitInformation_BackgroundColor = libcore.GlobalVariables.PolarDiagram_UnitInformation_BackgroundColor
                ' The right-side combo sets half plane 1 and the left-side combo sets half plane
                ' 2. Both are Symmetrized_H indices, because the combo lists were filled in that
                ' order.
                If .cbx_ShowUserDefinedHalfPlanes.Checked = True Then
                    obj.Set_Horizontal_HalfPlane1_For_Rotation_Diagram = .cbx_DiagramRightSide.SelectedIndex
                    obj.Set_Horizontal_HalfPlane2_For_Rotation_Diagram = .cbx_DiagramLeftSide.SelectedIndex
                    obj.isAnimated = True
                Else
                    ' These two values are replaced by whichever of the four cases below applies;
                    ' the cases cover every position from 0 to Maximum. A trace with Maximum 24:
                    ' position 0 gives planes 0 and 12, position 5 gives 4 and 16, position 15
                    ' gives 14 and 2, and position 24 gives 24 and 12.
                    obj.Set_Horizontal_HalfPlane1_For_Rotation_Diagram = .tb_TrackH.Value - 1
                    obj.Set_Horizontal_HalfPlane2_For_Rotation_Diagram = .tb_TrackH.Maximum / 2 + .tb_TrackH.Value - 1

                    ' Position 0 leaves isAnimated False; every other position sets it True.
                    If .tb_TrackH.Value = 0 Then
                        obj.Set_Horizontal_HalfPlane2_For_Rotation_Diagram = (libcore.GlobalVariables.Symmetrized_H.Length - 1) / 2
                        obj.Set_Horizontal_HalfPlane1_For_Rotation_Diagram = 0
                    End If
                    ' In the first half, plane 1 is one index before the position and plane 2 lies
                    ' Maximum/2 further on. With Maximum 24, position 12 gives 11 and 23.
                    If (.tb_TrackH.Maximum / 2 >= .tb_TrackH.Value) And (.tb_TrackH.Value > 0) Then
                        obj.Set_Horizontal_HalfPlane1_For_Rotation_Diagram = .tb_TrackH.Value - 1
                        obj.Set_Horizontal_HalfPlane2_For_Rotation_Diagram = .tb_TrackH.Maximum / 2 + .tb_TrackH.Value - 1
                        obj.isAnimated = True
                    End If
                    ' In the second half, plane 2 wraps back to position minus Maximum/2 minus 1.
                    ' With Maximum 24, position 13 gives 12 and 0.
                    If (.tb_TrackH.Maximum / 2 < .tb_TrackH.Value) And (.tb_TrackH.Value < .tb_TrackH.Maximum) Then
                        obj.Set_Horizontal_HalfPlane1_For_Rotation_Diagram = .tb_TrackH.Value - 1
                        obj.Set_Horizontal_HalfPlane2_For_Rotation_Diagram = .tb_TrackH.Value - .tb_TrackH.Maximum / 2 - 1
                        obj.isAnimated = True
                    End If
                    ' The last position uses Maximum itself as plane 1 rather than position minus
                    ' 1.
                    If .tb_TrackH.Maximum = .tb_TrackH.Value Then
                        obj.Set_Horizontal_HalfPlane2_For_Rotation_Diagram = (libcore.GlobalVariables.Symmetrized_H.Length - 1) / 2
                        obj.Set_Horizontal_HalfPlane1_For_Rotation_Diagram = .tb_TrackH.Maximum
                        obj.isAnimated = True
                    End If
                End If

                ' Writes to obj.filepath; showAdvancedPolarDiagramForm then reads the file from
                ' the same computed path.
                obj.createPolarDiagram()
            End Using
        End With
    End Sub

    ''' <summary>
    ''' Loads the rendered wmf into the picture box, zoomed to fit, and shows the form on top. If no
    ''' file exists at the path, only a message box appears and the form is not shown. The loaded
    ''' image keeps the file open until the next render or closing disposes it.
    ''' </summary>
    Private Sub showAdvancedPolarDiagramForm()
        With form_AdvancedPolarDiagram
            Dim polar_diagram_filepath As String = getAdvancedPolarDiagramFilePath()

            If System.IO.File.Exists(polar_diagram_filepath) Then
                .pbx_PolarDiagram.Image = Image.FromFile(polar_diagram_filepath.Replace("\", "/"))
                .pbx_PolarDiagram.SizeMode = PictureBoxSizeMode.Zoom
                .Show()
                .BringToFront()
            Else
                MsgBox("Polar diagram is missing.")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Releases the image first, then closes and disposes the form. The next diagram click sees
    ''' IsDisposed and builds a new instance, which receives its own handlers.
    ''' </summary>
    Private Sub closeAdvancedPolarDiagramForm()
        With form_AdvancedPolarDiagram
            If .pbx_PolarDiagram.Image IsNot Nothing Then
                .pbx_PolarDiagram.Image.Dispose()
            End If
            .Close()
            .Dispose()
        End With
    End Sub
#End Region

#Region "3D Polar Plot"
    ''' <summary>
    ''' Opens the 3D plot window with the same license check and disposed-instance replacement as
    ''' the 2D diagram. With a file loaded, it sets language, handlers, style, default properties
    ''' and intensity data, then shows the window; otherwise it reports that no file is loaded.
    ''' </summary>
    Private Sub show_3D_polarPlot_click(sender As Object, e As EventArgs) Handles tsb_3D_polar_plot.Click, tsmi_Lamp_3DPolarPlot.Click, tsmi_Indoor_3DPolarPlot.Click, tsmi_Outdoor_3DPolarPlot.Click, tsmi_Flood_3DPolarPlot.Click
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        If PolarPlot3DWindow.IsDisposed Then PolarPlot3DWindow = New libvisualization._3DPlotter_FORM

        If Is_There_File_Succesfully_Loaded() = True Then
            setPolarPlotFormLanguage()
            addPolarPlotEventHandlers()
            addPolatPlotFormStyle()
            setPolarPlotDefaultProperties()
            addIntDistrTo3DPolarPlot()
            showPolarPlotForm()
        Else
            ThereIsNoLoadedFile()
        End If
    End Sub


#End Region

End Class
