Imports libcore.GlobalVariables
Imports libcore.GlobalFunctions
Imports libcore.OpenOperations

Imports libtools

Imports libevaluation.EvaluationGlobalVariables

Imports libcalculation
Imports libcalculation.CalculationGlobalVariables
Imports libcalculation.CalculationGlobalFunctions

Imports libvisualization.VisualizationGlobalFunctions

Imports libmanager

Imports System.Runtime.InteropServices

Partial Public Class Main
    Inherits Form

    '' FORMS - - - - - - - - - - - - - - - - - - - --


    '' FORM - LAMP MANAGER IES
    '' FORM - LAMP MANAGER LDT




#Region "Visualization - - - Changes Redo/Undo"

    ''' <summary>
    ''' Undo steps the current file back by one saved modification: the counter in column 6 of the
    ''' current row is lowered by one, then that row's file is loaded again into the global
    ''' variables, reopened, the undo/redo state is refreshed and the tables are refilled from the
    ''' file's intensity content.
    ''' </summary>
    Private Sub UndoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_Undo.Click
        ' A counter of 0 means there is nothing to undo, so the handler does nothing and the
        ' counter cannot go below 0; for example, a counter of 2 becomes 1 and the file is
        ' reloaded.
        If OpenedFilesDataGridView.Item(6, OpenedFilesDataGridView.CurrentRow().Index).Value > 0 Then
            OpenedFilesDataGridView.Item(6, OpenedFilesDataGridView.CurrentRow().Index).Value -= 1
            ' The counter is lowered before this index is taken and before the reload calls run,
            ' so they all run after the grid already holds the new count.
            Dim loaded_file_index As Integer = OpenedFilesDataGridView.CurrentRow().Index
            loadFilepathIntoGlobalVariables(loaded_file_index)
            OpenFile()
            set_undo_redo_status()
            TablesFillingUpFromIntensityFileContent()
        End If
    End Sub

#End Region


#Region "VisualizationDataGrid - - - Remove un/selected files"

    ''' <summary>
    ''' Single removal delegates entirely to Remove_Selected_File, which the remove-all loop below
    ''' also reuses row by row.
    ''' </summary>
    Private Sub menubtn_Remove_Click(sender As Object, e As EventArgs) Handles menubtn_Remove.Click
        Remove_Selected_File()
    End Sub

    ''' <summary>
    ''' Removes every listed file by making each row current in turn and calling
    ''' Remove_Selected_File on it, so the same per-file removal path runs for every row. Example:
    ''' rows A, B and C with B kept. At j=0, i=0 and A is removed, so B moves to index 0 and i stays
    ''' 0. At j=1, B is still listed, so i becomes 1. At j=2, C sits at index 1 and is removed.
    ''' </summary>
    Private Sub menubtn_RemoveAll_Click(sender As Object, e As EventArgs) Handles menubtn_RemoveAll.Click

        ' The row count is taken once before the loop because removals shrink RowCount while the
        ' loop runs; the loop makes exactly one attempt for each row that existed at the start.
        Dim MaxIndex As Integer = OpenedFilesDataGridView.RowCount
        Dim temp_file_path As String = ""
        Dim i As Integer = 0

        ' Selection is cleared first so that the only row the grid treats as current is the one
        ' set inside the loop.
        OpenedFilesDataGridView.ClearSelection()

        For j = 0 To MaxIndex - 1
            ' Row i, not row j, is made current, because successful removals shift later rows up
            ' into index i.
            OpenedFilesDataGridView.CurrentCell = OpenedFilesDataGridView.Rows(i).Cells(0)
            ' The path is read before removal because the row may be gone afterwards, and it is
            ' needed to check whether the removal happened.
            temp_file_path = OpenedFilesDataGridView.Rows(i).Cells(2).Value.ToString.Trim()


            Remove_Selected_File()


            ' The index advances only past a file that is still listed; if the file was removed,
            ' the next row has already moved into position i.
            If file_has_not_been_removed(temp_file_path) Then
                i += 1
            Else

            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns True when any grid row still has the given path in column 2, and False otherwise,
    ''' including for an empty grid. The search is linear and stops at the first match.
    ''' </summary>
    Private Function file_has_not_been_removed(temp_file_path As String) As Boolean
        file_has_not_been_removed = False

        For i = 0 To OpenedFilesDataGridView.RowCount - 1
            If OpenedFilesDataGridView.Rows(i).Cells(2).Value = temp_file_path Then
                file_has_not_been_removed = True
                Exit For
            Else
                file_has_not_been_removed = False
            End If
        Next

    End Function

#End Region


#Region "Visualization - - - Description, INFO, Details - - Values - True/False"

#End Region



