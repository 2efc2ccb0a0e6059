Imports libcore.GlobalVariables

Imports libevaluation
Imports libvisualization
Imports libcore

Imports libtools

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "ExecuteTools"

#Region "General"
#End Region

#Region "Tool_Merge"
#End Region

#Region "Tool_Symmetrization"
#End Region

#Region "Tool_MountingConverter"
#End Region

#Region "Tool_FluxConvert"
#End Region

#Region "Tool_ResolutionConverter"
#End Region

#End Region

#Region "General"
#End Region


#Region "MergeTool"
    Private Sub setLanguageForMergeTool()
        With form_MergeTool_FORM

            ' The same trimmed form name is used for both the window caption and the title label.
            .Text = GlobalLanguage.MERGE_TOOL_FORMNAME.Trim
            .lbl_Title.Text = GlobalLanguage.MERGE_TOOL_FORMNAME.Trim

            .lbl_DownlightFileSelector.Text = GlobalLanguage.MERGE_TOOL_DOWNLIGHT_FILESELECTOR.Trim
            .lbl_UplightFileSelector.Text = GlobalLanguage.MERGE_TOOL_UPLIGHT_FILESELECTOR.Trim

            .btn_Apply.Text = GlobalLanguage.MERGE_TOOL_BUTTON1.Trim
            .btn_Close.Text = GlobalLanguage.MERGE_TOOL_BUTTON2.Trim

            ' Each selector is passed to removeFileListFromFileSelector before
            ' addFileListToFileSelector, so its list is rebuilt from the opened files each time
            ' the captions are set rather than appended to.
            GlobalFunctions.removeFileListFromFileSelector(.cbx_DownlightFileSelector)
            GlobalFunctions.addFileListToFileSelector(.cbx_DownlightFileSelector)

            GlobalFunctions.removeFileListFromFileSelector(.cbx_UplightFileSelector)
            GlobalFunctions.addFileListToFileSelector(.cbx_UplightFileSelector)

        End With
    End Sub

    Private Sub setDefaultValuesForMergeTool()

    End Sub

    ''' <summary>
    ''' Shows a status message, resolves each selector to an index in the opened-file list, passes
    ''' the downlight file and then the uplight file to openFileWithoutShowingChanges, shows the
    ''' message again and finally returns the main view to the current file. A selector with no
    ''' matching file ends the method at once, before the final reopen.
    ''' </summary>
    Private Sub applyMergeTool()
        Dim GlobalArrayOperation As New GlobalFunctions.ArrayOperations
        Dim limited_Merge As New libcalculation.Merge
        With form_MergeTool_FORM
            Dim messageData As New GlobalFunctions.Control_MessagePanel

            ' Indicator 0 is used while an operation is under way; the apply methods set 1 once
            ' the save dialog has been answered and -1 when an exception is caught.
            messageData.Message = GlobalLanguage.MOUNTINGCONVERTER_OPERATION_MESSAGE2
            messageData.MessagePanelName = .InformationLabel
            messageData.MessageIndicator = 0
            messageData.Show()

            Dim missingMergeFile_fileindex As Integer

            ' getOpenedFileListIndexFromFileSelector maps the selector's current choice to an
            ' index in the opened-file list; -1 means no match, and every tool checks it the same
            ' way before touching any file.
            missingMergeFile_fileindex = GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_DownlightFileSelector)
            If missingMergeFile_fileindex = -1 Then
                Exit Sub
            Else
                openFileWithoutShowingChanges(missingMergeFile_fileindex)

            End If

            ' The uplight file is resolved only after the downlight file has been opened, so the
            ' two opens always happen in that order.
            missingMergeFile_fileindex = GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_UplightFileSelector)
            If missingMergeFile_fileindex = -1 Then
                Exit Sub
            Else
                openFileWithoutShowingChanges(missingMergeFile_fileindex)

            End If

            messageData.MessagePanelName = .InformationLabel
            messageData.Show()

            ' Reopening GlobalFunctions.currentLoadedFileIndex with openFileWithShowingChanges
            ' sets the main window back to the file it showed before the tool opened the selected
            ' files without display.
            openFileWithShowingChanges(GlobalFunctions.currentLoadedFileIndex)
        End With
    End Sub
