Imports libcalculation
Imports libcore
Imports libtools

' This part of Main contains all event-handler subroutines that is applicated in Main, or at least far away from form-controls
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ' ========================================================================================================================================================================================================================================================================================================================================
    '                                                                                           INTENSISTY DISTRIBUTION EDIT TOOLS EVENT HANDLERS AND PROCESSING SUBROUTINES
    ' ========================================================================================================================================================================================================================================================================================================================================
#Region "Intensity Distribution Edit Tools Event Handlers"

    '' ------------------------------------------------------------------------------------------------------------------------
    ''                                                                                                      ELIMINATION TOOL [BEGIN]
    '' ------------------------------------------------------------------------------------------------------------------------
    Private Sub setEliminateToolFormStyle()
        ' Copies the main window's header, border, icons and hover colours onto the
        ' elimination form so it matches. The elimination form names its hover property
        ' MinMaxNorm_Hover, while the other tools use MinMaxNormPanel_Hover.
        With form_EliminateTool
            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNorm_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
        End With
    End Sub
    ''' <summary>
    ''' Sets all captions from GlobalLanguage and rebuilds the file selector. Removing the list
    ''' before adding it keeps repeated calls from stacking duplicate entries.
    ''' </summary>
    Private Sub setEliminateToolLanguage()
        With form_EliminateTool
            .Text = GlobalLanguage.ELIMINATE_TOOL_FORMNAME.Trim
            .lbl_Title.Text = GlobalLanguage.ELIMINATE_TOOL_FORMNAME.Trim
            .grp_Properties.Text = GlobalLanguage.ELIMINATE_TOOL_GROUPBOX1_NAME.Trim
            .lbl_Plane1.Text = GlobalLanguage.ELIMINATE_TOOL_GROUPBOX2_FIELD1.Trim
            .lbl_Plane2.Text = GlobalLanguage.ELIMINATE_TOOL_GROUPBOX2_FIELD2.Trim
            .lbl_Info2.Text = GlobalLanguage.ELIMINATE_TOOL_GROUPBOX1_INFO.Trim
            .btn_Apply.Text = GlobalLanguage.ELIMINATE_TOOL_BUTTON1.Trim
            .btn_Close.Text = GlobalLanguage.ELIMINATE_TOOL_BUTTON2.Trim
            .lbl_FileSelector.Text = GlobalLanguage.ELIMINATE_TOOL_FILESELECTOR.ToString.Trim
            removeFileListFromFileSelector(.cbx_FileSelector)
            addFileListToFileSelector(.cbx_FileSelector)
        End With
    End Sub
    ''' <summary>
    ''' The angle lists must describe the file chosen in the selector. That file is loaded
    ''' silently, the four angle selectors are cleared and refilled from it, and then the
    ''' previously current file is loaded back without redrawing, so the main view's data is not
    ''' left on the chosen file.
    ''' </summary>
    Private Sub changeFileSelectorForEliminationTool()
        With form_EliminateTool
            Dim index As Integer = getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            ' -1 means the selector holds no opened file; returning here leaves both the
            ' loaded file and the angle selectors untouched.
            If index = -1 Then Exit Sub
            openFileWithoutShowingChanges(index)
            resetAllSelectorEliminateTool()
            setEliminateToolDefaultValues()
            openFileWithoutShowingChanges(currentLoadedFileIndex)
        End With
    End Sub
    ''' <summary>
    ''' Must precede setEliminateToolDefaultValues, which only adds items; without clearing,
    ''' switching files would append a second angle list after the first.
    ''' </summary>
    Private Sub resetAllSelectorEliminateTool()
        With form_EliminateTool
            .cbx_StartH.Items.Clear()
            .cbx_EndH.Items.Clear()
            .cbx_StartV.Items.Clear()
            .cbx_EndV.Items.Clear()
        End With
    End Sub
    ''' <summary>
    ''' Fills the start and end selectors for both planes with every angle of the file loaded
    ''' right now, and preselects the full span. Example: horizontal angles 0, 15, ..., 345 give
    ''' 24 items and Hmax = 23, so start shows 0 and end shows 345. Both angle arrays need at
    ''' least one entry, because index 0 is selected without a check.
    ''' </summary>
    Private Sub setEliminateToolDefaultValues()
        With form_EliminateTool
            Dim Hmax As Integer = HorizontalAngles.Length - 1
            Dim Vmax As Integer
            Dim i As Integer

            For i = 0 To Hmax
                .cbx_StartH.Items.Add(HorizontalAngles(i))
                .cbx_EndH.Items.Add(HorizontalAngles(i))
            Next
            .cbx_StartH.SelectedIndex = 0
            .cbx_EndH.SelectedIndex = Hmax

            Vmax = VerticalAngles.Length - 1
            For i = 0 To Vmax
                .cbx_StartV.Items.Add(VerticalAngles(i))
                .cbx_EndV.Items.Add(VerticalAngles(i))
            Next
            .cbx_StartV.SelectedIndex = 0
            .cbx_EndV.SelectedIndex = Vmax
        End With
    End Sub
    ''' <summary>
    ''' Zeroes a rectangular block of the chosen file's intensity table. The selected start and
    ''' end angles become positions in Symmetrized_H and Symmetrized_V, and every cell between
    ''' them, inclusive, is set to 0. The table is then written to that file's temp file, and
    ''' the previously current file is reopened with its changes shown.
    ''' </summary>
    Private Sub getEliminatedIntDistr()
        With form_EliminateTool
            Dim notifier As New Control_MessagePanel
            Dim operationDone As Boolean = False

            ' The chosen file has to be loaded first, because the index lookups and the edit
            ' below work on the Symmetrized_* arrays of whatever file is loaded.
            Dim index As Integer = getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If index = -1 Then Exit Sub
            openFileWithoutShowingChanges(index)

            Dim newStartIndexH, newEndIndexH, newStartIndexV, newEndIndexV, i, j As Integer

            ' Val turns the selected item into a Double, and Array.IndexOf then needs an
            ' exactly equal value in the symmetrized axis. It gives -1 when the angle is
            ' absent there.
            newStartIndexH = Array.IndexOf(Symmetrized_H, Double.Parse(Val(.cbx_StartH.SelectedItem)))
            newEndIndexH = Array.IndexOf(Symmetrized_H, Double.Parse(Val(.cbx_EndH.SelectedItem)))
            newStartIndexV = Array.IndexOf(Symmetrized_V, Double.Parse(Val(.cbx_StartV.SelectedItem)))
            newEndIndexV = Array.IndexOf(Symmetrized_V, Double.Parse(Val(.cbx_EndV.SelectedItem)))

            ' Positions, not raw angles, are compared. Example: with Symmetrized_H = 0, 15,
            ' 30, ..., picking 30 and 60 gives 2 and 4 and passes, while picking 60 then 30
            ' gives 4 and 2 and is refused. Equal start and end are allowed and select a
            ' single row.
            If newStartIndexH > newEndIndexH Then
                MsgBox(GlobalLanguage.ELIMINATE_TOOL_ERROR_MESSAGE2)
                openFileWithShowingChanges(currentLoadedFileIndex)
                Exit Sub
            End If
            If newStartIndexV > newEndIndexV Then
                MsgBox(GlobalLanguage.ELIMINATE_TOOL_ERROR_MESSAGE3)
                openFileWithShowingChanges(currentLoadedFileIndex)
                Exit Sub
            End If

            Try
                ' The first table index runs over horizontal positions and the second over
                ' vertical ones. With the example above and vertical positions 0 to 3, cells
                ' (2..4, 0..3), twelve in all, become 0.
                For i = newStartIndexH To newEndIndexH
                    For j = newStartIndexV To newEndIndexV
                        Symmetrized_IntDistrTable(i, j) = 0
                    Next
                Next

                ' Runs only after every cell in the block is zeroed, and before the final
                ' reopen of the current file, while the edited table for this index is still
                ' the loaded one.
                saveModificationIntoTempFile(index)

                operationDone = True
                notifier.Message = GlobalLanguage.ELIMINATE_TOOL_OPERATION_MESSAGE1
                notifier.MessageIndicator = 1

            Catch ex As Exception
                ' Failures are logged and shown in a message box. operationDone stays False on
                ' this path, so the error text placed in the notifier is never displayed.
                Call createLog("Elimination Tool", "getEliminatedIntDistr", "Calculate Eliminated IntDistr", "Exception", ex.Message)
                MsgBox(ex.Message)
                notifier.Message = GlobalLanguage.ELIMINATE_TOOL_ERROR_MESSAGE1
                notifier.MessageIndicator = -1
            End Try

            ' Only a successful edit shows the notifier, with indicator 1, in the elimination
            ' form's own information label.
            If operationDone Then
                notifier.MessagePanelName = .InformationLabel
                notifier.Show()
            End If

            ' Runs after both success and failure, since the Try covers only the edit and
            ' save. It brings back the file that was current before the tool ran and redraws
            ' it.
            openFileWithShowingChanges(currentLoadedFileIndex)
        End With
    End Sub
    ''' <summary>
    ''' Disposing after closing makes IsDisposed true, which the menu handlers test to decide
    ''' that a fresh form must be created next time.
    ''' </summary>
    Private Sub closeEliminateTool()
        With form_EliminateTool
            .Close()
            .Dispose()
        End With
    End Sub

    '' --------------------------------------------------------------------------------------------------------------------
    ''                                                                                                ROUNDING TOOL [BEGIN]
    '' --------------------------------------------------------------------------------------------------------------------
    Private Sub tsmi_Rounding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi_RoundTool.Click
        ' Two gates: a full license, then a successfully loaded file. Each failure has its own
        ' notice, and no form is touched.
        If LicenseManager.hasUserFullLicense = True Then
            If Is_There_File_Succesfully_Loaded() Then
                ' A disposed form cannot be shown again, so a new one replaces it; a live one
                ' is just raised.
                If form_RoundTool.IsDisposed Then
                    form_RoundTool = New Rounding_FORM
                Else
                    form_RoundTool.BringToFront()
                End If
                ' Order matters: captions and file selector first, then clearing before
                ' refilling the angle selectors, and handlers last, so that filling the
                ' controls during setup does not reach changeFileSelectorForRoundingTool on a
                ' fresh form. The angle lists come from whatever file is loaded at this
                ' moment.
                setLanguageForRoundingTool()
                setFormStyleForRoundingTool()
                resetAllSelectorRoundingTool()
                setDefaultValuesForRoundingTool()
                setHandlersForRoundingTool()
                showRoundingTool()
            Else
                ThereIsNoLoadedFile()
            End If
        Else
            LicenseManager.setUserNotHaveLicense()
        End If
    End Sub
    ''' <summary>
    ''' Called last in the menu handler, after captions, style, selectors and handlers are in
    ''' place, so the form never appears half set up.
    ''' </summary>
    Private Sub showRoundingTool()
        With form_RoundTool
            .BringToFront()
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Apply, Close and file-selector changes are routed to Main's own parameterless subs.
    ''' Visual Basic's relaxed delegate conversion lets subs without sender and e serve as these
    ''' event handlers.
    ''' </summary>
    Private Sub setHandlersForRoundingTool()
        Static handlersTarget As Object
        If handlersTarget Is form_RoundTool Then Exit Sub
        handlersTarget = form_RoundTool
        With form_RoundTool
            AddHandler .btn_Apply.Click, AddressOf getRoundedIntDistr
            AddHandler .btn_Close.Click, AddressOf closeRoundTool
            AddHandler .cbx_FileSelector.SelectedIndexChanged, AddressOf changeFileSelectorForRoundingTool
        End With
    End Sub
    ''' <summary>
    ''' Same close-then-dispose pair as the other tools, so the next menu click sees IsDisposed
    ''' and rebuilds the form.
    ''' </summary>
    Private Sub closeRoundTool()
        With form_RoundTool
            .Close()
            .Dispose()
        End With
    End Sub
    ''' <summary>
    ''' Same main-window styling as the other tool forms.
    ''' </summary>
    Private Sub setFormStyleForRoundingTool()
        With form_RoundTool
            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
        End With
    End Sub
    ''' <summary>
    ''' Same caption pattern as the other tools, except that only the title label is
    ''' upper-cased. The file selector is rebuilt from the opened-file list.
    ''' </summary>
    Private Sub setLanguageForRoundingTool()
        With form_RoundTool
            .Text = GlobalLanguage.ROUND_TOOL_FORMNAME.Trim
            .lbl_Title.Text = GlobalLanguage.ROUND_TOOL_FORMNAME.Trim.ToUpper
            .grp_FirstStep.Text = GlobalLanguage.ROUND_TOOL_GROUPBOX_NAME1.Trim
            .grp_SecondStep.Text = GlobalLanguage.ROUND_TOOL_GROUPBOX_NAME2.Trim
            .lbl_OpValue.Text = GlobalLanguage.ROUND_TOOL_GROUPBOX1_OPVALUE.Trim
            .lbl_Plane1.Text = GlobalLanguage.ROUND_TOOL_GROUPBOX2_FIELD1.Trim
            .lbl_Plane2.Text = GlobalLanguage.ROUND_TOOL_GROUPBOX2_FIELD2.Trim
            .lbl_Info2.Text = GlobalLanguage.ROUND_TOOL_GROUPBOX2_INFO.Trim
            .btn_Apply.Text = GlobalLanguage.ROUND_TOOL_BUTTON1.Trim
            .btn_Close.Text = GlobalLanguage.ROUND_TOOL_BUTTON2.Trim
            .lbl_FileSelector.Text = GlobalLanguage.ROUND_TOOL_FILESELECTOR.ToString.Trim
            removeFileListFromFileSelector(.cbx_FileSelector)
            addFileListToFileSelector(.cbx_FileSelector)
        End With
    End Sub
    ''' <summary>
    ''' Clears the four angle selectors so the refill that follows starts from empty.
    ''' </summary>
    Private Sub resetAllSelectorRoundingTool()
        With form_RoundTool
            .cbx_StartH.Items.Clear()
            .cbx_EndH.Items.Clear()
            .cbx_StartV.Items.Clear()
            .cbx_EndV.Items.Clear()
        End With
    End Sub
    ''' <summary>
    ''' Same pattern as the elimination tool: load the chosen file, refill the selectors, reload
    ''' the current file. This keeps the angle lists matched to the file picked in the selector.
    ''' </summary>
    Private Sub changeFileSelectorForRoundingTool()
        With form_RoundTool
            Dim index As Integer = getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If index = -1 Then Exit Sub
            openFileWithoutShowingChanges(index)
            resetAllSelectorRoundingTool()
            setDefaultValuesForRoundingTool()
            openFileWithoutShowingChanges(currentLoadedFileIndex)
        End With
    End Sub
    ''' <summary>
    ''' Same full-span preselection as the elimination tool, plus a default rounding precision.
    ''' </summary>
    Private Sub setDefaultValuesForRoundingTool()
        With form_RoundTool
            Dim Hmax As Integer = HorizontalAngles.Length - 1
            Dim Vmax As Integer
            Dim i As Integer

            For i = 0 To Hmax
                .cbx_StartH.Items.Add(HorizontalAngles(i))
                .cbx_EndH.Items.Add(HorizontalAngles(i))
            Next
            .cbx_StartH.SelectedIndex = 0
            .cbx_EndH.SelectedIndex = Hmax

            Vmax = VerticalAngles.Length - 1
            For i = 0 To Vmax
                .cbx_StartV.Items.Add(VerticalAngles(i))
                .cbx_EndV.Items.Add(VerticalAngles(i))
            Next
            .cbx_StartV.SelectedIndex = 0
            .cbx_EndV.SelectedIndex = Vmax

            ' Two decimals by default, so a value of 123.4567 becomes 123.46 when applied.
            .nud_OpValue.Value = 2
        End With
    End Sub
    ''' <summary>
    ''' Rounds every intensity in the chosen angle block to OpValue decimal places. It follows
    ''' the same sequence as elimination: load, lookup, edit, save to the temp file, notify,
    ''' then reopen the current file.
    ''' </summary>
    Private Sub getRoundedIntDistr()
        With form_RoundTool
            Dim notifier As New Control_MessagePanel
            Dim operationDone As Boolean = False

            Dim index As Integer = getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If index = -1 Then Exit Sub
            openFileWithoutShowingChanges(index)

            ' Math.Round with a digit count uses round-half-to-even, so 0.125 at 2 digits
            ' becomes 0.12. Digit counts outside 0 to 15 make Math.Round throw, which lands in
            ' the Catch below.
            Dim OpValue As Integer = Convert.ToInt32(.nud_OpValue.Value)
            Dim startIndexH As Integer = Array.IndexOf(Symmetrized_H, Double.Parse(Val(.cbx_StartH.SelectedItem)))
            Dim endIndexH As Integer = Array.IndexOf(Symmetrized_H, Double.Parse(Val(.cbx_EndH.SelectedItem)))
            Dim startIndexV As Integer = Array.IndexOf(Symmetrized_V, Double.Parse(Val(.cbx_StartV.SelectedItem)))
            Dim endIndexV As Integer = Array.IndexOf(Symmetrized_V, Double.Parse(Val(.cbx_EndV.SelectedItem)))
            Dim i, j As Integer

            ' Unlike elimination, the order check compares combo positions. Both combos hold
            ' the same angle list in the same order, so a larger start position means the
            ' start angle comes after the end angle.
            If .cbx_StartH.SelectedIndex > .cbx_EndH.SelectedIndex Then
                MsgBox(GlobalLanguage.ROUND_TOOL_ERROR_MESSAGE2)
                openFileWithShowingChanges(currentLoadedFileIndex)
                Exit Sub
            End If
            If .cbx_StartV.SelectedIndex > .cbx_EndV.SelectedIndex Then
                MsgBox(GlobalLanguage.ROUND_TOOL_ERROR_MESSAGE3)
                openFileWithShowingChanges(currentLoadedFileIndex)
                Exit Sub
            End If

            Try
                ' The loop bounds come from the symmetrized positions found above, not from
                ' the combo positions just checked.
                For i = startIndexH To endIndexH
                    For j = startIndexV To endIndexV
                        Symmetrized_IntDistrTable(i, j) = Math.Round(Symmetrized_IntDistrTable(i, j), OpValue)
                    Next
                Next

                ' Written only after the whole block is rounded.
                saveModificationIntoTempFile(index)

                notifier.Message = GlobalLanguage.ROUND_TOOL_OPERATION_MESSAGE1
                notifier.MessageIndicator = 1
                operationDone = True

            Catch ex As Exception
                ' Here operationDone is also set on failure. The error text with indicator -1
                ' therefore appears in the form's information label as well as in the message
                ' box.
                Call createLog("Rounding Tool", "getRoundedIntDistr", "Calculate Rounded IntDistr", "Exception", ex.Message)
                MsgBox(ex.Message)
                notifier.Message = GlobalLanguage.ROUND_TOOL_ERROR_MESSAGE1
                notifier.MessageIndicator = -1
                operationDone = True
            End Try

            If operationDone Then
                notifier.MessagePanelName = .InformationLabel
                notifier.Show()
            End If

            ' Reopens and redraws the previously current file on both paths.
            openFileWithShowingChanges(currentLoadedFileIndex)
        End With
    End Sub

    '' ===============================================================================================================================================================================================================================================================================================
    ''                                                                                                USER'S SECONDARY ROUTINES OF INTENSITY DISTRIBUTION MANIPULATION
    '' ===============================================================================================================================================================================================================================================================================================
    '' ---------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    ''                                                                                                           MIRRORING TOOL [BEGIN]
    '' --------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub tsmi_Mirror_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi_MirrorTool.Click
        ' Same license and loaded-file gates as rounding. Handlers are attached before
        ' setDefaultValuesForMirrorTool refills the file selector, and that routine also calls
        ' changeFileSelectorInMirrorTool directly. The mirror input is therefore set whether
        ' or not the refill raises SelectedIndexChanged.
        If LicenseManager.hasUserFullLicense = True Then
            If Is_There_File_Succesfully_Loaded() Then
                If form_MirrorTool.IsDisposed Then
                    form_MirrorTool = New Mirroring_FORM
                Else
                    form_MirrorTool.BringToFront()
                End If
                setHandlersForMirrorTool()
                setFormStyleForMirrorTool()
                setLanguageForMirrorTool()
                setDefaultValuesForMirrorTool()
                form_MirrorTool.Show()
            Else
                ThereIsNoLoadedFile()
            End If
        Else
            LicenseManager.setUserNotHaveLicense()
        End If
    End Sub
    ''' <summary>
    ''' Same routing to parameterless subs as the rounding tool.
    ''' </summary>
    Private mirrorToolHandlersForm As Mirroring_FORM
    Private Sub setHandlersForMirrorTool()
        If mirrorToolHandlersForm Is form_MirrorTool Then Exit Sub
        mirrorToolHandlersForm = form_MirrorTool
        With form_MirrorTool
            AddHandler .btn_Apply.Click, AddressOf getMirroredIntdistr
            AddHandler .btn_Close.Click, AddressOf closeMirrorForm
            AddHandler .cbx_FileSelector.SelectedIndexChanged, AddressOf changeFileSelectorInMirrorTool
        End With
    End Sub
    Private Sub setFormStyleForMirrorTool()
        With form_MirrorTool
            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
        End With
    End Sub
    ''' <summary>
    ''' Captions only; unlike the other tools, the file selector is rebuilt in
    ''' setDefaultValuesForMirrorTool instead.
    ''' </summary>
    Private Sub setLanguageForMirrorTool()
        With form_MirrorTool
            .Text = GlobalLanguage.MIRROR_TOOL_FORMNAME.Trim
            .lbl_FileSelector.Text = GlobalLanguage.MIRROR_TOOL_FILESELECTOR.Trim
            .lbl_Title.Text = GlobalLanguage.MIRROR_TOOL_FORMNAME.Trim
            .btn_Apply.Text = GlobalLanguage.MIRROR_TOOL_BUTTON1.Trim
            .btn_Close.Text = GlobalLanguage.MIRROR_TOOL_BUTTON2.Trim
            .grp_Properties.Text = GlobalLanguage.MIRROR_TOOL_GROUPBOX_NAME1.Trim
            .grp_Info.Text = GlobalLanguage.MIRROR_TOOL_GROUPBOX_NAME2.Trim
            .rtb_Notes.Text = GlobalLanguage.MIRROR_TOOL_GROUPBOX2_SUB1.Trim
        End With
    End Sub
    ''' <summary>
    ''' Rebuilds the file selector and loads the selected file's table into
    ''' libcalculation.Mirror.O_IntDistr. It then lists the six mirroring planes and preselects
    ''' the first.
    ''' </summary>
    Private Sub setDefaultValuesForMirrorTool()
        With form_MirrorTool
            removeFileListFromFileSelector(.cbx_FileSelector) ' Remove
            addFileListToFileSelector(.cbx_FileSelector)
            changeFileSelectorInMirrorTool()

            .cbx_MirroringPlane.Items.Clear()
            ' The apply step matches SelectedItem against these same trimmed strings, so the
            ' six localized names must be distinct. With duplicates, Select Case stops at the
            ' first matching Case.
            .cbx_MirroringPlane.Items.Add(GlobalLanguage.MIRROR_TOOL_PLANE1.Trim)
            .cbx_MirroringPlane.Items.Add(GlobalLanguage.MIRROR_TOOL_PLANE2.Trim)
            .cbx_MirroringPlane.Items.Add(GlobalLanguage.MIRROR_TOOL_PLANE3.Trim)
            .cbx_MirroringPlane.Items.Add(GlobalLanguage.MIRROR_TOOL_PLANE4.Trim)
            .cbx_MirroringPlane.Items.Add(GlobalLanguage.MIRROR_TOOL_PLANE5.Trim)
            .cbx_MirroringPlane.Items.Add(GlobalLanguage.MIRROR_TOOL_PLANE6.Trim)
            ' Preselecting keeps SelectedItem matching one of the Cases in
            ' getMirroredIntdistr. With no match, the result table would stay the empty array
            ' it starts as.
            .cbx_MirroringPlane.SelectedIndex = 0
        End With
    End Sub
    ''' <summary>
    ''' Loads the chosen file silently, hands its symmetrized table to
    ''' libcalculation.Mirror.O_IntDistr, then reloads the current file. The mirror calls in
    ''' getMirroredIntdistr take no arguments, and this field is the only table given to Mirror
    ''' here.
    ''' </summary>
    Private Sub changeFileSelectorInMirrorTool()
        With form_MirrorTool
            Dim index As Integer = getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If index = -1 Then Exit Sub

            openFileWithoutShowingChanges(index)
            libcalculation.Mirror.O_IntDistr = Symmetrized_IntDistrTable
            openFileWithoutShowingChanges(currentLoadedFileIndex)
        End With
    End Sub
    ''' <summary>
    ''' Builds a mirrored table for the chosen file, then lets the user decide where it goes:
    ''' Yes writes it to that file's temp file, No saves it as a new file, and Cancel drops it.
    ''' </summary>
    Private Sub getMirroredIntdistr()
        Dim notifier As New Control_MessagePanel
        Dim operationDone As Boolean = False
        Dim Msg_ShowingResult As MsgBoxResult
        ' Starts as an empty array, so the Yes and No branches always have a table to assign
        ' even if no Case matches.
        Dim mirroredIntDistrTable(,) As Double = New Double(,) {}

        Dim index As Integer = getOpenedFileListIndexFromFileSelector(form_MirrorTool.cbx_FileSelector)
        If index = -1 Then Exit Sub
        ' Loaded before the mirror runs, so the save routines act on the chosen file.
        openFileWithoutShowingChanges(index)

        Try
            ' Set before any mirror is computed, and left set even if the user then cancels.
            Original_HType = 4
            Original_VType = 1

            ' Each Case maps one plane label to one Mirror routine. Labels are compared as the
            ' same trimmed GlobalLanguage strings used to fill the list.
            Select Case form_MirrorTool.cbx_MirroringPlane.SelectedItem
                Case GlobalLanguage.MIRROR_TOOL_PLANE1.Trim
                    mirroredIntDistrTable = libcalculation.Mirror.down_to_upper
                Case GlobalLanguage.MIRROR_TOOL_PLANE2.Trim
                    mirroredIntDistrTable = libcalculation.Mirror.upper_to_down
                Case GlobalLanguage.MIRROR_TOOL_PLANE3.Trim
                    mirroredIntDistrTable = libcalculation.Mirror.C0_180_into_C180_360
                Case GlobalLanguage.MIRROR_TOOL_PLANE4.Trim
                    mirroredIntDistrTable = libcalculation.Mirror.C180_360_into_C0_180
                Case GlobalLanguage.MIRROR_TOOL_PLANE5.Trim
                    mirroredIntDistrTable = libcalculation.Mirror.C90_270_into_C270_90
                Case GlobalLanguage.MIRROR_TOOL_PLANE6.Trim
                    mirroredIntDistrTable = libcalculation.Mirror.C270_90_into_C90_270
            End Select

            ' Asked after the mirror is computed, so the table is ready whichever answer comes
            ' back.
            Msg_ShowingResult = MsgBox(GlobalLanguage.MIRROR_TOOL_QUESTIONS1.Trim, MsgBoxStyle.YesNoCancel)
            Select Case Msg_ShowingResult
                ' Cancel reopens the current file and returns at once, skipping the notifier.
                Case MsgBoxResult.Cancel
                    operationDone = False
                    openFileWithShowingChanges(currentLoadedFileIndex)
                    Exit Sub
                Case MsgBoxResult.Yes
                    ' Both Yes and No replace the loaded table with the mirrored one before
                    ' saving; they differ only in the save routine.
                    Symmetrized_IntDistrTable = mirroredIntDistrTable
                    saveModificationIntoTempFile(index)
                    operationDone = True
                Case MsgBoxResult.No
                    Symmetrized_IntDistrTable = mirroredIntDistrTable
                    saveAsTempFileIntoNewFile()
                    operationDone = True
            End Select

            ' The success text is set after the save, so a failing save reaches the Catch
            ' instead.
            notifier.Message = GlobalLanguage.MIRROR_TOOL_OPERATION_MESSAGE1
            notifier.MessageIndicator = 1
        Catch ex As Exception
            Call createLog("Mirroring tool", "getMirroredIntdistr", "Calculate Mirrored IntDistr", "Exception", ex.Message)
            MsgBox(ex.Message)
            notifier.Message = GlobalLanguage.MIRROR_TOOL_ERROR_MESSAGE1
            notifier.MessageIndicator = -1
            ' Errors are logged, shown in a message box, and also shown in the mirror form's
            ' information label.
            operationDone = True
        End Try

        If operationDone Then
            notifier.MessagePanelName = form_MirrorTool.InformationLabel
            notifier.Show()
        End If

        ' Runs for Yes, No and errors, restoring and redrawing the file that was current
        ' before the tool ran.
        openFileWithShowingChanges(currentLoadedFileIndex)
    End Sub
    ''' <summary>
    ''' Disposing lets the menu handler detect IsDisposed and build a new mirror form next time.
    ''' </summary>
    Private Sub closeMirrorForm()
        With form_MirrorTool
            .Close()
            .Dispose()
        End With
    End Sub

    ' ========================================================================================================================================================================================================================================================================================================================================
    '                                                                                           FLIP TOLLS EVENT HANDLERS, PROCESSING AND FORM CONTROL SUBROUTINE'S
    ' ========================================================================================================================================================================================================================================================================================================================================