#Region "Lamp Manager - - - props"

    ''' <summary>
    ''' The licence check comes first: without a full licence, setUserNotHaveLicense runs and no
    ''' dialog opens. With a full licence, at least one selected grid cell is required before the
    ''' lamp data is loaded into a dialog.
    ''' </summary>
    Private Sub MiscellanousToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles tsmi_LampManager.Click
        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
        Else
            If OpenedFilesDataGridView.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                load_parameters_to_lamp_manager()
            Else
                ThereIsNoLoadedFile()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chooses the IES or LDT lamp dialog from the loaded file's format, fills it from the global
    ''' variables, styles it, wires its buttons and shows it. Only the upper-case spellings ".IES"
    ''' and ".LDT" match here, so any other format value opens nothing.
    ''' </summary>
    Private Sub load_parameters_to_lamp_manager()
        Select libcore.GlobalVariables.FileFormat
            Case ".IES"

                ' The dialog instance is reused across openings until it has been disposed by
                ' closing, and then a fresh one is created.
                If IES_LampManager.IsDisposed Then
                    IES_LampManager = New LampManager_FORM_IES
                End If

                ' A LumensPerLamp of -1 marks absolute photometry; Apply_MiscellanousForm writes
                ' -1 when the relative box is unchecked. For example, a stored 1000 opens with the
                ' box checked and 1000 lumens per lamp. A stored -1 opens unchecked, showing the
                ' absolute total flux in a read-only field.
                If libcore.GlobalVariables.LumensPerLamp <> -1 Then
                    IES_LampManager.RelativePhotometry_CBX.Checked = True
                    IES_LampManager.LumenPerLampNUD.Value = libcore.GlobalVariables.LumensPerLamp
                Else
                    IES_LampManager.RelativePhotometry_CBX.Checked = False
                    IES_LampManager.LumenPerLampNUD.Value = libcore.GlobalVariables.ABS_TotalFlux
                    IES_LampManager.LumenPerLampNUD.ReadOnly = True
                End If

                ' NumericUpDown.Value throws ArgumentOutOfRangeException when a value lies outside
                ' the control's Minimum and Maximum, so every stored value must fit the ranges the
                ' dialog defines.
                IES_LampManager.NumberOfLampsNUD.Value = libcore.GlobalVariables.NumberOfLamps
                IES_LampManager.CandellaMultiplierNUD.Value = libcore.GlobalVariables.CandellaMultiplier
                IES_LampManager.BallastFactorNUD.Value = libcore.GlobalVariables.BallastFactor
                IES_LampManager.BallastLampFactorNUD.Value = libcore.GlobalVariables.BallastLampFactor
                IES_LampManager.InputWattsNUD.Value = libcore.GlobalVariables.InputWatts

                ' The information label is hidden so that a result message from an earlier Apply
                ' does not show when the dialog opens again.
                IES_LampManager.InformationLabel.Visible = False


                '' Setting properties for form (Background, title color, close/min...)
                Misc_FormControlEvents_Settings()

                '' Configuration of functionbuttons - Apply+Close
                Misc_FunctionButtons_Click()


                IES_LampManager.Show()
            ' Unlike the IES branch, the LDT dialog receives the raw values, the lamp data table
            ' and a relative flag, and its own code fills its controls.
            Case ".LDT"

                If LDT_LampManager.IsDisposed Then
                    LDT_LampManager = New LampManager_FORM_LDT
                End If

                ' Both branches pass the same flux, lamp data and conversion factor; the only
                ' difference is Is_Photometry_Relative, which is set from the -1 marker in
                ' LumensPerLamp.
                If libcore.GlobalVariables.LumensPerLamp <> -1 Then
                    LDT_LampManager.Is_Photometry_Relative = True
                    LDT_LampManager.ABS_TOTALFLUX = libcore.GlobalVariables.ABS_TotalFlux
                    LDT_LampManager.LampInformations = libcore.GlobalVariables.LDT_LampInformations
                    LDT_LampManager.nud_ConversionFactor.Value = libcore.GlobalVariables.CandellaMultiplier
                Else
                    LDT_LampManager.Is_Photometry_Relative = False
                    LDT_LampManager.ABS_TOTALFLUX = libcore.GlobalVariables.ABS_TotalFlux
                    LDT_LampManager.LampInformations = libcore.GlobalVariables.LDT_LampInformations
                    LDT_LampManager.nud_ConversionFactor.Value = libcore.GlobalVariables.CandellaMultiplier

                End If
                ' The order is styling, then language, then button handlers, and the dialog is
                ' shown last, after all of them have run.
                LDT_LampManager_FORM_PROPERTIES()

                LDT_LampManager_LANGUAGE_PROPERTIES()

                LDT_LampManager_ADD_HANDLERS()

                LDT_LampManager.Show()


        End Select
    End Sub


    '' IES Lamp manager FORM
    Private IES_LampManager_Wired As LampManager_FORM_IES

    Private Sub Misc_FunctionButtons_Click() Handles Misc_FunctionButtons.Click
        ' The IES dialog's Apply and Close buttons are wired to this form's methods, so saving
        ' runs here against the shared global variables. They are wired once for each dialog instance.
        If IES_LampManager_Wired IsNot IES_LampManager Then
            AddHandler IES_LampManager.ApplyBtn.Click, AddressOf Apply_MiscellanousForm
            AddHandler IES_LampManager.CloseBtn.Click, AddressOf Close_MiscellanousForm
            IES_LampManager_Wired = IES_LampManager
        End If
    End Sub

    ''' <summary>
    ''' Copies the application's window theme colours and icons onto the IES dialog, then sets its
    ''' label, title, button and group texts from the language strings.
    ''' </summary>
    Private Sub Misc_FormControlEvents_Settings()
        IES_LampManager.ControlPanel_BackgroundColor_ClosePanel_Hover = libcore.GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
        IES_LampManager.ControlPanel_BackgroundColor_MinMaxNorm_Hover = libcore.GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        IES_LampManager.ControlPanel_ClosePanel_Icon = libcore.GlobalVariables.ControlPanel_ClosePanel_Icon
        IES_LampManager.ControlPanel_MinimizePanel_Icon = libcore.GlobalVariables.ControlPanel_MinimizePanel_Icon
        IES_LampManager.WindowForm_BorderColor = libcore.GlobalVariables.WindowBorderColor
        IES_LampManager.WindowForm_HeaderColor = libcore.GlobalVariables.WindowHeaderColor

        IES_LampManager.BallastFactorLbl.Text = libcore.GlobalLanguage.LAMP_MANAGER_INFORMATION_LABEL_1
        IES_LampManager.BallastLampFactorLbl.Text = libcore.GlobalLanguage.LAMP_MANAGER_INFORMATION_LABEL_2
        IES_LampManager.CandellaMultiplierLbl.Text = libcore.GlobalLanguage.LAMP_MANAGER_INFORMATION_LABEL_3
        IES_LampManager.InputWattsLbl.Text = libcore.GlobalLanguage.LAMP_MANAGER_INFORMATION_LABEL_4
        IES_LampManager.LumenPerLampLbl.Text = libcore.GlobalLanguage.LAMP_MANAGER_INFORMATION_LABEL_5
        IES_LampManager.NumberOfLampLbl.Text = libcore.GlobalLanguage.LAMP_MANAGER_INFORMATION_LABEL_6
        IES_LampManager.lbl_Title.Text = libcore.GlobalLanguage.LAMP_MANAGER_FORM_TITLE.ToUpper()
        IES_LampManager.ApplyBtn.Text = libcore.GlobalLanguage.LAMP_MANAGER_FORM_BUTTON_1
        IES_LampManager.CloseBtn.Text = libcore.GlobalLanguage.LAMP_MANAGER_FORM_BUTTON_2
        IES_LampManager.Properties_GRP.Text = libcore.GlobalLanguage.LAMP_MANAGER_FORM_GROUPBOX_1
    End Sub

    ''' <summary>
    ''' Copies the IES dialog's values into the global variables, saves them to the working copy of
    ''' the current file, shows a result message in the dialog and reloads the file so the change
    ''' appears at once.
    ''' </summary>
    Private Sub Apply_MiscellanousForm()

        Dim OperationMessage As New libcore.GlobalFunctions.Control_MessagePanel


        ' Checked means relative photometry, so the lumens per lamp are kept. Unchecked stores -1,
        ' the marker load_parameters_to_lamp_manager reads back. This assignment runs before the
        ' Try, so an exception here is not turned into the error message.
        If IES_LampManager.RelativePhotometry_CBX.Checked Then
            libcore.GlobalVariables.LumensPerLamp = IES_LampManager.LumenPerLampNUD.Value
        Else
            libcore.GlobalVariables.LumensPerLamp = -1
        End If

        ' Any exception while copying values or saving shows the error message instead. Globals
        ' assigned before the failing step keep their new values.
        Try
            libcore.GlobalVariables.NumberOfLamps = IES_LampManager.NumberOfLampsNUD.Value
            libcore.GlobalVariables.CandellaMultiplier = IES_LampManager.CandellaMultiplierNUD.Value
            libcore.GlobalVariables.BallastFactor = IES_LampManager.BallastFactorNUD.Value
            libcore.GlobalVariables.BallastLampFactor = IES_LampManager.BallastLampFactorNUD.Value
            libcore.GlobalVariables.InputWatts = IES_LampManager.InputWattsNUD.Value

            ' Saving targets the file index held by libcore.GlobalFunctions, not the grid's
            ' current row.
            saveModificationIntoTempFile(libcore.GlobalFunctions.currentLoadedFileIndex)
            OperationMessage.Message = libcore.GlobalLanguage.LAMP_MANAGER_OPERATION_MESSAGE_1
            OperationMessage.MessageIndicator = 1
        Catch
            OperationMessage.Message = libcore.GlobalLanguage.LAMP_MANAGER_ERROR_MESSAGE_1
            OperationMessage.MessageIndicator = -1
        End Try

        ' The message appears in the dialog's own label; an indicator of 1 marks success and -1
        ' marks failure.
        OperationMessage.MessagePanelName = IES_LampManager.InformationLabel
        OperationMessage.Show()
        ' The reload runs whether or not the save succeeded, so the view shows whatever the
        ' working copy now holds.
        openFileWithShowingChanges(libcore.GlobalFunctions.currentLoadedFileIndex)

    End Sub

    Private Sub Close_MiscellanousForm()
        IES_LampManager.Close()
    End Sub


    '' LDT Lamp manager FORM - Properties
    Private Sub LDT_LampManager_FORM_PROPERTIES()
        ' Applies the same theme colours and icons to the LDT lamp dialog that the IES dialog
        ' receives.
        LDT_LampManager.ControlPanel_BackgroundColor_ClosePanel_Hover = libcore.GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
        LDT_LampManager.ControlPanel_BackgroundColor_MinMaxNorm_Hover = libcore.GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        LDT_LampManager.ControlPanel_ClosePanel_Icon = libcore.GlobalVariables.ControlPanel_ClosePanel_Icon
        LDT_LampManager.ControlPanel_MinimizePanel_Icon = libcore.GlobalVariables.ControlPanel_MinimizePanel_Icon
        LDT_LampManager.WindowForm_BorderColor = libcore.GlobalVariables.WindowBorderColor
        LDT_LampManager.WindowForm_HeaderColor = libcore.GlobalVariables.WindowHeaderColor

    End Sub

    ''' <summary>
    ''' Sets nothing, so the LDT lamp dialog keeps the texts it was built with.
    ''' </summary>
    Private Sub LDT_LampManager_LANGUAGE_PROPERTIES()

    End Sub


    '' LDT Lamp manager FORM
    Private LDT_LampManager_Wired As LampManager_FORM_LDT

    Private Sub LDT_LampManager_ADD_HANDLERS()
        ' Only the Save button is wired here; closing is left to the dialog itself.
        If LDT_LampManager_Wired IsNot LDT_LampManager Then
            AddHandler LDT_LampManager.Save_BTN.Click, AddressOf Save_LDT_LampManager_PROPERTIES
            LDT_LampManager_Wired = LDT_LampManager
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the IES Apply: update the globals, save the working copy, report the result in
    ''' the dialog's label, then reload the file to show the changes.
    ''' </summary>
    Private Sub Save_LDT_LampManager_PROPERTIES()
        Dim OperationMessage As New libcore.GlobalFunctions.Control_MessagePanel

        Try
            Save_LDT_Manager_Modifications()
            saveModificationIntoTempFile(libcore.GlobalFunctions.currentLoadedFileIndex)
            OperationMessage.Message = libcore.GlobalLanguage.LAMP_MANAGER_OPERATION_MESSAGE_1
            OperationMessage.MessageIndicator = 1
        Catch
            OperationMessage.Message = libcore.GlobalLanguage.LAMP_MANAGER_ERROR_MESSAGE_1
            OperationMessage.MessageIndicator = -1
        End Try


        OperationMessage.MessagePanelName = LDT_LampManager.InformationLabel
        OperationMessage.Show()
        openFileWithShowingChanges(libcore.GlobalFunctions.currentLoadedFileIndex)
    End Sub

    ''' <summary>
    ''' Rebuilds LDT_LampInformations as a table with one row per tab page, where each tab is one
    ''' lamp set. Its six columns are the number of lamps, lamp type, flux, CCT, CRI and power, all
    ''' stored as strings. With 3 tabs the array is 3 by 6.
    ''' </summary>
    Private Sub Save_LDT_Manager_Modifications()
        Dim NumberOfLampsInLDT As Integer = Integer.Parse(LDT_LampManager.TabControl1.TabCount)
        Dim NewLampData(NumberOfLampsInLDT - 1, 5) As String


        ' The conversion factor and the lamp-set count are written before the table is built. A
        ' failure later in this method therefore leaves them changed while LDT_LampInformations
        ' keeps its old value.
        libcore.GlobalVariables.CandellaMultiplier = LDT_LampManager.nud_ConversionFactor.Value
        libcore.GlobalVariables.LDT_NumberStandardLamps = NumberOfLampsInLDT


        ' In absolute mode only the first tab is read. Any further rows of the array stay Nothing,
        ' while LDT_NumberStandardLamps still holds the full tab count.
        If LDT_LampManager.cbx_AbsolutePhotometry.Checked Then '' Lumens are given in absolute values

            ' A count of -1 in the first row marks absolute photometry in the lamp data, and the
            ' flux comes from ABS_TotalFlux rather than from any control.
            NewLampData(0, 0) = -1

            ' Controls are looked up by Name in the tab page, so the designer names must match
            ' these strings exactly; a missing name yields Nothing, and the caller's Try reports
            ' the resulting exception as an error.
            Dim typeoflamptextbox As TextBox = LDT_LampManager.TabControl1.TabPages(0).Controls("tbxTypeOfLamp1")
            NewLampData(0, 1) = typeoflamptextbox.Text.Trim()
            NewLampData(0, 2) = libcore.GlobalVariables.ABS_TotalFlux
            Dim CCTTextbox As TextBox = LDT_LampManager.TabControl1.TabPages(0).Controls("tbxCCTOfLamp1")
            NewLampData(0, 3) = CCTTextbox.Text.Trim
            Dim CRITextbox As TextBox = LDT_LampManager.TabControl1.TabPages(0).Controls("tbxCRIOfLamp1")
            NewLampData(0, 4) = CRITextbox.Text.Trim
            Dim PowerOfLamp As NumericUpDown = LDT_LampManager.TabControl1.TabPages(0).Controls("nudPowerOfLamp1")
            ' The Decimal Value is turned into text, parsed as a Double and written back as text;
            ' both conversions use the current culture.
            NewLampData(0, 5) = Double.Parse(PowerOfLamp.Value).ToString

            libcore.GlobalVariables.LDT_LampInformations = NewLampData

        Else '' Lumens are given in percent

            ' Tab index i is 0-based but control names are 1-based. For example, i=1 reads
            ' nudNumberOfLamp2, tbxTypeOfLamp2 and so on from the second tab.
            For i = 0 To NumberOfLampsInLDT - 1
                Dim PanelNumber As Integer = i + 1

                Dim numberoflamps As NumericUpDown = LDT_LampManager.TabControl1.TabPages(i).Controls("nudNumberOfLamp" + PanelNumber.ToString)
                NewLampData(i, 0) = Integer.Parse(numberoflamps.Value).ToString
                Dim typeoflamptextbox As TextBox = LDT_LampManager.TabControl1.TabPages(i).Controls("tbxTypeOfLamp" + PanelNumber.ToString)
                NewLampData(i, 1) = typeoflamptextbox.Text.Trim()
                Dim lumenflampnud As NumericUpDown = LDT_LampManager.TabControl1.TabPages(i).Controls("nudLumFluxOfLamp" + PanelNumber.ToString)
                NewLampData(i, 2) = Double.Parse(lumenflampnud.Value).ToString
                Dim CCTTextbox As TextBox = LDT_LampManager.TabControl1.TabPages(i).Controls("tbxCCTOfLamp" + PanelNumber.ToString)
                NewLampData(i, 3) = CCTTextbox.Text.Trim
                Dim CRITextbox As TextBox = LDT_LampManager.TabControl1.TabPages(i).Controls("tbxCRIOfLamp" + PanelNumber.ToString)
                NewLampData(i, 4) = CRITextbox.Text.Trim
                Dim PowerOfLamp As NumericUpDown = LDT_LampManager.TabControl1.TabPages(i).Controls("nudPowerOfLamp" + PanelNumber.ToString)
                NewLampData(i, 5) = Double.Parse(PowerOfLamp.Value).ToString
            Next

            libcore.GlobalVariables.LDT_LampInformations = NewLampData

        End If

    End Sub

#End Region


#Region "Dimensionmanger"

    '' FORM - - - SELECTOR - LDT or IES


    ''' <summary>
    ''' Uses the same licence gate as the lamp manager, but Reload_Active_File runs before the
    ''' selection check, so it runs even when no grid cell is selected.
    ''' </summary>
    Private Sub DimensionManagerToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles tsmi_DImensionManager.Click

        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
        Else
            Reload_Active_File()
            If OpenedFilesDataGridView.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
                load_parameters_to_dimension_manager()
            Else
                ThereIsNoLoadedFile()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Unlike the lamp manager, both lower- and upper-case extensions are accepted. Each branch
    ''' styles the dialog, sets its texts, wires its buttons and loads the dimensions before showing
    ''' it.
    ''' </summary>
    Private Sub load_parameters_to_dimension_manager()
        Select libcore.GlobalVariables.FileFormat
            Case ".ies", ".IES"

                If DimensionManagerForm_IES.IsDisposed Then
                    DimensionManagerForm_IES = New DimensionManager_FORM_IES
                End If

                '' Sets properties of dimension manager form
                IES_DimensionManager_WindowForm_Settings()

                '' Sets language texts of dimension manager form
                IES_DimensionManager_Language_Settings()

                '' Sets handlers for dimension manager controls
                AddHandlers_For_IES_DimensionManager()

                '' Loads the dimensions of the luminaire into form inputs
                Load_Dimensions_For_IES_DimensionManager()


                DimensionManagerForm_IES.Show()

            Case ".ldt", ".LDT"

                If DimensionManagerForm_LDT.IsDisposed Then
                    DimensionManagerForm_LDT = New DimensionManager_FORM_LDT
                End If

                LDT_DimensionManager_WindowForm_Settings()

                LDT_DimensionManager_Language_Settings()

                AddHandlers_For_LDT_DimensionManager()

                Load_Dimensions_For_LDT_DimensionManager()

                DimensionManagerForm_LDT.Show()

        End Select
    End Sub


    '' IES DIMENSIONMANAGER FORM - ADD HANDLERS
    Private DimensionManagerForm_IES_Wired As DimensionManager_FORM_IES

    Private Sub AddHandlers_For_IES_DimensionManager()
        ' Apply saves through save_IES_dimension_manager, and Close only closes the dialog; these
        ' are added once for each dialog instance.
        If DimensionManagerForm_IES_Wired IsNot DimensionManagerForm_IES Then
            AddHandler DimensionManagerForm_IES.btnClose.Click, AddressOf close_IES_dimension_manager
            AddHandler DimensionManagerForm_IES.btnApply.Click, AddressOf save_IES_dimension_manager
            DimensionManagerForm_IES_Wired = DimensionManagerForm_IES
        End If
    End Sub

    Private Sub IES_DimensionManager_WindowForm_Settings()
        DimensionManagerForm_IES.ControlPanel_BackgroundColor_ClosePanel_Hover = libcore.GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
        DimensionManagerForm_IES.ControlPanel_BackgroundColor_MinMaxNorm_Hover = libcore.GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        DimensionManagerForm_IES.ControlPanel_ClosePanel_Icon = libcore.GlobalVariables.ControlPanel_ClosePanel_Icon
        DimensionManagerForm_IES.ControlPanel_MinimizePanel_Icon = libcore.GlobalVariables.ControlPanel_MinimizePanel_Icon
        DimensionManagerForm_IES.WindowForm_BorderColor = libcore.GlobalVariables.WindowBorderColor
        DimensionManagerForm_IES.WindowForm_HeaderColor = libcore.GlobalVariables.WindowHeaderColor
    End Sub

    Private Sub IES_DimensionManager_Language_Settings()
        DimensionManagerForm_IES.grbProperties.Text = libcore.GlobalLanguage.DIMENSIONMANAGER_FORM_GROUPBOX_1
        DimensionManagerForm_IES.lbl_Title.Text = libcore.GlobalLanguage.DIMENSIONMANAGER_FORM_TITLE.ToUpper
        DimensionManagerForm_IES.btnApply.Text = libcore.GlobalLanguage.DIMENSIONMANAGER_FORM_BUTTON_1
        DimensionManagerForm_IES.btnClose.Text = libcore.GlobalLanguage.DIMENSIONMANAGER_FORM_BUTTON_2
    End Sub

    Private Sub close_IES_dimension_manager()
        DimensionManagerForm_IES.Close()
    End Sub

    ''' <summary>
    ''' modify_ies_dimensions and the save run inside the Try, so a failure in either shows the
    ''' error text. The reload afterwards runs in both cases.
    ''' </summary>
    Private Sub save_IES_dimension_manager()
        Dim OperationMessagePanel As New libcore.GlobalFunctions.Control_MessagePanel

        Try
            modify_ies_dimensions()
            saveModificationIntoTempFile(libcore.GlobalFunctions.currentLoadedFileIndex)

            OperationMessagePanel.Message = libcore.GlobalLanguage.DIMENSIONMANAGER_OPERATION_MESSAGE_1
            OperationMessagePanel.MessageIndicator = 1
        Catch
            OperationMessagePanel.Message = libcore.GlobalLanguage.DIMENSIONMANAGER_ERROR_MESSAGE_1
            OperationMessagePanel.MessageIndicator = -1
        End Try
        OperationMessagePanel.MessagePanelName = DimensionManagerForm_IES.InformationLabel
        OperationMessagePanel.Show()
        openFileWithShowingChanges(libcore.GlobalFunctions.currentLoadedFileIndex)
    End Sub

    ''' <summary>
    ''' The three sizes are passed through the dialog's own properties, not written straight into
    ''' controls.
    ''' </summary>
    Private Sub Load_Dimensions_For_IES_DimensionManager()
        DimensionManagerForm_IES.IES_LuminousWidth = libcore.GlobalVariables.WidthOfLuminaire
        DimensionManagerForm_IES.IES_LuminousHeight = libcore.GlobalVariables.HeightOfLuminaire
        DimensionManagerForm_IES.IES_LuminousLenght = libcore.GlobalVariables.LenghtOfLuminaire

        ' A TypeOfUnits of 1 selects feet and 2 selects meters; any other value leaves both radio
        ' buttons as the dialog already had them.
        If libcore.GlobalVariables.TypeOfUnits = 1 Then
            DimensionManagerForm_IES.UnitsFeetRDB.Checked = True
        End If
        If libcore.GlobalVariables.TypeOfUnits = 2 Then
            DimensionManagerForm_IES.UnitsMetersRDB.Checked = True
        End If
    End Sub


    '' LDT DIMENSIONMANAGER FORM - ADD HANDLERS
    Private DimensionManagerForm_LDT_Wired As DimensionManager_FORM_LDT

    Private Sub AddHandlers_For_LDT_DimensionManager()
        ' Save writes the dimensions back through save_LDT_dimension_manager, and Close only
        ' closes the dialog.
        If DimensionManagerForm_LDT_Wired IsNot DimensionManagerForm_LDT Then
            AddHandler DimensionManagerForm_LDT.Close_BTN.Click, AddressOf close_LDT_dimension_manager
            AddHandler DimensionManagerForm_LDT.Save_BTN.Click, AddressOf save_LDT_dimension_manager
            DimensionManagerForm_LDT_Wired = DimensionManagerForm_LDT
        End If
    End Sub

    Private Sub LDT_DimensionManager_WindowForm_Settings()
        DimensionManagerForm_LDT.ControlPanel_BackgroundColor_ClosePanel_Hover = libcore.GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
        DimensionManagerForm_LDT.ControlPanel_BackgroundColor_MinMaxNorm_Hover = libcore.GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        DimensionManagerForm_LDT.ControlPanel_ClosePanel_Icon = libcore.GlobalVariables.ControlPanel_ClosePanel_Icon
        DimensionManagerForm_LDT.ControlPanel_MinimizePanel_Icon = libcore.GlobalVariables.ControlPanel_MinimizePanel_Icon
        DimensionManagerForm_LDT.WindowForm_BorderColor = libcore.GlobalVariables.WindowBorderColor
        DimensionManagerForm_LDT.WindowForm_HeaderColor = libcore.GlobalVariables.WindowHeaderColor
    End Sub

    Private Sub LDT_DimensionManager_Language_Settings()
        ' The dialog's Text and its custom title label both come from the same language string,
        ' trimmed, with the label in upper case.
        DimensionManagerForm_LDT.Text = libcore.GlobalLanguage.DIMENSIONMANAGER_FORM_TITLE.Trim
        DimensionManagerForm_LDT.lbl_Title.Text = libcore.GlobalLanguage.DIMENSIONMANAGER_FORM_TITLE.Trim.ToUpper
        DimensionManagerForm_LDT.Properties_GRP.Text = libcore.GlobalLanguage.DIMENSIONMANAGER_FORM_GROUPBOX_1
        DimensionManagerForm_LDT.Save_BTN.Text = libcore.GlobalLanguage.DIMENSIONMANAGER_FORM_BUTTON_1
        DimensionManagerForm_LDT.Close_BTN.Text = libcore.GlobalLanguage.DIMENSIONMANAGER_FORM_BUTTON_2
    End Sub

    Private Sub close_LDT_dimension_manager()
        DimensionManagerForm_LDT.Close()
    End Sub

    ''' <summary>
    ''' Same flow as the IES dimension save: copy the values back, save the working copy, report in
    ''' the dialog's label, then reload.
    ''' </summary>
    Private Sub save_LDT_dimension_manager()
        Dim OperationMessage As New libcore.GlobalFunctions.Control_MessagePanel

        Try
            modify_ldt_dimensions()
            saveModificationIntoTempFile(libcore.GlobalFunctions.currentLoadedFileIndex)

            OperationMessage.Message = libcore.GlobalLanguage.DIMENSIONMANAGER_OPERATION_MESSAGE_1
            OperationMessage.MessageIndicator = 1
        Catch
            OperationMessage.Message = libcore.GlobalLanguage.DIMENSIONMANAGER_ERROR_MESSAGE_1
            OperationMessage.MessageIndicator = -1
        End Try

        OperationMessage.MessagePanelName = DimensionManagerForm_LDT.InformationLabel
        OperationMessage.Show()
        openFileWithShowingChanges(libcore.GlobalFunctions.currentLoadedFileIndex)
    End Sub

    ''' <summary>
    ''' Fills the nine LDT dimension inputs; each assignment must lie within its NumericUpDown range
    ''' or Value throws.
    ''' </summary>
    Private Sub Load_Dimensions_For_LDT_DimensionManager()
        DimensionManagerForm_LDT.nud_LengthOfLuminare.Value = libcore.GlobalVariables.LDT_LengthDiameterOfLuminaire
        DimensionManagerForm_LDT.nud_WidthOfLuminare.Value = libcore.GlobalVariables.LDT_WidthOfLuminaire
        DimensionManagerForm_LDT.nud_HeightOfLuminare.Value = libcore.GlobalVariables.LDT_HeightOfLuminaire

        DimensionManagerForm_LDT.nud_LengthOfLuminousArea.Value = libcore.GlobalVariables.LDT_LengthDiameterOfLuminousArea
        DimensionManagerForm_LDT.nud_WidthOfLuminousArea.Value = libcore.GlobalVariables.LDT_WidthOfLuminousArea
        DimensionManagerForm_LDT.nud_HeightOfLuminousAreaC0.Value = libcore.GlobalVariables.LDT_HeightOfLuminousArea_C0
        DimensionManagerForm_LDT.nud_HeightOfLuminousAreaC90.Value = libcore.GlobalVariables.LDT_HeightOfLuminousArea_C90
        DimensionManagerForm_LDT.nud_HeightOfLuminousAreaC180.Value = libcore.GlobalVariables.LDT_HeightOfLuminousArea_C180
        DimensionManagerForm_LDT.nud_HeightOfLuminousAreaC270.Value = libcore.GlobalVariables.LDT_HeightOfLuminousArea_C270

        ' A width of 0 or less marks a round luminaire, so the length field is labelled as a
        ' diameter and the width label is greyed out. For example, width 0 shows "Diameter Of
        ' luminaire". Only the label is disabled, not the input, and these texts are fixed English
        ' strings.
        If libcore.GlobalVariables.LDT_WidthOfLuminaire <= 0 Then
            DimensionManagerForm_LDT.lbl_LengthOfLuminare.Text = "Diameter Of luminaire"
            DimensionManagerForm_LDT.lbl_WidthOfLuminare.Enabled = False
        Else
            DimensionManagerForm_LDT.lbl_LengthOfLuminare.Text = "Lenght Of luminaire"
            DimensionManagerForm_LDT.lbl_WidthOfLuminare.Enabled = True
        End If

        ' The luminous area follows the same rule on its own width, independently of the luminaire
        ' body.
        If libcore.GlobalVariables.LDT_WidthOfLuminousArea <= 0 Then
            DimensionManagerForm_LDT.lbl_LengthOfLuminousArea.Text = "Diameter Of luminous area"
            DimensionManagerForm_LDT.lbl_WidthOfLuminousArea.Enabled = False
        Else
            DimensionManagerForm_LDT.lbl_LengthOfLuminousArea.Text = "Length Of luminous area"
            DimensionManagerForm_LDT.lbl_WidthOfLuminousArea.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Writes all nine inputs back to the global LDT dimensions. It is called inside the save's Try
    ''' before the working copy is written.
    ''' </summary>
    Private Sub modify_ldt_dimensions()
        libcore.GlobalVariables.LDT_LengthDiameterOfLuminaire = DimensionManagerForm_LDT.nud_LengthOfLuminare.Value
        libcore.GlobalVariables.LDT_WidthOfLuminaire = DimensionManagerForm_LDT.nud_WidthOfLuminare.Value
        libcore.GlobalVariables.LDT_HeightOfLuminaire = DimensionManagerForm_LDT.nud_HeightOfLuminare.Value

        libcore.GlobalVariables.LDT_LengthDiameterOfLuminousArea = DimensionManagerForm_LDT.nud_LengthOfLuminousArea.Value
        libcore.GlobalVariables.LDT_WidthOfLuminousArea = DimensionManagerForm_LDT.nud_WidthOfLuminousArea.Value
        libcore.GlobalVariables.LDT_HeightOfLuminousArea_C0 = DimensionManagerForm_LDT.nud_HeightOfLuminousAreaC0.Value
        libcore.GlobalVariables.LDT_HeightOfLuminousArea_C90 = DimensionManagerForm_LDT.nud_HeightOfLuminousAreaC90.Value
        libcore.GlobalVariables.LDT_HeightOfLuminousArea_C180 = DimensionManagerForm_LDT.nud_HeightOfLuminousAreaC180.Value
        libcore.GlobalVariables.LDT_HeightOfLuminousArea_C270 = DimensionManagerForm_LDT.nud_HeightOfLuminousAreaC270.Value
    End Sub

#End Region

End Class