#End Region

#Region "Symmetrization"
    ''' <summary>
    ''' Checks are made in a fixed order: full licence, then a successfully loaded file, then a
    ''' constant horizontal angle step. Only when all three pass is the form created or reused,
    ''' wired, styled, translated and shown.
    ''' </summary>
    Private Sub tsmi_Symmetrization_Click(sender As Object, e As EventArgs) Handles tsmi_SymmetrizationTool.Click

        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        If Is_There_File_Succesfully_Loaded() Then

            ' addHalfPlanePairToSymmetrizationTool pairs C-planes by position, index i with i plus
            ' half the list length, and that offset is a fixed angle difference only when the
            ' horizontal angles are evenly spaced.
            If Not GlobalFunctions.isIntDistrHStepConstant Then
                MsgBox(GlobalLanguage.SYMMETRIZATION_TOOL_OPERATION_MESSAGE2.Trim.ToString)
                Exit Sub
            End If

            ' A form closed through closeSymmetrizationToolForm is disposed, so this check builds
            ' a fresh one; otherwise the open window is kept.
            If form_SymmetrizationTool.IsDisposed = True Then
                form_SymmetrizationTool = New Symmetrization_FORM()

            End If
            form_SymmetrizationTool.BringToFront()

            setHandlersForSymmetrizationTool()
            setWindowFormDesignForSymmetrizationTool()
            setLanguageForSymmetrizationTool()

            ' Shown only after handlers, colours and texts have been applied, so the window never
            ' appears with default captions.
            showSymmetrizatonToolForm()

        Else
            ThereIsNoLoadedFile()

        End If 'Is_There_File_Succesfully_Loaded
    End Sub

    Private Sub showSymmetrizatonToolForm()
        With form_SymmetrizationTool
            .Show()
            .BringToFront()
        End With
    End Sub

    Private Sub setHandlersForSymmetrizationTool()
        Static handlersTarget As Object
        If handlersTarget Is form_SymmetrizationTool Then Exit Sub
        handlersTarget = form_SymmetrizationTool
        With form_SymmetrizationTool
            AddHandler .btn_Apply.Click, AddressOf getSymmetrizatedIntDistr
            AddHandler .btn_Close.Click, AddressOf closeSymmetrizationToolForm

            AddHandler .cbx_FileSelector.SelectedIndexChanged, AddressOf changeFileSelectorInSymmetrizationTool

        End With
    End Sub

    ''' <summary>
    ''' Runs when another file is picked: that file is opened without display so Symmetrized_H holds
    ''' its angles, the plane-pair list is rebuilt from them, and the main view is then returned to
    ''' the current file. The list must be built between the two opens, while the selected file's
    ''' angles are still loaded.
    ''' </summary>
    Private Sub changeFileSelectorInSymmetrizationTool()
        With form_SymmetrizationTool

            Dim missingfile_fileindex As Integer = GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If missingfile_fileindex = -1 Then
                Exit Sub
            Else
                openFileWithoutShowingChanges(missingfile_fileindex)
                addHalfPlanePairToSymmetrizationTool()
                openFileWithShowingChanges(GlobalFunctions.currentLoadedFileIndex)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Fills the plane selector with pairs of opposite C-planes taken from Symmetrized_H, in index
    ''' order.
    ''' </summary>
    Private Sub addHalfPlanePairToSymmetrizationTool()
        With form_SymmetrizationTool
            .cbx_symmetryPlaneSelector.Items.Clear()

            Dim halfPlanePairString As String = ""
            ' For 25 horizontal angles 0, 15, ..., 360, elementhalfLength is (25 - 1) / 2 = 12 and
            ' the loop runs i = 0 to 11, giving "C0 - C180", "C15 - C195" up to "C165 - C345"; the
            ' final angle is not counted in the half length.
            Dim elementhalfLength As Integer = (Symmetrized_H.Length - 1) / 2
            For i As Integer = 0 To (Symmetrized_H.Length - 1) / 2 - 1
                halfPlanePairString = "C" & Symmetrized_H(i).ToString & " - " & "C" & Symmetrized_H(i + elementhalfLength).ToString
                ' Inserting at position i keeps list index i equal to the pair's first plane
                ' index, which getSymmetrizatedIntDistr passes on unchanged as symmetryPlaneIndex.
                .cbx_symmetryPlaneSelector.Items.Insert(i, halfPlanePairString)
            Next

            ' Preselecting index 0 needs the loop to have produced at least one entry.
            .cbx_symmetryPlaneSelector.SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Copies the main window's header and border colours, icons and hover colours onto the tool
    ''' form so it matches Main; every tool has an equivalent routine.
    ''' </summary>
    Private Sub setWindowFormDesignForSymmetrizationTool()
        With form_SymmetrizationTool
            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
        End With
    End Sub

    ''' <summary>
    ''' Disposing here is what makes the IsDisposed check in tsmi_Symmetrization_Click build a new
    ''' form on the next open.
    ''' </summary>
    Private Sub closeSymmetrizationToolForm()
        form_SymmetrizationTool.Close()
        form_SymmetrizationTool.Dispose()
    End Sub

    Private Sub setLanguageForSymmetrizationTool()
        With form_SymmetrizationTool

            .Text = GlobalLanguage.SYMMETRIZATION_TOOL_FORMNAME.Trim()
            .lbl_Title.Text = GlobalLanguage.SYMMETRIZATION_TOOL_FORMNAME.Trim()

            .lbl_FileSelector.Text = GlobalLanguage.SYMMETRIZATION_TOOL_FILESELECTOR.Trim + ":"

            .btn_Apply.Text = GlobalLanguage.SYMMETRIZATION_TOOL_BUTTON1.Trim()
            .btn_Close.Text = GlobalLanguage.SYMMETRIZATION_TOOL_BUTTON2.Trim()

            .lbl_SymmetryMethodSelector.Text = GlobalLanguage.SYMMETRIZATION_TOOL_LABEL2.Trim()
            .lbl_SymmetryPlaneSelector.Text = GlobalLanguage.SYMMETRIZATION_TOOL_LABEL1.Trim()
            .grp_Properties.Text = GlobalLanguage.SYMMETRIZATION_TOOL_GROUPBOX_PROPERTIES.Trim()

            ' The three methods go in at fixed positions 0 to 2 because getSymmetrizatedIntDistr
            ' passes the selected index unchanged as symmetryMethod; reordering these lines
            ' changes which method runs.
            .cbx_symmetryMethodSelector.Items.Clear()
            .cbx_symmetryMethodSelector.Items.Insert(0, GlobalLanguage.SYMMETRIZATION_TOOL_METHOD1.Trim())
            .cbx_symmetryMethodSelector.Items.Insert(1, GlobalLanguage.SYMMETRIZATION_TOOL_METHOD2.Trim())
            .cbx_symmetryMethodSelector.Items.Insert(2, GlobalLanguage.SYMMETRIZATION_TOOL_METHOD3.Trim())
            .cbx_symmetryMethodSelector.SelectedIndex = 0

            GlobalFunctions.removeFileListFromFileSelector(.cbx_FileSelector)
            GlobalFunctions.addFileListToFileSelector(.cbx_FileSelector)

        End With
    End Sub

    ''' <summary>
    ''' Opens the selected file without display, runs the symmetrization on its globals, asks
    ''' whether to overwrite, save as new or cancel, reports the outcome on the tool form and
    ''' returns the main view to the current file.
    ''' </summary>
    Private Sub getSymmetrizatedIntDistr()
        Dim messageData As New GlobalFunctions.Control_MessagePanel
        With form_SymmetrizationTool
            ' Opening the selected file first makes the Symmetrized_* globals read below belong to
            ' that file rather than to the one on screen.
            Dim missingfile_fileindex As Integer = GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If missingfile_fileindex = -1 Then
                Exit Sub
            Else
                openFileWithoutShowingChanges(missingfile_fileindex)
            End If

            Dim symmetryPlaneSelector As Integer = .cbx_symmetryPlaneSelector.SelectedIndex
            Dim symmetryMethodSelector As Integer = .cbx_symmetryMethodSelector.SelectedIndex

            Try
                ' The Using block disposes the calculator even if getSymmetrizedIntDistr or a save
                ' throws; such an exception reaches the Catch and switches the message to the
                ' error text.
                Using Symmetrization As New libcalculation.Symmetrization()
                    Symmetrization.O_HorizontalAngles = GlobalVariables.Symmetrized_H
                    Symmetrization.O_VerticalAngles = GlobalVariables.Symmetrized_V
                    Symmetrization.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable

                    Symmetrization.symmetryPlaneIndex = symmetryPlaneSelector
                    Symmetrization.symmetryMethod = symmetryMethodSelector

                    ' The result holds only intensities; the angle arrays handed to the calculator
                    ' are not replaced.
                    Dim resultSymmetrizationIntDistr As Double(,) = Symmetrization.getSymmetrizedIntDistr()

                    ' Yes writes the result into the selected file through
                    ' saveModificationIntoTempFile, No sends it to a new file through
                    ' saveAsTempFileIntoNewFile, and Cancel leaves the shared table untouched.
                    ' Both saving branches first set Original_HType to 4 and Original_VType to 1,
                    ' the same pair the mounting converter sets.
                    Select Case MsgBox(GlobalLanguage.SYMMETRIZATION_TOOL_OPERATION_MESSAGE3.Trim(), MsgBoxStyle.YesNoCancel)
                        Case MsgBoxResult.Cancel
                            Exit Select
                        Case MsgBoxResult.Yes
                            Original_HType = 4
                            Original_VType = 1

                            ' The global must be replaced before the save call, because both save
                            ' routines take their data from the shared state, not from the local
                            ' result.
                            GlobalVariables.Symmetrized_IntDistrTable = resultSymmetrizationIntDistr

                            saveModificationIntoTempFile(missingfile_fileindex)
                            Exit Select
                        Case MsgBoxResult.No
                            Original_HType = 4
                            Original_VType = 1

                            GlobalVariables.Symmetrized_IntDistrTable = resultSymmetrizationIntDistr

                            saveAsTempFileIntoNewFile()
                            Exit Select
                    End Select

                    ' Reached after any of the three answers; only an exception leads to the error
                    ' text instead.
                    messageData.Message = GlobalLanguage.SYMMETRIZATION_TOOL_OPERATION_MESSAGE1
                    messageData.MessageIndicator = 1

                End Using
            Catch ex As Exception
                messageData.Message = GlobalLanguage.SYMMETRIZATION_TOOL_ERROR_MESSAGE1
                messageData.MessageIndicator = -1
            End Try

            messageData.MessagePanelName = .InformationLabel
            messageData.Show()

        End With
        ' Placed after the With block and the message, so the main view is returned to the current
        ' file on every path that gets past the file lookup.
        openFileWithShowingChanges(GlobalFunctions.currentLoadedFileIndex)
    End Sub
