Imports libcore.GlobalFunctions
Imports libcore.GlobalVariables
Imports libcore.GlobalLanguage
Imports System.Drawing.Imaging
Imports System.IO
Imports libcalculation.DirectRatios

Imports libmanager.GlobalFunctions_MANAGER

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'GLOBAL LANGUAGE
    '---------------MANAGER VARIABLES---------------
    'dimension manager

    '---------------TOOL VARIABLES---------------
    '---------------APP SETTING---------------
    'LEFT

    ''' <summary>
    ''' Copies the new luminous width, height and length into the globals after
    ''' Set_New_DimensionsValues has run on the dimension form, so that call must come first. Units
    ''' follow the radio buttons: feet gives TypeOfUnits 1 and meters gives 2. If neither is
    ''' checked, TypeOfUnits keeps its previous value.
    ''' </summary>
    Private Sub modify_ies_dimensions()
        DimensionManagerForm_IES.Set_New_DimensionsValues()
        WidthOfLuminaire = DimensionManagerForm_IES.IES_LuminousWidth
        HeightOfLuminaire = DimensionManagerForm_IES.IES_LuminousHeight
        LenghtOfLuminaire = DimensionManagerForm_IES.IES_LuminousLenght
        If DimensionManagerForm_IES.UnitsFeetRDB.Checked = True Then
            TypeOfUnits = 1
        End If
        If DimensionManagerForm_IES.UnitsMetersRDB.Checked = True Then
            TypeOfUnits = 2
        End If
    End Sub
    ''' <summary>
    ''' The license check runs before the selection check, so an unlicensed user is stopped even
    ''' with a file selected. A licensed user with no selected cell gets the no-file notice instead.
    ''' </summary>
    Private Sub KeywordsManagerToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles tsmi_KeywordsManager.Click
        'check if the user have found license
        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        'does the user selected any file?
        If OpenedFilesDataGridView.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            LoadParametersForKeywordsManager()
            Exit Sub
        Else
            'there is no selected file
            ThereIsNoLoadedFile()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Chooses the keyword window by comparing FileFormat exactly with the upper-case ".IES" and
    ''' ".LDT". Any other value, including lower-case forms, opens no window. Only the IES window
    ''' gets SetData before it is shown.
    ''' </summary>
    Private Sub LoadParametersForKeywordsManager()
        If FileFormat = ".IES" Then
            'do we already have a form?
            If KeywordsManagerIESWindow.IsDisposed Then KeywordsManagerIESWindow = New libmanager.KeywordManager_FORM_IES
            AddHandlersKeywordsManagerIESWindow()
            KeywordsManagerIESWindow.SetData()
            ShowKeywordsManagerIESWindow()
        End If
        If FileFormat = ".LDT" Then
            'do we already have a form?
            If KeywordsManagerLDTWindow.IsDisposed Then KeywordsManagerLDTWindow = New libmanager.KeywordManager_FORM_LDT
            AddHandlersKeywordsManagerLDTWindow()
            ShowKeywordsMananerLDTWindow()
        End If
    End Sub
#Region "IES KEYWORDS MANAGER"
    ''' <summary>
    ''' The save button and the save menu item both lead to the same save routine, and the
    ''' properties item opens the shared properties form.
    ''' </summary>
    Private Sub AddHandlersKeywordsManagerIESWindow()
        Static handlersTarget As Object
        If handlersTarget Is KeywordsManagerIESWindow Then Exit Sub
        handlersTarget = KeywordsManagerIESWindow
        With KeywordsManagerIESWindow
            AddHandler .tsmiProperties.Click, Sub() SetKeywordsManagerViewProperties()
            AddHandler .btnSave.Click, Sub() SaveChangedIESKeywords()
            AddHandler .tsmiSave.Click, Sub() SaveChangedIESKeywords()
        End With
    End Sub
    Private Sub ShowKeywordsManagerIESWindow()
        With KeywordsManagerIESWindow
            .Show()
            .BringToFront()
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds KEYWORDS from the grid, writes the temporary copy, then reports the result in the
    ''' keyword window's own information label. An exception in either step switches the message to
    ''' the error text with indicator -1 instead of 1. The reopen call runs after both outcomes.
    ''' </summary>
    Private Sub SaveChangedIESKeywords()
        With KeywordsManagerIESWindow

            Dim form_MessagePanel As New Control_MessagePanel
            Try
                ModifyIESKeywordsManager()
                saveModificationIntoTempFile(currentLoadedFileIndex)
                form_MessagePanel.Message = KEYWORDSMANAGER_OPERATION_MESSAGE_1
                form_MessagePanel.MessageIndicator = 1
            Catch ex As Exception
                form_MessagePanel.Message = KEYWORDSMANAGER_ERROR_MESSAGE_1
                form_MessagePanel.MessageIndicator = -1
            End Try
            form_MessagePanel.MessagePanelName = .InformationLabel
            form_MessagePanel.Show()

            Call openFileWithShowingChanges(currentLoadedFileIndex)
        End With
    End Sub
    ''' <summary>
    ''' Turns the grid into the two-column KEYWORDS array. A row is skipped when it is the grid's
    ''' new-row placeholder or when its keyword cell is empty or white space. Keyword and parameter
    ''' are trimmed, and a missing parameter becomes an empty string. Example: rows (" [TEST] ", "
    ''' 12 "), ("", "x") and the new row give one entry, image(0,0) = "[TEST]" and image(0,1) =
    ''' "12".
    ''' </summary>
    Private Sub ModifyIESKeywordsManager()
        With KeywordsManagerIESWindow

            Dim Get_Keywords As New List(Of String())

            For i = 0 To .dgvCurrentKeywords.RowCount - 1
                Dim r = .dgvCurrentKeywords.Rows(i)

                If r.IsNewRow Then Continue For
                Dim keyword = r.Cells(0).Value
                Dim parameter = r.Cells(1).Value

                If keyword Is Nothing OrElse String.IsNullOrWhiteSpace(keyword.ToString()) Then
                    Continue For
                End If
                ' Rows are collected in a list first because the number of kept rows is known only
                ' after the loop; the fixed-size array is built from this list next.
                Get_Keywords.Add(New String() {
                    keyword.ToString().Trim(),
                    If(parameter, "").ToString().Trim()
                    })
            Next

            ' With no kept rows the upper bound is -1, which creates an array with zero rows
            ' rather than raising an error, so KEYWORDS ends up empty.
            Dim image(Get_Keywords.Count - 1, 1) As String
            For i = 0 To Get_Keywords.Count - 1
                image(i, 0) = Get_Keywords(i)(0)
                image(i, 1) = Get_Keywords(i)(1)
            Next
            ' KEYWORDS is replaced as a whole, so a keyword deleted from the grid is no longer in
            ' KEYWORDS after the save.
            KEYWORDS = image
        End With
    End Sub
    ''' <summary>
    ''' Opens the shared properties form under the name "Keywords manager".
    ''' </summary>
    Private Sub SetKeywordsManagerViewProperties()
        Call loadPropertiesForm("Keywords manager")
    End Sub
#End Region

#Region "LDT KEYWORDS MANAGER"
    ''' <summary>
    ''' The LDT window has no properties item; its save button and save menu item both run the LDT
    ''' save routine.
    ''' </summary>
    Private Sub AddHandlersKeywordsManagerLDTWindow()
        Static handlersTarget As Object
        If handlersTarget Is KeywordsManagerLDTWindow Then Exit Sub
        handlersTarget = KeywordsManagerLDTWindow
        With KeywordsManagerLDTWindow
            AddHandler .btnSave.Click, Sub() SaveChangedLDTKeywords()
            AddHandler .tsmiSave.Click, Sub() SaveChangedLDTKeywords()

        End With
    End Sub
    Private Sub ShowKeywordsMananerLDTWindow()
        With KeywordsManagerLDTWindow
            .Show()
            .BringToFront()
        End With
    End Sub
    ''' <summary>
    ''' Follows the same order as the IES save: update the globals, write the temporary copy, show
    ''' the result, reopen the file. Here a failure also shows the exception text in a message box
    ''' before the error status is set.
    ''' </summary>
    Private Sub SaveChangedLDTKeywords()
        With KeywordsManagerLDTWindow
            Dim form_MessagePanel As New Control_MessagePanel
            Try
                modify_keywords_LDT()
                saveModificationIntoTempFile(currentLoadedFileIndex)
                form_MessagePanel.Message = KEYWORDSMANAGER_OPERATION_MESSAGE_1
                form_MessagePanel.MessageIndicator = 1
            Catch ex As Exception
                MsgBox(ex.Message)
                form_MessagePanel.Message = KEYWORDSMANAGER_ERROR_MESSAGE_1
                form_MessagePanel.MessageIndicator = -1
            End Try
            form_MessagePanel.MessagePanelName = .InformationLabel
            form_MessagePanel.Show()

            Call openFileWithShowingChanges(currentLoadedFileIndex)
        End With
    End Sub
    ''' <summary>
    ''' Copies the LDT header fields from the window into the global LDT variables. The type
    ''' indicator is found by comparing the selected combo item with the four language strings and
    ''' is mapped to 0 to 3. If no string matches, LDT_TypeIndicator keeps its previous value. Every
    ''' text field is trimmed except the measurement report number, which is stored as typed.
    ''' </summary>
    Private Sub modify_keywords_LDT()
        With KeywordsManagerLDTWindow
            Select Case .cbxTypeIndicator.SelectedItem
                Case LUMINAIRE_INFO_TYPEINDICATOR_0
                    LDT_TypeIndicator = 0
                Case LUMINAIRE_INFO_TYPEINDICATOR_1
                    LDT_TypeIndicator = 1
                Case LUMINAIRE_INFO_TYPEINDICATOR_2
                    LDT_TypeIndicator = 2
                Case LUMINAIRE_INFO_TYPEINDICATOR_3
                    LDT_TypeIndicator = 3
            End Select
            LDT_Keyword_Manufacturer = .tbxManufacturer.Text.Trim
            LDT_Keyword_MeasurementReportNumber = .tbxMeasurementReportNr.Text
            LDT_Keyword_LuminaireName = .tbxLuminaireName.Text.Trim
            LDT_Keyword_LuminaireNumber = .tbxLuminaireNumber.Text.Trim
            LDT_Keyword_Filename = .tbxFileName.Text.Trim
            LDT_Keyword_DateUser = .tbxDate.Text.Trim
        End With
    End Sub
#End Region
    ''' <summary>
    ''' A disposed window is rebuilt before the loaded-file check, so a new instance may exist even
    ''' when the no-file notice is shown. With a loaded file, the handler, style, language and value
    ''' routines run in that order before Show.
    ''' </summary>
    Private Sub tsmi_DirectRatios_Click(sender As Object, e As EventArgs) Handles tsmi_DirectRatioManager.Click
        'check if the user have found license
        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        If DirectRatios_FORM.IsDisposed = True Then DirectRatios_FORM = New libmanager.DirectRatios_FORM     'if the window don't exist
        If Is_There_File_Succesfully_Loaded() Then
            Call add_handlers_for_direct_ratios_form()
            Call set_windowstyle_for_direct_ratios_form()
            Call set_language_for_direct_ratios_form()
            Call get_values_for_direct_ratios_form()
            DirectRatios_FORM.Show()
        Else
            Call ThereIsNoLoadedFile()
        End If
    End Sub
    Private Sub set_windowstyle_for_direct_ratios_form()
        ' Shows the trimmed global file name after a fixed English prefix.
        DirectRatios_FORM.lbl_Filename.Text = "Filename: " & libcore.GlobalVariables.Filename.ToString.Trim
        DirectRatios_FORM.ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
        DirectRatios_FORM.ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
        DirectRatios_FORM.ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
        DirectRatios_FORM.ControlPanel_BackgroundColor_MinMaxNorm_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        DirectRatios_FORM.WindowForm_BorderColor = WindowBorderColor
        DirectRatios_FORM.WindowForm_HeaderColor = WindowHeaderColor
    End Sub
    Private Sub set_language_for_direct_ratios_form()
    End Sub
    ''' <summary>
    ''' Fills k1 to k10 from LDT_DirectRatios elements 0 to 9, so the array needs at least ten
    ''' elements. Each Double becomes the NumericUpDown's Decimal Value, which raises an exception
    ''' when it falls outside the control's Minimum and Maximum. The routine is also called after a
    ''' calculation to display the new values.
    ''' </summary>
    Private Sub get_values_for_direct_ratios_form()
        DirectRatios_FORM.nud_k1.Value = LDT_DirectRatios(0)
        DirectRatios_FORM.nud_k2.Value = LDT_DirectRatios(1)
        DirectRatios_FORM.nud_k3.Value = LDT_DirectRatios(2)
        DirectRatios_FORM.nud_k4.Value = LDT_DirectRatios(3)
        DirectRatios_FORM.nud_k5.Value = LDT_DirectRatios(4)
        DirectRatios_FORM.nud_k6.Value = LDT_DirectRatios(5)
        DirectRatios_FORM.nud_k7.Value = LDT_DirectRatios(6)
        DirectRatios_FORM.nud_k8.Value = LDT_DirectRatios(7)
        DirectRatios_FORM.nud_k9.Value = LDT_DirectRatios(8)
        DirectRatios_FORM.nud_k10.Value = LDT_DirectRatios(9)
    End Sub
    ''' <summary>
    ''' Calculate changes values only in memory and on the form; Save is the step that writes the
    ''' temporary copy.
    ''' </summary>
    Private Sub add_handlers_for_direct_ratios_form()
        Static handlersTarget As Object
        If handlersTarget Is DirectRatios_FORM Then Exit Sub
        handlersTarget = DirectRatios_FORM
        AddHandler DirectRatios_FORM.btn_Calculate.Click, Sub() calculate_direct_ratios()
        AddHandler DirectRatios_FORM.btn_Save.Click, Sub() save_direct_ratios()
    End Sub

    ''' <summary>
    ''' Hands the zonal lumens, downlight flux, total flux and the SHR chosen in the combo box to
    ''' the shared DirectRatios members, and only then reads DRR, so all four inputs are in place
    ''' before that read. The result replaces LDT_DirectRatios and is shown in the ten fields.
    ''' Nothing is saved here.
    ''' </summary>
    Private Sub calculate_direct_ratios()
        'ZONAL LUMEN VALUES
        libcalculation.DirectRatios.ZonalLumens = libcore.GlobalVariables.ZonalLumens
        '----------------------
        'DOWNLIGHT LUMEN VALUES
        libcalculation.DirectRatios.DownlightFlux = libcore.GlobalVariables.DownLightFlux
        '----------------------
        'TOTAL LUMEN VALUES
        libcalculation.DirectRatios.TotalFlux = libcore.GlobalVariables.ABS_TotalFlux
        '----------------------
        'SHR VALUES
        libcalculation.DirectRatios.SHR = DirectRatios_FORM.cbx_SHR.SelectedItem
        '----------------------
        'CALCULATE DIRECT RATIOS
        LDT_DirectRatios = libcalculation.DirectRatios.DRR
        '----------------------
        Call get_values_for_direct_ratios_form()
    End Sub
    ''' <summary>
    ''' Reads the ten field values back into LDT_DirectRatios, converting each Decimal to Double, so
    ''' edits typed after a calculation are the values kept. For IES files the values are also
    ''' stored as keywords. For LDT files the branch is empty, so only LDT_DirectRatios changes
    ''' before the temporary copy is written. A failure shows the exception text and then sets an
    ''' error status.
    ''' </summary>
    Private Sub save_direct_ratios()
        Dim form_MessagePanel As New libcore.GlobalFunctions.Control_MessagePanel
        Dim ArrayOperations As New ArrayOperations
        Try
            'LOAD KD VALUES FROM FORM
            LDT_DirectRatios(0) = Convert.ToDouble(DirectRatios_FORM.nud_k1.Value)
            LDT_DirectRatios(1) = Convert.ToDouble(DirectRatios_FORM.nud_k2.Value)
            LDT_DirectRatios(2) = Convert.ToDouble(DirectRatios_FORM.nud_k3.Value)
            LDT_DirectRatios(3) = Convert.ToDouble(DirectRatios_FORM.nud_k4.Value)
            LDT_DirectRatios(4) = Convert.ToDouble(DirectRatios_FORM.nud_k5.Value)
            LDT_DirectRatios(5) = Convert.ToDouble(DirectRatios_FORM.nud_k6.Value)
            LDT_DirectRatios(6) = Convert.ToDouble(DirectRatios_FORM.nud_k7.Value)
            LDT_DirectRatios(7) = Convert.ToDouble(DirectRatios_FORM.nud_k8.Value)
            LDT_DirectRatios(8) = Convert.ToDouble(DirectRatios_FORM.nud_k9.Value)
            LDT_DirectRatios(9) = Convert.ToDouble(DirectRatios_FORM.nud_k10.Value)
            'CHECK OUT HOW WE WANT TO SAVE IT
            Select Case FileFormat
                Case ".IES", ".ies"
                    'fill keywords with array 'KEYWORDS'
                    Dim image(9, 1) As String
                    Dim row As Integer = 0
                    For i = 0 To 9
                        ' Labels are numbered from 1, so element i is stored under K(i+1); for
                        ' example, LDT_DirectRatios(0) goes under "[_DIRECT_RATIOS_K1]". Any
                        ' existing row found with that label is removed first, so the merge below
                        ' does not add a second row for the same ratio.
                        row = IndexOf_MultidimensionArray(KEYWORDS, "[_DIRECT_RATIOS_K" & (i + 1).ToString & "]")
                        If row >= 0 Then
                            KEYWORDS = ArrayOperations.removeElementFromArray(KEYWORDS, row)
                        End If
                        image(i, 0) = "[_DIRECT_RATIOS_K" & (i + 1).ToString & "]"
                        ' ToString formats the Double with the current culture's number settings.
                        image(i, 1) = LDT_DirectRatios(i).ToString
                    Next
                    ' The ten new rows are merged with the remaining keywords, and the result
                    ' replaces KEYWORDS.
                    KEYWORDS = MergeArray(image, KEYWORDS)
                Case ".LDT", ".ldt"
            End Select
            'we save it to temp file
            saveModificationIntoTempFile(currentLoadedFileIndex)
            form_MessagePanel.Message = DIRECT_RATIOS_MANAGER_OPERATION_MESSAGE_1
            form_MessagePanel.MessageIndicator = 1
        Catch ex As Exception
            MsgBox(ex.Message)
            form_MessagePanel.Message = DIRECT_RATIOS_MANAGER_ERROR_MESSAGE_1
            form_MessagePanel.MessageIndicator = -1
        End Try
        ' The status appears in the direct ratios window, and the file is reopened after both
        ' success and failure.
        form_MessagePanel.MessagePanelName = DirectRatios_FORM.InformationLabel
        form_MessagePanel.Show()
        'showing the changes
        Call openFileWithShowingChanges(currentLoadedFileIndex)
    End Sub
    'SYMMETRY MANAGER
    Private Sub tsmi_SymmetryManager_Click(sender As Object, e As EventArgs) Handles tsmi_SymmetryManager.Click
        'check if the user have found license
        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        'does the user selected any file?
        If OpenedFilesDataGridView.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            load_parameters_to_symmetry_manager()
            Exit Sub
        Else
            'there is no selected file
            ThereIsNoLoadedFile()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the window only after it has been disposed. It is then styled, labeled, given its
    ''' handlers and preset from the current symmetry types before Show, so it opens showing the
    ''' present settings.
    ''' </summary>
    Private Sub load_parameters_to_symmetry_manager()
        'do we already have a symmetry manager form?
        If SymmetryManagerWindow.IsDisposed Then SymmetryManagerWindow = New libtools.SymmetryManager_FORM
        setSymmetryManagerFormDesign()
        setSymmetryManagerFormLanguage()
        setSymmetryManagerHandlers()
        setSymmetryManagerIntDistr()
        SymmetryManagerWindow.Show()
    End Sub
    Private Sub setSymmetryManagerFormDesign()
        With SymmetryManagerWindow
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNorm_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
            .WindowForm_HeaderColor = WindowHeaderColor
        End With
    End Sub
    Private Sub setSymmetryManagerFormLanguage()
        With SymmetryManagerWindow
            .Text = SYMMETRY_MANAGER_FORMNAME.Trim
            .lbl_Title.Text = SYMMETRY_MANAGER_FORMNAME.Trim.ToUpper
            ' Shows the global file name after the localized caption.
            .lbl_FileName.Text = SYMMETRY_MANAGER_FILENAME.Trim & ": " & libcore.GlobalVariables.Filename
            .btn_Apply.Text = SYMMETRY_MANAGER_BUTTON1.Trim
            .btn_Close.Text = SYMMETRY_MANAGER_BUTTON2.Trim
            .grp_HorizontalSymmetry.Text = SYMMETRY_MANAGER_GROUPBOX1_NAME.Trim
            .grp_VerticalSymmetry.Text = SYMMETRY_MANAGER_GROUPBOX2_NAME.Trim
            .rbn_NoSymmetry.Text = SYMMETRY_MANAGER_GROUPBOX1_RBN1.Trim
            .rbn_H0_H180.Text = SYMMETRY_MANAGER_GROUPBOX1_RBN2.Trim
            .rbn_H90_H270.Text = SYMMETRY_MANAGER_GROUPBOX1_RBN3.Trim
            .rbn_H0_H90.Text = SYMMETRY_MANAGER_GROUPBOX1_RBN4.Trim
            .rbn_H0.Text = SYMMETRY_MANAGER_GROUPBOX1_RBN5.Trim
            .rbn_V0_V90.Text = SYMMETRY_MANAGER_GROUPBOX2_RBN1.Trim
            .rbn_V0_V180.Text = SYMMETRY_MANAGER_GROUPBOX2_RBN2.Trim
            .rbn_V90_V180.Text = SYMMETRY_MANAGER_GROUPBOX2_RBN3.Trim
        End With
    End Sub
    Private Sub setSymmetryManagerHandlers()
        Static handlersTarget As Object
        If handlersTarget Is SymmetryManagerWindow Then Exit Sub
        handlersTarget = SymmetryManagerWindow
        AddHandler SymmetryManagerWindow.btn_Apply.Click, Sub() changeSymmetryManagerIntDist()
        AddHandler SymmetryManagerWindow.btn_Close.Click, Sub() closeSymmetryManagerWindow()
    End Sub
    ''' <summary>
    ''' Maps the stored symmetry codes to radio buttons. Horizontal codes: 0 is H0, 1 is H0_H90, 2
    ''' is H0_H180, 3 is H90_H270, and 4 or any other value is no symmetry. Vertical codes: 0 is
    ''' V0_V90, 1 is V0_V180, 2 is V90_V180, and any other value falls back to V0_V180. Example:
    ''' Original_HType 7 with Original_VType 5 checks no symmetry and V0_V180.
    ''' </summary>
    Private Sub setSymmetryManagerIntDistr()
        With SymmetryManagerWindow

            Select Case Original_HType
                Case 0
                    .rbn_H0.Checked = True
                Case 1
                    .rbn_H0_H90.Checked = True
                Case 2
                    .rbn_H0_H180.Checked = True
                Case 3
                    .rbn_H90_H270.Checked = True
                Case 4
                    .rbn_NoSymmetry.Checked = True
                Case Else
                    .rbn_NoSymmetry.Checked = True
            End Select
            Select Case Original_VType
                Case 0
                    .rbn_V0_V90.Checked = True
                Case 1
                    .rbn_V0_V180.Checked = True
                Case 2
                    .rbn_V90_V180.Checked = True
                Case Else
                    .rbn_V0_V180.Checked = True
            End Select
        End With
    End Sub
    ''' <summary>
    ''' After a confirming question, turns the checked buttons back into Original_HType and
    ''' Original_VType, using the inverse of the mapping applied when the window opens, and then
    ''' writes the temporary copy. Only a Yes answer changes anything. No and Cancel skip the
    ''' update, but the file is still reopened after every answer.
    ''' </summary>
    Private Sub changeSymmetryManagerIntDist()
        Dim form_MessagePanel As New Control_MessagePanel
        'control on form sets
        With SymmetryManagerWindow
            Select Case MsgBox(SYMMETRY_MANAGER_QUESTION1.Trim, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.No
                Case MsgBoxResult.Yes
                    Try
                        '-------------------------------------------------------
                        If .rbn_NoSymmetry.Checked Then
                            ' The checks run in order, so the first checked button decides the
                            ' code. With no button checked in a group, that type keeps its
                            ' previous value.
                            Original_HType = 4
                        ElseIf .rbn_H0.Checked Then
                            Original_HType = 0
                        ElseIf .rbn_H0_H90.Checked Then
                            Original_HType = 1
                        ElseIf .rbn_H0_H180.Checked Then
                            Original_HType = 2
                        ElseIf .rbn_H90_H270.Checked Then
                            Original_HType = 3
                        End If
                        If .rbn_V0_V90.Checked Then
                            Original_VType = 0
                        ElseIf .rbn_V0_V180.Checked Then
                            Original_VType = 1
                        ElseIf .rbn_V90_V180.Checked Then
                            Original_VType = 2
                        End If
                        'we save it to temp file
                        saveModificationIntoTempFile(currentLoadedFileIndex)
                        ' The status uses the dimension manager's message strings and appears in
                        ' the symmetry window's information label.
                        form_MessagePanel.Message = DIMENSIONMANAGER_OPERATION_MESSAGE_1
                        form_MessagePanel.MessageIndicator = 1
                        '-------------------------------------------------------
                    Catch ex As Exception
                        form_MessagePanel.Message = DIMENSIONMANAGER_ERROR_MESSAGE_1
                        form_MessagePanel.MessageIndicator = -1
                    End Try
                    form_MessagePanel.MessagePanelName = .InformationLabel
                    form_MessagePanel.Show()
                Case MsgBoxResult.Cancel
            End Select
        End With
        'Reopens the op file
        Call openFileWithShowingChanges(currentLoadedFileIndex)
    End Sub
    ''' <summary>
    ''' Closing disposes the modeless form, so the next menu click builds a new one.
    ''' </summary>
    Private Sub closeSymmetryManagerWindow()
        With SymmetryManagerWindow
            .Close()
        End With
    End Sub
    'AVERAGING TOOL
    Private Sub tsmi_Averaging_Click(sender As Object, e As EventArgs) Handles tsmi_AverageTool.Click
        'check if the user have found license
        If LicenseManager.hasUserFullLicense() <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        ' The tool opens only when a file is loaded and its horizontal angle step is constant. If
        ' the step is not constant, a message is shown and no window is created or changed.
        If Is_There_File_Succesfully_Loaded() Then
            'the horizontal step size of the intensity distribution must be constant
            If Not isIntDistrHStepConstant() Then
                MsgBox(AVERAGE_TOOL_OPERATION_MESSAGE2.Trim.ToString)
                Exit Sub
            End If
            'do we already have a form?
            If form_AverageTool.IsDisposed Then
                ' A new window is built only when the previous one was disposed; an open window
                ' keeps its state and is brought forward.
                form_AverageTool = New libtools.Averaging_FORM
            Else
                'if form is open
                form_AverageTool.BringToFront()
            End If
            form_AverageTool.BringToFront()
            setHandlersForAveragingTool()
            setWindowFormDesignForAveragingTool()
            setLanguageForAveragingTool()
            showAveragingToolForm()
            Exit Sub
        End If
        ThereIsNoLoadedFile()
    End Sub
    Private Sub showAveragingToolForm()
        With form_AverageTool
            .Show()
            .BringToFront()
        End With
    End Sub
    ''' <summary>
    ''' Apply calls getAveragedIntDistr and Close calls closeAverageToolForm.
    ''' </summary>
    Private Sub setHandlersForAveragingTool()
        Static handlersTarget As Object
        If handlersTarget Is form_AverageTool Then Exit Sub
        handlersTarget = form_AverageTool
        With form_AverageTool
            AddHandler .btn_Apply.Click, Sub() getAveragedIntDistr()
            AddHandler .btn_Close.Click, Sub() closeAverageToolForm()
        End With
    End Sub
    ''' <summary>
    ''' Uses the same color and icon globals as the direct ratios and symmetry windows, so all tool
    ''' windows share one look.
    ''' </summary>
    Private Sub setWindowFormDesignForAveragingTool()
        With form_AverageTool
            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
        End With
    End Sub
    ''' <summary>
    ''' Sets the localized texts. The method list is cleared before its three entries are inserted
    ''' at positions 0 to 2, so reopening the window does not duplicate them, and the first method
    ''' is preselected. The file selector is then passed first to the remove routine and then to the
    ''' add routine.
    ''' </summary>
    Private Sub setLanguageForAveragingTool()
        With form_AverageTool
            .Text = AVERAGE_TOOL_FORMNAME.Trim
            .lbl_Title.Text = AVERAGE_TOOL_FORMNAME.Trim.ToUpper
            .lbl_FileSelector.Text = AVERAGE_TOOL_FILESELECTOR.Trim & ":"
            .btn_Apply.Text = AVERAGE_TOOL_BUTTON1.Trim
            .btn_Close.Text = AVERAGE_TOOL_BUTTON2.Trim
            .lbl_AveragingMethodSelector.Text = AVERAGE_TOOL_LABEL1.Trim
            .grp_Properties.Text = AVERAGE_TOOL_GROUPBOX_PROPERTIES.Trim
            'METHOD SELECTOR COMBOBOX LANGUAGE
            .cbx_AveragingMethodSelector.Items.Clear()
            .cbx_AveragingMethodSelector.Items.Insert(0, AVERAGE_TOOL_METHOD1.Trim)
            .cbx_AveragingMethodSelector.Items.Insert(1, AVERAGE_TOOL_METHOD2.Trim)
            .cbx_AveragingMethodSelector.Items.Insert(2, AVERAGE_TOOL_METHOD3.Trim)
            .cbx_AveragingMethodSelector.SelectedIndex = 0
            'FILE SELECTOR
            removeFileListFromFileSelector(.cbx_FileSelector)
            addFileListToFileSelector(.cbx_FileSelector)
        End With
    End Sub

End Class
