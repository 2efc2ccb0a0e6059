Imports libcalculation
Imports libcore
Imports libcore.GlobalFunctions
Imports libcore.GlobalLanguage
Imports libcore.GlobalVariables
Imports libevaluation
Imports libmanager
Imports libtools
Imports libvisualization

Partial Public Class Main
    Inherits Form

#Region "Var"

    ' The table windows whose buttons have already been wired to the handlers in this file.
    Private IntensityTable_HandlersSetFor As Object = Nothing
    Private LuminanceTable_HandlersSetFor As Object = Nothing

#End Region 'Variables in main.vb file

#Region "ResolutionTool"

    ''' <summary>
    ''' Copies the language strings onto the tool's controls, trimmed. The title label takes the
    ''' form name in upper case, and the two step labels get a trailing colon.
    ''' </summary>
    Private Sub setResolutionToolLanguage()
        With form_ResolutionTool
            .Text = RESOLUTION_TOOL_FORMNAME.Trim
            .lbl_Title.Text = RESOLUTION_TOOL_FORMNAME.Trim.ToUpper
            .lbl_FileSelector.Text = RESOLUTION_TOOL_FILESELECTOR.Trim
            .lbl_stepOfCTitle.Text = RESOLUTION_TOOL_LABELTITLE1.Trim + ":"
            .lbl_stepOfGTitle.Text = RESOLUTION_TOOL_LABELTITLE2.Trim + ":"
            .btn_Apply.Text = RESOLUTION_TOOL_BUTTON1.Trim
            .btn_Close.Text = RESOLUTION_TOOL_BUTTON2.Trim
            .grp_Properties.Text = RESOLUTION_TOOL_GROUPBOX1.Trim
        End With
    End Sub

    ''' <summary>
    ''' Preselects the string items "15" in the C step selector and "1" in the G step selector. The
    ''' file selector is emptied and then filled again, so it reflects the file list at the time of
    ''' each call.
    ''' </summary>
    Private Sub setResolutionToolDefaultValues()
        With form_ResolutionTool
            .cbxSelectorOfStepForC.SelectedItem = "15"
            .cbxSelectorOfStepForG.SelectedItem = "1"
            removeFileListFromFileSelector(.cbxFileSelector)
            addFileListToFileSelector(.cbxFileSelector)
        End With
    End Sub

    ''' <summary>
    ''' Resamples the selected file's intensity distribution to the chosen C and G steps and
    ''' rescales it against the original total flux. It then asks whether to overwrite that file or
    ''' save the result as new file(s), and afterwards reloads the file shown in the main window.
    ''' </summary>
    Private Sub applyResolutionTool()

        ' An Info message appears on the tool's InformationLabel at once. It is later replaced by
        ' a Success or Failed text, but that text is shown again only when isMessageShowed is set.
        Dim MessagePanel As New Control_MessagePanel
        Dim isMessageShowed As Boolean = False

        MessagePanel.Message = RESOLUTION_TOOL_OPERATION_MESSAGE2
        MessagePanel.MessageIndicator = Control_MessagePanel.MessageType.Info
        MessagePanel.MessagePanelName = form_ResolutionTool.InformationLabel
        MessagePanel.Show()

        ' On -1 the method returns before anything is loaded, so the reload at the end is skipped
        ' as well.
        Dim fileIndex As Integer = getOpenedFileListIndexFromFileSelector(form_ResolutionTool.cbxFileSelector)
        If fileIndex = -1 Then
            Exit Sub
        End If
        ' Loads the selected file, which need not be the one on display, before its Symmetrized_H,
        ' Symmetrized_V and Symmetrized_IntDistrTable are handed to the converter.
        openFileWithoutShowingChanges(fileIndex)
        Try

            Using DistributionConverter As New DistributionConverter()

                ' Val reads the leading number of the selected item: "15" gives 15 and "2.5" gives
                ' 2.5. The resulting Double is then passed on through Double.Parse.
                DistributionConverter.HSTEP = Double.Parse(Val(form_ResolutionTool.cbxSelectorOfStepForC.SelectedItem))
                DistributionConverter.VSTEP = Double.Parse(Val(form_ResolutionTool.cbxSelectorOfStepForG.SelectedItem))
                DistributionConverter.O_HorizontalAngles = Symmetrized_H
                DistributionConverter.O_VerticalAngles = Symmetrized_V
                DistributionConverter.O_IntDistr = Symmetrized_IntDistrTable

                ' These three arrays are the converter's output on the new angle steps; the
                ' original globals are still unchanged at this point.
                Dim new_H() As Double = DistributionConverter.getHorizontalAngles()
                Dim new_V() As Double = DistributionConverter.getVerticalAngles()
                Dim new_IntDistr(,) As Double = DistributionConverter.getIntDistr()
                ' Total flux of the resampled grid is computed with the file's CandellaMultiplier.
                ' It is passed with the original ABS_TotalFlux to convertTotalFluxToValue, and the
                ' table it returns replaces new_IntDistr.
                Using LumenCalculator As New LumenCalculator
                    LumenCalculator.O_CandelaMultiplier = CandellaMultiplier
                    LumenCalculator.O_HorizontalAngles = new_H
                    LumenCalculator.O_VerticalAngles = new_V
                    LumenCalculator.O_IntDistr = new_IntDistr
                    Dim new_ABSTotalFlux As Double = LumenCalculator.getTotalFlux()
                    new_IntDistr = DistributionConverter.convertTotalFluxToValue(ABS_TotalFlux, new_ABSTotalFlux, new_IntDistr)

                    ' Cancel discards the results without writing. Yes and No both overwrite the
                    ' globals first, because the save routines take no data arguments. Yes then
                    ' saves into the selected file's index, and No saves as new file(s).
                    Select Case MsgBox(FLUXCONVERTER_TOOL_QUESTIONS_1.Trim, MsgBoxStyle.YesNoCancel)
                        Case MsgBoxResult.Cancel
                            '---do nothing
                        Case MsgBoxResult.Yes
                            ' The same two type values are set in the No branch; in both cases
                            ' they change before the save call runs.
                            Original_HType = 4
                            Original_VType = 1
                            '---change data in the file
                            Symmetrized_H = new_H
                            Symmetrized_V = new_V
                            Symmetrized_IntDistrTable = new_IntDistr
                            Call saveModificationIntoTempFile(fileIndex)
                            isMessageShowed = True ' show the message only one time. ( if Yes was selected )
                        Case MsgBoxResult.No
                            '---save the datas as new file(s). --> New window/windows will be opened.
                            Original_HType = 4
                            Original_VType = 1
                            Symmetrized_H = new_H
                            Symmetrized_V = new_V
                            Symmetrized_IntDistrTable = new_IntDistr
                            Call saveAsTempFileIntoNewFile()
                            isMessageShowed = True ' show the message only one time. ( if No was selected )
                    End Select

                End Using

            End Using

            ' Reached after any of the three answers. On Cancel the Success text is set but never
            ' shown, because isMessageShowed is still False.
            MessagePanel.Message = RESOLUTION_TOOL_OPERATION_MESSAGE1
            MessagePanel.MessageIndicator = Control_MessagePanel.MessageType.Success

        Catch ex As Exception
            ' Any exception from loading, converting, flux calculation or saving lands here. It is
            ' logged, shown in a message box, and then shown as a Failed message on the panel.
            createLog("Resolution Tool", "", "Calculate resolution IntDistr", "Exception", ex.Message)
            MsgBox(ex.Message)

            MessagePanel.Message = RESOLUTION_TOOL_ERROR_MESSAGE1
            MessagePanel.MessageIndicator = Control_MessagePanel.MessageType.Failed
            isMessageShowed = True
        End Try

        ' The reload that follows runs on every path past the file-index check, including after an
        ' exception, and always targets currentLoadedFileIndex rather than fileIndex.
        If isMessageShowed = True Then
            MessagePanel.MessagePanelName = form_ResolutionTool.InformationLabel
            MessagePanel.Show()
        End If

        '----reload the original file to see the actual dimension data.
        openFileWithShowingChanges(currentLoadedFileIndex)
    End Sub

    ''' <summary>
    ''' Dispose follows Close, so this window instance cannot be reused afterwards.
    ''' </summary>
    Private Sub closeResolutionTool()
        With form_ResolutionTool
            .Close()
            .Dispose()
        End With
    End Sub

#End Region 'ResolutionTool

#Region "IntensityTable"

    ''' <summary>
    ''' Handles five menu and toolbar entries. A disposed window is replaced first. Style, handlers,
    ''' data and language are then applied before Show; with no loaded file, only
    ''' ThereIsNoLoadedFile runs.
    ''' </summary>
    Private Sub show_intDistrTable(sender As Object, e As EventArgs) Handles tsmi_Lamp_IntTable.Click, tsmi_Indoor_IntTable.Click, tsmi_Outdoor_IntTable.Click, tsmi_Flood_IntTable.Click, tsb_intDistr_table.Click

        If IntensityTable.IsDisposed Then
            IntensityTable = New IntensityTableForm
        End If

        If Is_There_File_Succesfully_Loaded() = True Then
            Set_IntensityTable_WindowStyle()
            Set_EventHandler_For_IntensityTable()
            Set_Parameters_For_IntensityTable()
            set_intDistrTable_language()
            IntensityTable.Show()
        Else
            ThereIsNoLoadedFile()
        End If


    End Sub

    ''' <summary>
    ''' Wires the table window's buttons to the routines in this region. Every view and unit toggle
    ''' ends by rebuilding the grid.
    ''' </summary>
    Private Sub Set_EventHandler_For_IntensityTable()
        If IntensityTable_HandlersSetFor Is IntensityTable Then
            Exit Sub
        End If
        IntensityTable_HandlersSetFor = IntensityTable
        AddHandler IntensityTable.AdvancedTable_For_IntensityTable_BTN.Click, AddressOf GetAdvancedIntensityTable
        AddHandler IntensityTable.DefaultTable_For_IntensityTable_BTN.Click, AddressOf GetDefaultIntensityTable
        AddHandler IntensityTable.Refresh_For_IntensityTable.Click, AddressOf Refresh_IntensityTable
        AddHandler IntensityTable.ValuesInCd_For_IntensityTable.Click, AddressOf ValuesInCd_IntensityTable
        AddHandler IntensityTable.ValuesInCdklm_For_IntensityTable.Click, AddressOf ValuesInCdklm_IntensityTable

        AddHandler IntensityTable.IntensityTable_ExportToClipboard_btn.Click, AddressOf IntensityTable_Export_To_Clipboard
        AddHandler IntensityTable.IntensityTable_ExportToCSVfile_btn.Click, AddressOf IntensityTable_Export_To_CSVfile
        AddHandler IntensityTable.IntensityTable_ExportToTXTfile_btn.Click, AddressOf IntensityTable_Export_To_TXTfile

        AddHandler IntensityTable.Properties_For_IntensityTableForm.Click, AddressOf IntensityTableForm_Properties_ClickEvent
    End Sub

    Private Sub Set_IntensityTable_WindowStyle()
        IntensityTable.ControlPanel_MinimizePanel_Icon = GlobalVariables.ControlPanel_MinimizePanel_Icon
        IntensityTable.ControlPanel_NormalizePanel_Icon = GlobalVariables.ControlPanel_NormalizePanel_Icon
        IntensityTable.ControlPanel_MaximazePanel_Icon = GlobalVariables.ControlPanel_MaximazePanel_Icon
        IntensityTable.ControlPanel_ClosePanel_Icon = GlobalVariables.ControlPanel_ClosePanel_Icon
        IntensityTable.ControlPanel_BackgroundColor_ClosePanel_Hover = GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
        IntensityTable.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        IntensityTable.WindowForm_BorderColor = WindowBorderColor
        IntensityTable.WindowForm_HeaderColor = WindowHeaderColor
    End Sub

    ''' <summary>
    ''' The first view and unit come from GlobalVariables flags. If both view flags are true, the
    ''' default table wins; if neither is, no table is built until a toggle is clicked.
    ''' </summary>
    Private Sub Set_Parameters_For_IntensityTable()
        IntensityTable.IntensityTable_DGV.ColumnHeadersVisible = False
        IntensityTable.IntensityTable_DGV.RowHeadersVisible = False
        IntensityTable.IntensityTable_DGV.RowTemplate.Height = 20
        IntensityTable.DefaultTable_For_IntensityTable_BTN.Checked = GlobalVariables.IntensityTable_TableView_Default
        IntensityTable.AdvancedTable_For_IntensityTable_BTN.Checked = GlobalVariables.IntensityTable_TableView_Advanced
        IntensityTable.ValuesInCd_For_IntensityTable.Checked = GlobalVariables.IntensityTable_TableValues_CD
        IntensityTable.ValuesInCdklm_For_IntensityTable.Checked = GlobalVariables.IntensityTable_TableValues_CDKLM

        If IntensityTable.DefaultTable_For_IntensityTable_BTN.Checked Then
            Call GetDefaultIntensityTable()
        ElseIf IntensityTable.AdvancedTable_For_IntensityTable_BTN.Checked Then
            Call GetAdvancedIntensityTable()
        End If
    End Sub

    Private Sub set_intDistrTable_language()
        IntensityTable.Text = INTDISTR_TABLE_FORM_TITLE.Trim
        IntensityTable.lbl_Title.Text = INTDISTR_TABLE_FORM_TITLE.Trim
    End Sub

    ''' <summary>
    ''' The unit reads cd only when the cd toggle is checked; any other state, including neither
    ''' toggle checked, shows cd/klm.
    ''' </summary>
    Private Sub Set_IntensityTable_File_Informations()
        Dim info As String = ""

        info = info & "Filename: " & GlobalVariables.Filename
        If IntensityTable.ValuesInCd_For_IntensityTable.Checked = True Then
            info = info & "            " & "Unit: " & "cd"
        Else
            info = info & "            " & "Unit: " & "cd/klm"
        End If
        ' Shown only when the multiplier is not 1, rounded to three places (1.23456 gives 1.235).
        ' The extension match is case-sensitive, so only the listed spellings get a label.
        If CandellaMultiplier <> 1 Then
            Select Case FileFormat
                Case ".IES", ".ies"
                    info = info & "            " & "Candela Multiplier: " & Math.Round(CandellaMultiplier, 3).ToString
                Case ".LDT", ".ldt"
                    info = info & "            " & "Conversion Factor: " & Math.Round(CandellaMultiplier, 3).ToString
            End Select
        End If

        IntensityTable.lbl_FileInformations.Text = info

    End Sub

    ''' <summary>
    ''' Clears the grid and rebuilds it in whichever view is checked; with neither view checked, the
    ''' grid stays empty.
    ''' </summary>
    Private Sub Refresh_IntensityTable()
        IntensityTable.IntensityTable_DGV.Rows.Clear()
        If IntensityTable.DefaultTable_For_IntensityTable_BTN.Checked = True Then
            Call GetDefaultIntensityTable()
        ElseIf IntensityTable.AdvancedTable_For_IntensityTable_BTN.Checked = True Then
            Call GetAdvancedIntensityTable()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the two unit toggles mutually exclusive before the rebuild reads them;
    ''' ValuesInCdklm_IntensityTable mirrors this.
    ''' </summary>
    Private Sub ValuesInCd_IntensityTable()
        IntensityTable.ValuesInCd_For_IntensityTable.Checked = True
        IntensityTable.ValuesInCdklm_For_IntensityTable.Checked = False
        Call Refresh_IntensityTable()
    End Sub

    Private Sub ValuesInCdklm_IntensityTable()
        IntensityTable.ValuesInCd_For_IntensityTable.Checked = False
        IntensityTable.ValuesInCdklm_For_IntensityTable.Checked = True
        Call Refresh_IntensityTable()
    End Sub

    ''' <summary>
    ''' Builds the grid from the file's stored angle counts. Row 0 holds the plane labels and column
    ''' 0 the angles, so 24 planes and 37 angles give 38 rows by 25 columns. The default toggle is
    ''' forced on because Set_Parameters can call this directly.
    ''' </summary>
    Private Sub GetDefaultIntensityTable()
        Dim HorizontalAnglesNumber = Global.libcore.GlobalVariables.HorizontalAnglesNumber
        Dim VerticalAnglesNumber = Global.libcore.GlobalVariables.VerticalAnglesNumber
        Dim Photometric_H_TEXT As String = "C"
        Dim Photometric_V_TEXT As String = "γ"

        Set_IntensityTable_File_Informations()

        IntensityTable.DefaultTable_For_IntensityTable_BTN.Checked = True
        IntensityTable.AdvancedTable_For_IntensityTable_BTN.Checked = False
        IntensityTable.IntensityTable_DGV.Rows.Clear()

        IntensityTable.IntensityTable_DGV.RowCount = VerticalAnglesNumber + 1
        IntensityTable.IntensityTable_DGV.ColumnCount = HorizontalAnglesNumber + 1

        ' The header letters follow TypeOfPhotometric; any value other than 1, 2 or 3 keeps the C
        ' and γ set at declaration.
        Select Case TypeOfPhotometric
            Case Is = 1
                Photometric_H_TEXT = "C"
                Photometric_V_TEXT = "γ"
            Case Is = 2
                Photometric_H_TEXT = "H"
                Photometric_V_TEXT = "V"
            Case Is = 3
                Photometric_H_TEXT = "X"
                Photometric_V_TEXT = "Y"
        End Select

        Dim half_factor As Double = 1

        ' For cd/klm every value is divided by the flux in klm. For example, 2500 lm gives
        ' half_factor 2.5, so 500 cd with multiplier 1 shows as 200. REL_TotalFlux is used unless
        ' LumensPerLamp is -1.
        If IntensityTable.ValuesInCdklm_For_IntensityTable.Checked Then
            If Not LumensPerLamp = -1 Then
                half_factor = REL_TotalFlux / 1000 '--convert to klm
            Else
                half_factor = ABS_TotalFlux / 1000 '--convert to klm
            End If
        Else
            half_factor = 1
        End If


        IntensityTable.IntensityTable_DGV.Rows(0).Cells(0).Value = Photometric_V_TEXT.ToString
        For C_index = 1 To HorizontalAnglesNumber
            IntensityTable.IntensityTable_DGV.Rows(0).Cells(C_index).Value = Photometric_H_TEXT.ToString & Global.libcore.GlobalVariables.HorizontalAngles(C_index - 1).ToString
        Next
        For G_index = 1 To VerticalAnglesNumber
            IntensityTable.IntensityTable_DGV.Rows(G_index).Cells(0).Value = Global.libcore.GlobalVariables.VerticalAngles(G_index - 1).ToString & " °"
        Next

        For C_index = 1 To HorizontalAnglesNumber
            For G_index = 1 To VerticalAnglesNumber
                ' The source array is indexed (C, γ) while the grid runs γ down the rows, so the
                ' table appears transposed. Math.Round rounds halves to even, so 2.5 shows as 2.
                IntensityTable.IntensityTable_DGV.Rows(G_index).Cells(C_index).Value = Math.Round(Global.libcore.GlobalVariables.IntensityTable(C_index - 1, G_index - 1) * CandellaMultiplier / half_factor).ToString
            Next
        Next

        Call Set_Style_For_IntensityTable()
    End Sub

    ''' <summary>
    ''' Same layout and unit handling as the default table, but it reads the Symmetrized arrays and
    ''' takes the grid size from their lengths instead of the stored counts.
    ''' </summary>
    Private Sub GetAdvancedIntensityTable()
        Dim HorizontalAnglesNumber = Global.libcore.GlobalVariables.Symmetrized_H.Length
        Dim VerticalAnglesNumber = Global.libcore.GlobalVariables.Symmetrized_V.Length
        Dim Photometric_H_TEXT As String = "C"
        Dim Photometric_V_TEXT As String = "γ"

        Set_IntensityTable_File_Informations()

        IntensityTable.DefaultTable_For_IntensityTable_BTN.Checked = False
        IntensityTable.AdvancedTable_For_IntensityTable_BTN.Checked = True
        IntensityTable.IntensityTable_DGV.Rows.Clear()

        IntensityTable.IntensityTable_DGV.RowCount = VerticalAnglesNumber + 1
        IntensityTable.IntensityTable_DGV.ColumnCount = HorizontalAnglesNumber + 1
        Select Case TypeOfPhotometric
            Case Is = 1
                Photometric_H_TEXT = "C"
                Photometric_V_TEXT = "γ"
            Case Is = 2
                Photometric_H_TEXT = "H"
                Photometric_V_TEXT = "V"
            Case Is = 3
                Photometric_H_TEXT = "X"
                Photometric_V_TEXT = "Y"
        End Select

        Dim half_factor As Double = 1
        If IntensityTable.ValuesInCdklm_For_IntensityTable.Checked Then
            If Not LumensPerLamp = -1 Then
                half_factor = REL_TotalFlux / 1000 '--convert to klm
            Else
                half_factor = ABS_TotalFlux / 1000 '--convert to klm
            End If
        Else
            half_factor = 1
        End If

        IntensityTable.IntensityTable_DGV.Rows(0).Cells(0).Value = Photometric_V_TEXT.ToString
        For C_index = 0 To HorizontalAnglesNumber - 1
            IntensityTable.IntensityTable_DGV.Rows(0).Cells(C_index + 1).Value = Photometric_H_TEXT.ToString & Global.libcore.GlobalVariables.Symmetrized_H(C_index).ToString
        Next
        For G_index = 0 To VerticalAnglesNumber - 1
            IntensityTable.IntensityTable_DGV.Rows(G_index + 1).Cells(0).Value = Global.libcore.GlobalVariables.Symmetrized_V(G_index).ToString & " °"
        Next

        For C_index = 0 To HorizontalAnglesNumber - 1
            For G_index = 0 To VerticalAnglesNumber - 1
                IntensityTable.IntensityTable_DGV.Rows(G_index + 1).Cells(C_index + 1).Value = Math.Round(Global.libcore.GlobalVariables.Symmetrized_IntDistrTable(C_index, G_index) * CandellaMultiplier / half_factor).ToString
            Next
        Next

        Call Set_Style_For_IntensityTable()
    End Sub

    ''' <summary>
    ''' Must run after rows and columns exist, since it styles Rows(0) and Columns(0). Freezing them
    ''' keeps the angle labels visible while scrolling, and every column, the label column included,
    ''' ends up 60 pixels wide.
    ''' </summary>
    Private Sub Set_Style_For_IntensityTable()

        With IntensityTable.IntensityTable_DGV
            .BackgroundColor = System.Drawing.SystemColors.Control
            .BorderStyle = BorderStyle.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersVisible = False
            .Rows(0).Height = 20
            .RowHeadersVisible = False
            .AllowUserToResizeRows = False
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = False
            .AllowUserToOrderColumns = False
            .Rows(0).DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            .Rows(0).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
            .Columns(0).DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer))
            .MultiSelect = False
            .ReadOnly = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .RowTemplate.Height = 20
            .Rows(0).Frozen = True
            .Columns(0).Frozen = True
        End With

        For C_index = 0 To IntensityTable.IntensityTable_DGV.ColumnCount - 1
            IntensityTable.IntensityTable_DGV.Columns(C_index).Width = 60
        Next
    End Sub

    Private Sub IntensityTableForm_Properties_ClickEvent()
        loadPropertiesForm("Intensity table")
    End Sub

    ''' <summary>
    ''' All three intensity exports are gated on a full license; without one, setUserNotHaveLicense
    ''' is called and nothing is exported.
    ''' </summary>
    Private Sub IntensityTable_Export_To_Clipboard()
        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        libcore.GlobalFunctions.DataTableExport_To_ClipBoard(IntensityTable.IntensityTable_DGV)
    End Sub

    Private Sub IntensityTable_Export_To_CSVfile()
        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        ' The same grid goes to the file export with "CSV"; the TXT export below differs only in
        ' that argument.
        libcore.GlobalFunctions.DataTableExport_Into_File(IntensityTable.IntensityTable_DGV, "CSV")
    End Sub

    Private Sub IntensityTable_Export_To_TXTfile()
        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        libcore.GlobalFunctions.DataTableExport_Into_File(IntensityTable.IntensityTable_DGV, "TXT")
    End Sub