#End Region

#Region "MountingConverter"
    ''' <summary>
    ''' Same licence and loaded-file checks as symmetrization, without the angle-step check;
    ''' captions, style, defaults and handlers are set before the form is shown.
    ''' </summary>
    Private Sub tsmi_MountingCoverterTool_Click(sender As Object, e As EventArgs) Handles tsmi_MountingCoverterTool.Click
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        If Is_There_File_Succesfully_Loaded() Then

            If form_MountingConverterTool.IsDisposed = True Then
                form_MountingConverterTool = New MountingConverter_FORM()
            End If

            setLanguageForMountingConverterTool()
            setFormStyleForMountingConverterTool()
            setDefaultValuesForMountingConverterTool()
            setHandlersForMountingConverterTool()

            showMountingConverterTool()

        Else
            ThereIsNoLoadedFile()
        End If 'Is there open file (FILE) 
    End Sub

    Private Sub showMountingConverterTool()
        With form_MountingConverterTool
            .BringToFront()
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Only Apply is wired here; the conversion direction is read from cbx_MountingProperty when it
    ''' is clicked.
    ''' </summary>
    Private Sub setHandlersForMountingConverterTool()
        Static handlersTarget As Object
        If handlersTarget Is form_MountingConverterTool Then Exit Sub
        handlersTarget = form_MountingConverterTool
        With form_MountingConverterTool
            AddHandler .btn_Apply.Click, AddressOf applyMountingConverterTool
        End With
    End Sub

    Private Sub setFormStyleForMountingConverterTool()
        With form_MountingConverterTool

            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNorm_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
            .WindowForm_HeaderColor = WindowHeaderColor

        End With

    End Sub

    Private Sub setLanguageForMountingConverterTool()
        With form_MountingConverterTool

            .Text = GlobalLanguage.MOUNTINGCONVERTER_TOOL_FORMNAME.Trim
            .lbl_Title.Text = GlobalLanguage.MOUNTINGCONVERTER_TOOL_FORMNAME.Trim

            .lbl_FileSelector.Text = GlobalLanguage.MOUNTINGCONVERTER_TOOL_FILESELECTOR.Trim

            .grp_Properties.Text = GlobalLanguage.MOUNTINGCONVERTER_TOOL_GROUPBOX_PROPERTIES.Trim
            .lbl_Properties.Text = GlobalLanguage.MOUNTINGCONVERTER_TOOL_CONVERT_PROPERTIES.Trim

            .btn_Apply.Text = GlobalLanguage.MOUNTINGCONVERTER_TOOL_BUTTON1.Trim
            .btn_Close.Text = GlobalLanguage.MOUNTINGCONVERTER_TOOL_BUTTON2.Trim

            .cbx_MountingProperty.Items.Clear()
            .cbx_MountingProperty.Items.Add(GlobalLanguage.MOUNTINGCONVERTER_COMBOBOX_SELECTOR_US_TO_EU)
            .cbx_MountingProperty.Items.Add(GlobalLanguage.MOUNTINGCONVERTER_COMBOBOX_SELECTOR_EU_TO_US)
            .cbx_MountingProperty.SelectedIndex = 0

            GlobalFunctions.removeFileListFromFileSelector(.cbx_FileSelector)
            GlobalFunctions.addFileListToFileSelector(.cbx_FileSelector)

        End With
    End Sub

    Private Sub setDefaultValuesForMountingConverterTool()
        With form_MountingConverterTool

        End With
    End Sub

    ''' <summary>
    ''' Shows a progress message, opens the selected file without display, converts its horizontal
    ''' angles and intensity table in the chosen direction, asks where to save, reports the outcome
    ''' and returns the main view to the current file.
    ''' </summary>
    Private Sub applyMountingConverterTool()
        With form_MountingConverterTool

            'Information about successful (or unsuccessful) operation
            Dim messageData As New GlobalFunctions.Control_MessagePanel
            messageData.Message = GlobalLanguage.MOUNTINGCONVERTER_OPERATION_MESSAGE2
            messageData.MessagePanelName = .InformationLabel
            messageData.MessageIndicator = 0
            messageData.Show()

            Dim missingfile_fileindex As Integer = GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If missingfile_fileindex = -1 Then
                Exit Sub
            Else
                openFileWithoutShowingChanges(missingfile_fileindex)
            End If

            Dim limited_Calcuation As New libcalculation.Calculation
            'Nova pole pro korigovane hodnoty
            Dim limited_vlsmPlane_H_correct_array() As Double = {}
            Dim limited_vlsmPlane_intDistr_corrected(,) As Double = {}

            ' The direction is found by comparing SelectedItem with the same language strings that
            ' filled the list, which were added untrimmed; the comparison relies on both sides
            ' being the identical text.
            Select Case .cbx_MountingProperty.SelectedItem
                Case GlobalLanguage.MOUNTINGCONVERTER_COMBOBOX_SELECTOR_US_TO_EU
                    'Korekce pole - US na EU
                    limited_vlsmPlane_H_correct_array = limited_Calcuation.convert_H_US_to_EU_mounting(Symmetrized_H)
                    ' The table conversion receives the original Symmetrized_H rather than the
                    ' converted angles, so both results derive from the same loaded angles before
                    ' either global is replaced.
                    limited_vlsmPlane_intDistr_corrected = limited_Calcuation.convert_intDistr_US_to_EU_mounting(Symmetrized_H, Symmetrized_IntDistrTable)
                Case GlobalLanguage.MOUNTINGCONVERTER_COMBOBOX_SELECTOR_EU_TO_US
                    'Korekce pole - EU na US
                    limited_vlsmPlane_H_correct_array = limited_Calcuation.convert_H_EU_to_US_mounting(Symmetrized_H)
                    limited_vlsmPlane_intDistr_corrected = limited_Calcuation.convert_intDistr_EU_to_US_mounting(Symmetrized_H, Symmetrized_IntDistrTable)
            End Select

            Try
                'rekapitulace
                Select Case MsgBox(GlobalLanguage.MOUNTINGCONVERTER_TOOL_QUESTIONS_1.Trim, MsgBoxStyle.YesNoCancel)
                    Case MsgBoxResult.Cancel
                        Exit Select

                    Case MsgBoxResult.Yes
                        'prebrani korekcnich poli
                        Original_HType = 4
                        Original_VType = 1

                        ' Angles and table are both replaced before saving, so the save sees the
                        ' converted angle list together with the converted table.
                        Symmetrized_H = limited_vlsmPlane_H_correct_array
                        Symmetrized_IntDistrTable = limited_vlsmPlane_intDistr_corrected
                        saveModificationIntoTempFile(missingfile_fileindex)

                    Case MsgBoxResult.No
                        'prebrani korekcnich poli
                        Original_HType = 4
                        Original_VType = 1

                        Symmetrized_H = limited_vlsmPlane_H_correct_array
                        Symmetrized_IntDistrTable = limited_vlsmPlane_intDistr_corrected
                        saveAsTempFileIntoNewFile()

                End Select

                messageData.Message = GlobalLanguage.MOUNTINGCONVERTER_OPERATION_MESSAGE1
                messageData.MessageIndicator = 1
            Catch ex As Exception
                messageData.Message = GlobalLanguage.MOUNTINGCONVERTER_ERROR_MESSAGE1
                messageData.MessageIndicator = -1
            End Try

            messageData.MessagePanelName = .InformationLabel
            messageData.Show()

            ' As in the other tools, the main view goes back to the current file after the message
            ' has been shown.
            openFileWithShowingChanges(GlobalFunctions.currentLoadedFileIndex)
        End With
    End Sub
#End Region

#Region "Split"
    Private Sub tsmi_ToolSplit_Click(sender As Object, e As EventArgs)

        MsgBox("Split")

    End Sub
#End Region


#Region "FluxConverter"
    ''' <summary>
    ''' Same licence and loaded-file checks; defaults are set before handlers, so the initial
    ''' target-flux preset comes from a direct call rather than from the selection event.
    ''' </summary>
    Private Sub tsmi_FluxConverterTool_Click(sender As Object, e As EventArgs) Handles tsmi_FluxConverterTool.Click

        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        'Form pozorovatel
        If Is_There_File_Succesfully_Loaded() Then
            If form_FluxConverterTool.IsDisposed = True Then
                form_FluxConverterTool = New FluxConverter_FORM()
            End If

            setLanguageForFluxConverterTool()

            setFormStyleForFluxConverterTool()
            ' Fills the file list and presets the target flux before
            ' setHandlersForFluxConverterTool wires SelectedIndexChanged.
            setDefaultValuesForFluxCovnerterTool()
            setHandlersForFluxConverterTool()

            showFluxConverter()

        Else
            ThereIsNoLoadedFile()

        End If 'Is there open file (FILE) 
    End Sub

    Private Sub showFluxConverter()
        With form_FluxConverterTool
            .BringToFront()
            .Show()
        End With
    End Sub

    Private Sub setLanguageForFluxConverterTool()
        With form_FluxConverterTool
            .Text = GlobalLanguage.FLUXCONVERTER_TOOL_FORMNAME.Trim
            .lbl_Title.Text = GlobalLanguage.FLUXCONVERTER_TOOL_FORMNAME.Trim

            .lbl_FileSelector.Text = GlobalLanguage.FLUXCONVERTER_TOOL_FILESELECTOR.Trim

            .grp_Properties.Text = GlobalLanguage.FLUXCONVERTER_TOOL_GROUPBOX_PROPERTIES.Trim
            .lbl_FluxConvertToTitle.Text = GlobalLanguage.FLUXCONVERTER_TOOL_LABEL1.Trim
            .lbl_LumenUnit.Text = GlobalLanguage.FLUXCONVERTER_TOOL_LABEL2.Trim

            .btn_Apply.Text = GlobalLanguage.FLUXCONVERTER_TOOL_BUTTON1.Trim
            .btn_Close.Text = GlobalLanguage.FLUXCONVERTER_TOOL_BUTTON2.Trim

        End With
    End Sub

    Private Sub setHandlersForFluxConverterTool()
        Static handlersTarget As Object
        If handlersTarget Is form_FluxConverterTool Then Exit Sub
        handlersTarget = form_FluxConverterTool
        With form_FluxConverterTool
            AddHandler .btn_Apply.Click, AddressOf applyFluxConverter

            AddHandler .cbx_FileSelector.SelectedIndexChanged, AddressOf changeFileSelectorInFluxConverter

        End With
    End Sub

    Private Sub setFormStyleForFluxConverterTool()
        With form_FluxConverterTool

            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNorm_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
            .WindowForm_HeaderColor = WindowHeaderColor

        End With
    End Sub

    ''' <summary>
    ''' Presets the target flux field with ABS_TotalFlux of the selected file, read while that file
    ''' is opened without display, then opens the current file again through the same non-displaying
    ''' call.
    ''' </summary>
    Private Sub changeFileSelectorInFluxConverter()
        With form_FluxConverterTool

            Dim missingfile_fileindex As Integer = GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If missingfile_fileindex = -1 Then
                Exit Sub
            Else
                openFileWithoutShowingChanges(missingfile_fileindex)
            End If

            .nud_NormalizeTo.Value = ABS_TotalFlux
            openFileWithoutShowingChanges(GlobalFunctions.currentLoadedFileIndex)
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the file list and runs the selection handler once directly, so the target field
    ''' starts at the selected file's total flux.
    ''' </summary>
    Private Sub setDefaultValuesForFluxCovnerterTool()

        With form_FluxConverterTool

            GlobalFunctions.removeFileListFromFileSelector(.cbx_FileSelector)
            GlobalFunctions.addFileListToFileSelector(.cbx_FileSelector)

            changeFileSelectorInFluxConverter()

        End With
    End Sub

    ''' <summary>
    ''' Opens the selected file, scales its intensity table to the requested total flux, asks where
    ''' to save, reports the outcome and returns the main view to the current file.
    ''' </summary>
    Private Sub applyFluxConverter()
        With form_FluxConverterTool
            Dim messageData As New GlobalFunctions.Control_MessagePanel

            Dim missingfile_fileindex As Integer

            missingfile_fileindex = GlobalFunctions.getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If missingfile_fileindex = -1 Then
                Exit Sub
            Else
                openFileWithoutShowingChanges(missingfile_fileindex)
            End If

            ' The control's value is passed through Val and Double.Parse to give the target flux
            ' as a Double in the unit shown by lbl_LumenUnit.
            Dim fluxConvert_RelativeFlux As Double = Double.Parse(Val(.nud_NormalizeTo.Value))

            ' The scale factor is target over the file's total flux: for a file of 1000 lm and a
            ' target of 1500 lm it is 1.5, so an intensity of 200 becomes 300.
            Dim limited_fluxConvert As Double = fluxConvert_RelativeFlux / ABS_TotalFlux

            ' The result array is sized from the angle lists while the loops walk the table's own
            ' bounds, so the table must be Symmetrized_H.Length by Symmetrized_V.Length.
            Dim fluxConverted_intDistr(Symmetrized_H.Length - 1, Symmetrized_V.Length - 1) As Double
            For i As Integer = 0 To Symmetrized_IntDistrTable.GetUpperBound(0)
                For j As Integer = 0 To Symmetrized_IntDistrTable.GetUpperBound(1)
                    ' Every entry gets the same factor, so the shape of the distribution is kept
                    ' and only its level changes.
                    fluxConverted_intDistr(i, j) = (Symmetrized_IntDistrTable(i, j) * limited_fluxConvert)
                Next
            Next 'correct IntDistr

            Try
                Select Case MsgBox(GlobalLanguage.FLUXCONVERTER_TOOL_QUESTIONS_1.Trim, MsgBoxStyle.YesNoCancel)
                    Case MsgBoxResult.Cancel
                        Exit Select

                    Case MsgBoxResult.Yes
                        'prebrani korekcnich poli
                        Symmetrized_IntDistrTable = fluxConverted_intDistr
                        saveModificationIntoTempFile(missingfile_fileindex)

                    Case MsgBoxResult.No
                        'prebrani korekcnich poli
                        Symmetrized_IntDistrTable = fluxConverted_intDistr
                        saveAsTempFileIntoNewFile()

                End Select

                messageData.Message = GlobalLanguage.FLUXCONVERTER_OPERATION_MESSAGE1
                messageData.MessageIndicator = 1
            Catch ex As Exception
                messageData.Message = GlobalLanguage.FLUXCONVERTER_ERROR_MESSAGE1
                messageData.MessageIndicator = -1
            End Try

            messageData.MessagePanelName = .InformationLabel
            messageData.Show()

        End With
        openFileWithShowingChanges(GlobalFunctions.currentLoadedFileIndex)
    End Sub