#Region "Flip tool Event Handlers"
    '' --------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    ''                                                                                                           FLIPTOOL TOOL [BEGIN]
    '' --------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub tsmi_FlippingTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi_FlipTool.Click
        ' Besides the license and loaded-file gates, flipping requires isIntDistrHStepConstant
        ' to return True. Otherwise only a message is shown, and no form is created or raised.
        If LicenseManager.hasUserFullLicense = True Then
            If Is_There_File_Succesfully_Loaded() Then
                If Not isIntDistrHStepConstant() Then
                    MsgBox(GlobalLanguage.FLIP_TOOL_OPERATION_MESSAGE4.Trim.ToString)
                Else
                    If form_FlipTool.IsDisposed Then
                        form_FlipTool = New Flipping_FORM
                    Else
                        form_FlipTool.BringToFront()
                    End If
                    ' Only handlers, window design and captions are applied here; no selector
                    ' or default-value setup runs for this form in this handler.
                    setHandlersForFlippingTool()
                    setWindowFormDesignForFlippingTool()
                    setLanguageForFlippingTool()
                    showFlippingToolForm()
                End If
            Else
                ThereIsNoLoadedFile()
            End If
        Else
            LicenseManager.setUserNotHaveLicense()
        End If
    End Sub
    ''' <summary>
    ''' Raised, then shown, like the rounding tool.
    ''' </summary>
    Private Sub showFlippingToolForm()
        With form_FlipTool
            .BringToFront()
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Close then dispose, so IsDisposed triggers a new Flipping_FORM on the next click.
    ''' </summary>
    Private Sub closeFlippingToolForm()
        With form_FlipTool
            .Close()
            .Dispose()
        End With
    End Sub
#End Region

#End Region

End Class