#End Region 'IntensityTable

#Region "Luminance Table"

    ''' <summary>
    ''' The license check comes first, before a disposed window is replaced or the loaded file is
    ''' checked, so unlicensed users never get a window.
    ''' </summary>
    Private Sub get_LuminanceTable(sender As Object, e As EventArgs) Handles tsmi_Indoor_LuminanceTable.Click, tsmi_Lamp_LuminanceTable.Click, tsmi_Outdoor_LuminanceTable.Click, tsmi_Flood_LuminanceTable.Click
        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        showLuminanceTable()
    End Sub

    ''' <summary>
    ''' The part of get_LuminanceTable behind the licence gate.
    ''' </summary>
    Private Sub showLuminanceTable()
        If LuminanceTable.IsDisposed Then
            LuminanceTable = New LuminanceTable_FORM
        End If
        If Is_There_File_Succesfully_Loaded() = True Then
            ' The table is refused only when Abase, Aend and Aside are all zero; any single
            ' non-zero dimension is enough to continue.
            If Abase = 0 And Aend = 0 And Aside = 0 Then
                MsgBox("There are no dimensions." & vbNewLine & vbNewLine & "To use luminance table evaluation you have to set dimensions. For this use the Dimension Manager.", MsgBoxStyle.Information)
            Else
                ' Set_FileInformations reads the unit menu checks, so it runs after
                ' Set_Default_Parameters_For_LuminanceTable, and the grid style is applied after
                ' the data is set.
                Call Set_Language_For_LuminanceTable()
                Call Set_Default_Parameters_For_LuminanceTable()
                Call Set_LuminanceTable_WindowStyle()
                Call Set_FileInformations_For_LuminanceTable()
                Call Set_EventHandler_For_LuminanceTable()
                Call Set_Parameters_For_LuminanceTable()
                Call Set_DatagridviewStyle_For_LuminanceTable()
                LuminanceTable.Show()
            End If
        Else
            ThereIsNoLoadedFile()
        End If

    End Sub

    Private Sub Set_LuminanceTable_WindowStyle()
        LuminanceTable.ControlPanel_MinimizePanel_Icon = GlobalVariables.ControlPanel_MinimizePanel_Icon
        LuminanceTable.ControlPanel_NormalizePanel_Icon = GlobalVariables.ControlPanel_NormalizePanel_Icon
        LuminanceTable.ControlPanel_MaximazePanel_Icon = GlobalVariables.ControlPanel_MaximazePanel_Icon
        LuminanceTable.ControlPanel_ClosePanel_Icon = GlobalVariables.ControlPanel_ClosePanel_Icon
        LuminanceTable.ControlPanel_BackgroundColor_ClosePanel_Hover = GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
        LuminanceTable.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        LuminanceTable.WindowForm_BorderColor = GlobalVariables.WindowBorderColor
        LuminanceTable.WindowForm_HeaderColor = GlobalVariables.WindowHeaderColor
    End Sub

    ''' <summary>
    ''' Every unit entry and view entry ends in Refresh_For_LuminanceTable, so the label and grid
    ''' follow the new selection.
    ''' </summary>
    Private Sub Set_EventHandler_For_LuminanceTable()
        If LuminanceTable_HandlersSetFor Is LuminanceTable Then
            Exit Sub
        End If
        LuminanceTable_HandlersSetFor = LuminanceTable
        AddHandler LuminanceTable.tsmi_valueIn_cdft2_LuminanceTable.Click, AddressOf Set_Value_cdft2_For_LuminanceTable
        AddHandler LuminanceTable.tsmi_valueIn_cdm2_LuminanceTable.Click, AddressOf Set_Value_cdm2_For_LuminanceTable
        AddHandler LuminanceTable.tsmi_valueIn_cdklmft2_LuminanceTable.Click, AddressOf Set_Value_cdklmft2_For_LuminanceTable
        AddHandler LuminanceTable.tsmi_valueIn_cdklmm2_LuminanceTable.Click, AddressOf Set_Value_cdklmm2_For_LuminanceTable

        AddHandler LuminanceTable.tsmi_Refresh.Click, AddressOf Refresh_For_LuminanceTable
        AddHandler LuminanceTable.tsmi_ToClipboard.Click, AddressOf Export_ToClipboard_For_LuminanceTable
        AddHandler LuminanceTable.tsmi_toCSV.Click, AddressOf Export_ToCSV_For_LuminanceTable
        AddHandler LuminanceTable.tsmi_toTXT.Click, AddressOf Export_ToTXT_For_LuminanceTable

        AddHandler LuminanceTable.tsmi_defaultTable.Click, AddressOf set_default_luminanceTable
        AddHandler LuminanceTable.tsmi_advancedTable.Click, AddressOf set_advanced_luminanceTable
    End Sub

    Private Sub Export_ToClipboard_For_LuminanceTable()
        libcore.GlobalFunctions.DataTableExport_To_ClipBoard(LuminanceTable.dgv_LuminanceTable)
    End Sub

    Private Sub Export_ToCSV_For_LuminanceTable()
        libcore.GlobalFunctions.DataTableExport_Into_File(LuminanceTable.dgv_LuminanceTable, "CSV")
    End Sub

    Private Sub Export_ToTXT_For_LuminanceTable()
        libcore.GlobalFunctions.DataTableExport_Into_File(LuminanceTable.dgv_LuminanceTable, "TXT")
    End Sub

    ''' <summary>
    ''' The first checked unit in the order cd/ft2, cd/(klm*ft2), cd/(klm*m2), cd/m2 decides the
    ''' label; with none checked, it stays cd/m2.
    ''' </summary>
    Private Sub Set_FileInformations_For_LuminanceTable()
        Dim textunit As String = "cd/m2"

        If LuminanceTable.tsmi_valueIn_cdft2_LuminanceTable.Checked = True Then
            textunit = "cd/ft2"
        ElseIf LuminanceTable.tsmi_valueIn_cdklmft2_LuminanceTable.Checked = True Then
            textunit = "cd/(klm*ft2)"
        ElseIf LuminanceTable.tsmi_valueIn_cdklmm2_LuminanceTable.Checked = True Then
            textunit = "cd/(klm*m2)"
        ElseIf LuminanceTable.tsmi_valueIn_cdm2_LuminanceTable.Checked = True Then
            textunit = "cd/m2"
        End If

        LuminanceTable.lbl_FileInformations.Text = "Filename: " & GlobalVariables.Filename & "       Values in the table in: " & textunit
    End Sub

    ''' <summary>
    ''' The two view entries are kept mutually exclusive before the refresh, as in
    ''' set_advanced_luminanceTable.
    ''' </summary>
    Private Sub set_default_luminanceTable()
        LuminanceTable.tsmi_defaultTable.Checked = True
        LuminanceTable.tsmi_advancedTable.Checked = False
        Refresh_For_LuminanceTable()
    End Sub

    Private Sub set_advanced_luminanceTable()
        LuminanceTable.tsmi_defaultTable.Checked = False
        LuminanceTable.tsmi_advancedTable.Checked = True
        Refresh_For_LuminanceTable()
    End Sub

    ''' <summary>
    ''' Each unit setter leaves exactly one unit checked, which the label logic and the rebuild
    ''' depend on, and then refreshes.
    ''' </summary>
    Private Sub Set_Value_cdft2_For_LuminanceTable()
        LuminanceTable.tsmi_valueIn_cdft2_LuminanceTable.Checked = True
        LuminanceTable.tsmi_valueIn_cdklmft2_LuminanceTable.Checked = False
        LuminanceTable.tsmi_valueIn_cdm2_LuminanceTable.Checked = False
        LuminanceTable.tsmi_valueIn_cdklmm2_LuminanceTable.Checked = False
        Refresh_For_LuminanceTable()
    End Sub

    Private Sub Set_Value_cdm2_For_LuminanceTable()
        LuminanceTable.tsmi_valueIn_cdft2_LuminanceTable.Checked = False
        LuminanceTable.tsmi_valueIn_cdklmft2_LuminanceTable.Checked = False
        LuminanceTable.tsmi_valueIn_cdm2_LuminanceTable.Checked = True
        LuminanceTable.tsmi_valueIn_cdklmm2_LuminanceTable.Checked = False
        Refresh_For_LuminanceTable()
    End Sub

    Private Sub Set_Value_cdklmft2_For_LuminanceTable()
        LuminanceTable.tsmi_valueIn_cdft2_LuminanceTable.Checked = False
        LuminanceTable.tsmi_valueIn_cdklmft2_LuminanceTable.Checked = True
        LuminanceTable.tsmi_valueIn_cdm2_LuminanceTable.Checked = False
        LuminanceTable.tsmi_valueIn_cdklmm2_LuminanceTable.Checked = False
        Refresh_For_LuminanceTable()
    End Sub

    Private Sub Set_Value_cdklmm2_For_LuminanceTable()
        LuminanceTable.tsmi_valueIn_cdft2_LuminanceTable.Checked = False
        LuminanceTable.tsmi_valueIn_cdklmft2_LuminanceTable.Checked = False
        LuminanceTable.tsmi_valueIn_cdm2_LuminanceTable.Checked = False
        LuminanceTable.tsmi_valueIn_cdklmm2_LuminanceTable.Checked = True
        Refresh_For_LuminanceTable()
    End Sub

    ''' <summary>
    ''' Label, then data, then style: the style step works on the rows that
    ''' Set_Parameters_For_LuminanceTable has just produced.
    ''' </summary>
    Private Sub Refresh_For_LuminanceTable()
        Call Set_FileInformations_For_LuminanceTable()
        Call Set_Parameters_For_LuminanceTable()
        Call Set_DatagridviewStyle_For_LuminanceTable()
    End Sub

#End Region ' Luminance Table

End Class