#End Region

#Region "ResolutionConverter"
    ''' <summary>
    ''' Same licence and loaded-file checks; an existing form is brought to front before it is
    ''' rewired, restyled, translated and given defaults, and it is shown last.
    ''' </summary>
    Private Sub tsmi_ConvertAngles_Click(sender As Object, e As EventArgs) Handles tsmi_ResolutionTools.Click

        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        If Is_There_File_Succesfully_Loaded() Then

            If form_ResolutionTool.IsDisposed = True Then
                form_ResolutionTool = New AngleConverter_FORM()
            Else
                form_ResolutionTool.BringToFront()

            End If

            setResolutionToolHandlers()
            setResolutionToolFormStyle()
            setResolutionToolLanguage()
            setResolutionToolDefaultValues()

            showResolutionToolForm()

        Else
            ThereIsNoLoadedFile()


        End If 'Is_There_File_Succesfully_Loaded

    End Sub

    Private Sub showResolutionToolForm()
        With form_ResolutionTool
            .Show()
            .BringToFront()
        End With
    End Sub

    ''' <summary>
    ''' Apply and Close are routed to applyResolutionTool and closeResolutionTool.
    ''' </summary>
    Private Sub setResolutionToolHandlers()
        Static handlersTarget As Object
        If handlersTarget Is form_ResolutionTool Then Exit Sub
        handlersTarget = form_ResolutionTool
        With form_ResolutionTool

            AddHandler .btn_Apply.Click, AddressOf applyResolutionTool
            AddHandler .btn_Close.Click, AddressOf closeResolutionTool

        End With
    End Sub

    Private Sub setResolutionToolFormStyle()
        With form_ResolutionTool
            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
        End With
    End Sub


#End Region


End Class
