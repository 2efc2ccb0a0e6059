Imports libcore.GlobalFunctions
Imports libcore.GlobalVariables
Imports libtools

Partial Public Class Main
    Inherits Form


#Region "------[AVERAGING]------"

    ''' <summary>
    ''' Averages the intensity table of the file picked in the averaging window. The user then
    ''' either writes the result back into that file or saves it as a new file.
    ''' </summary>
    Private Sub getAveragedIntDistr()
        With form_AverageTool
            Dim LocalControlMessagePanel As New Control_MessagePanel
            Dim Ok As Boolean = False
            Dim AveragingMode As Integer = .cbx_AveragingMethodSelector.SelectedIndex
            ' The file selector maps to an index in the opened-file list, and -1 means nothing
            ' usable is selected, so the method leaves before touching any table.
            Dim FileIndex As Integer = CInt(getOpenedFileListIndexFromFileSelector(.cbx_FileSelector))
            If FileIndex = -1 Then Exit Sub

            Try
                ' The inputs and the calculation are reached through the type name, so they are
                ' Shared members. Each call must set all four inputs again before calling
                ' getAveragedIntDistr.
                Using LocalAveraging As New libcalculation.Averaging
                    openFileWithoutShowingChanges(FileIndex)
                    ' The selected file is opened first so that Symmetrized_H, Symmetrized_V and
                    ' Symmetrized_IntDistrTable hold its data when they are handed over as the
                    ' averaging inputs.
                    libcalculation.Averaging.O_HorizontalAngles = Symmetrized_H
                    libcalculation.Averaging.O_VerticalAngles = Symmetrized_V
                    libcalculation.Averaging.O_IntDistr = Symmetrized_IntDistrTable
                    libcalculation.Averaging.AveragingMethod = AveragingMode
                    ' The averaged table is kept in a local until the user answers. Nothing is
                    ' assigned back to Symmetrized_IntDistrTable before that choice.
                    Dim NewIntDistrTable(,) As Double =
                        libcalculation.Averaging.getAveragedIntDistr()

                    ' Yes writes into the selected file and No writes a new file. Cancel reopens
                    ' the current file and leaves through Exit Sub, which skips the success panel.
                    Select Case MsgBox(GlobalLanguage.AVERAGE_TOOL_OPERATION_MESSAGE3.Trim, MsgBoxStyle.YesNoCancel)
                        Case MsgBoxResult.Cancel
                            Ok = False
                            openFileWithShowingChanges(currentLoadedFileIndex)
                            Exit Sub
                        Case MsgBoxResult.Yes
                            ' Both save branches set the same type codes and install the averaged
                            ' table before saving, so the Yes and No outcomes differ only in the
                            ' save target.
                            Original_HType = 4
                            Original_VType = 1
                            Symmetrized_IntDistrTable = NewIntDistrTable
                            saveModificationIntoTempFile(FileIndex)
                            Ok = True
                        Case MsgBoxResult.No
                            Original_HType = 4
                            Original_VType = 1
                            Symmetrized_IntDistrTable = NewIntDistrTable
                            saveAsTempFileIntoNewFile()
                            Ok = True
                    End Select
                End Using

                ' These lines are reached after Yes or No. After Cancel, the Exit Sub inside the
                ' Using block has already left the method.
                LocalControlMessagePanel.Message = GlobalLanguage.AVERAGE_TOOL_OPERATION_MESSAGE1
                LocalControlMessagePanel.MessageIndicator = 1
            Catch ex As Exception
                createLog(
                    "Averaging Tool",
                    "getAveragedIntDistr",
                    "Calculate Averaged IntDistr",
                    "Exception",
                    ex.Message)
                MsgBox(ex.Message)
                LocalControlMessagePanel.Message = GlobalLanguage.AVERAGE_TOOL_ERROR_MESSAGE1
                LocalControlMessagePanel.MessageIndicator = -1
                Ok = False
            End Try

            ' The panel is shown on the averaging window's own label, and only when a save branch
            ' ran.
            If Ok Then
                LocalControlMessagePanel.MessagePanelName = .InformationLabel
                LocalControlMessagePanel.Show()
            End If

        End With

        ' Reopens the main window's current file with its changes displayed. This undoes the
        ' temporary switch to the selected file made above.
        openFileWithShowingChanges(currentLoadedFileIndex)
    End Sub

    ''' <summary>
    ''' Close then Dispose leaves IsDisposed True, which is the signal a menu handler uses to create
    ''' a fresh window.
    ''' </summary>
    Private Sub closeAverageToolForm()
        With form_AverageTool
            .Close()
            .Dispose()
        End With
    End Sub

#End Region


#Region "[SCALE]"
    ''' <summary>
    ''' Opens the scaling tool, which adds, subtracts, multiplies or divides every intensity in a
    ''' chosen horizontal and vertical angle range by one value.
    ''' </summary>
    Private Sub tsmi_ToolScale_Click(sender As Object, e As EventArgs) Handles tsmi_ScaleTool.Click
        ' Only a True result from hasUserFullLicense lets the tool open. Any other result shows
        ' the no-license notice and stops.
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If

        ' The angle lists are filled from the loaded data, so the tool needs a successfully loaded
        ' file.
        If Not Is_There_File_Succesfully_Loaded() Then
            ThereIsNoLoadedFile()
            Exit Sub
        End If

        ' A disposed window is replaced with a new one. A live window is reused, brought forward,
        ' and refilled by the calls below.
        If form_ScaleTool.IsDisposed Then
            form_ScaleTool = New Scaling_FORM()
        Else
            form_ScaleTool.BringToFront()
        End If

        ' Language setup refills the file selector, and style setup comes next. The angle and
        ' operation lists are cleared right before being refilled, so repeated opens never stack
        ' duplicate items.
        resetAllSelectorScalingTool()
        setLanguageForScalingTool()
        setFormStyleForScalingTool()
        resetAllSelectorScalingTool()
        setDefaultValuesForScalingTool()
        setHandlersForScalingTool()
        showScalingToolForm()
    End Sub

    ''' <summary>
    ''' BringToFront before Show keeps a reused window on top once it becomes visible again.
    ''' </summary>
    Private Sub showScalingToolForm()
        With form_ScaleTool
            .BringToFront()
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Wires Apply to the calculation, the file selector to rebuilding the angle lists, and Close
    ''' to disposing the window.
    ''' </summary>
    Private Sub setHandlersForScalingTool()
        Static handlersTarget As Object
        If handlersTarget Is form_ScaleTool Then Exit Sub
        handlersTarget = form_ScaleTool
        With form_ScaleTool
            AddHandler .btn_Apply.Click, AddressOf calcIntDistrForScalingTool
            AddHandler .cbx_FileSelector.SelectedIndexChanged, AddressOf changeFileSelectorInScalingTool
            AddHandler .btn_Close.Click, AddressOf closeScaleToolForm
        End With
    End Sub

    ''' <summary>
    ''' After Dispose the next menu click builds a new Scaling_FORM, because the handler checks
    ''' IsDisposed.
    ''' </summary>
    Private Sub closeScaleToolForm()
        With form_ScaleTool
            .Close()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' When another file is picked, its angles become the range choices. The defaults read
    ''' HorizontalAngles and VerticalAngles, so the selected file is opened first and the main
    ''' window's current file is reopened afterwards.
    ''' </summary>
    Private Sub changeFileSelectorInScalingTool()
        With form_ScaleTool
            Dim FileIndex As Integer = CInt(getOpenedFileListIndexFromFileSelector(.cbx_FileSelector))
            If FileIndex = -1 Then Exit Sub

            openFileWithoutShowingChanges(FileIndex)
            resetAllSelectorScalingTool()
            setDefaultValuesForScalingTool()
            ' Reopening currentLoadedFileIndex without showing changes restores the data the main
            ' window works on. The choice lists keep the other file's angles.
            openFileWithoutShowingChanges(currentLoadedFileIndex)
        End With
    End Sub

    ''' <summary>
    ''' Copies the main window's header, border, icon and hover colours so the tool window matches
    ''' it.
    ''' </summary>
    Private Sub setFormStyleForScalingTool()
        With form_ScaleTool
            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
        End With
    End Sub

    ''' <summary>
    ''' Captions come trimmed from GlobalLanguage, and the title is also upper-cased. The file
    ''' selector label gets a trailing colon.
    ''' </summary>
    Private Sub setLanguageForScalingTool()
        With form_ScaleTool
            .Text = GlobalLanguage.SCALING_TOOL_FORMNAME.Trim
            .lbl_Title.Text = GlobalLanguage.SCALING_TOOL_FORMNAME.Trim.ToUpper

            .grp_FirstStep.Text = GlobalLanguage.SCALING_TOOL_GROUPBOX_NAME_1.Trim
            .grp_SecondStep.Text = GlobalLanguage.SCALING_TOOL_GROUPBOX_NAME_2.Trim

            .lbl_Info1.Text = GlobalLanguage.SCALING_TOOL_GROUPBOX1_INFO.Trim
            .lbl_Operation.Text = GlobalLanguage.SCALING_TOOL_GROUPBOX1_OPERATION.Trim
            .lbl_OpValue.Text = GlobalLanguage.SCALING_TOOL_GROUPBOX1_OPVALUE.Trim

            .lbl_Plane1.Text = GlobalLanguage.SCALING_TOOL_GROUPBOX2_FIELD1.Trim
            .lbl_Plane2.Text = GlobalLanguage.SCALING_TOOL_GROUPBOX2_FIELD2.Trim
            .lbl_Info2.Text = GlobalLanguage.SCALING_TOOL_GROUPBOX2_INFO.Trim

            .btn_Apply.Text = GlobalLanguage.SCALING_TOOL_BUTTON1.Trim
            .btn_Close.Text = GlobalLanguage.SCALING_TOOL_BUTTON2.Trim
            .lbl_FileSelector.Text = GlobalLanguage.SCALING_TOOL_FILESELECTOR.Trim & ":"

            ' Removing the list before adding it again keeps the file selector from holding each
            ' opened file twice.
            removeFileListFromFileSelector(.cbx_FileSelector)
            addFileListToFileSelector(.cbx_FileSelector)
        End With
    End Sub

    ''' <summary>
    ''' Empties every range and operation list so the default-value method can refill them from
    ''' scratch.
    ''' </summary>
    Private Sub resetAllSelectorScalingTool()
        With form_ScaleTool
            .cbx_EndH.Items.Clear()
            .cbx_EndV.Items.Clear()
            .cbx_StartH.Items.Clear()
            .cbx_StartV.Items.Clear()
            .cbx_Operation.Items.Clear()
        End With
    End Sub

    ''' <summary>
    ''' Fills both range pairs with the same angle list. The defaults select the first angle as
    ''' start and the last as end, covering the whole table. For example, horizontal angles 0, 15,
    ''' …, 180 give a start index of 0 and an end index of 12.
    ''' </summary>
    Private Sub setDefaultValuesForScalingTool()
        Dim I As Integer
        With form_ScaleTool
            For I = 0 To HorizontalAngles.Length - 1
                .cbx_StartH.Items.Add(HorizontalAngles(I))
                .cbx_EndH.Items.Add(HorizontalAngles(I))
            Next
            .cbx_StartH.SelectedIndex = 0
            .cbx_EndH.SelectedIndex = HorizontalAngles.Length - 1

            For I = 0 To VerticalAngles.Length - 1
                .cbx_StartV.Items.Add(VerticalAngles(I))
                .cbx_EndV.Items.Add(VerticalAngles(I))
            Next
            .cbx_StartV.SelectedIndex = 0
            .cbx_EndV.SelectedIndex = VerticalAngles.Length - 1

            ' The operation names are the same GlobalLanguage strings that
            ' calcIntDistrForScalingTool matches in its Select Case. Changing either side alone
            ' stops that match.
            .cbx_Operation.Items.Add(GlobalLanguage.SCALING_TOOL_OPERATION_ADDITION)
            .cbx_Operation.Items.Add(GlobalLanguage.SCALING_TOOL_OPERATION_SUBSTRACTION)
            .cbx_Operation.Items.Add(GlobalLanguage.SCALING_TOOL_OPERATION_MULTIPLICATION)
            .cbx_Operation.Items.Add(GlobalLanguage.SCALING_TOOL_OPERATION_DIVIDE)
            .cbx_Operation.SelectedIndex = 0

        End With
    End Sub

    ''' <summary>
    ''' Applies the chosen arithmetic to every cell in the selected angle rectangle. The user then
    ''' chooses whether to save into the selected file or into a new file.
    ''' </summary>
    Private Sub calcIntDistrForScalingTool()
        With form_ScaleTool
            Dim LocalControlMessagePanel As New Control_MessagePanel
            Dim Ok As Boolean = False
            Dim FileIndex As Integer = CInt(getOpenedFileListIndexFromFileSelector(.cbx_FileSelector))
            If FileIndex = -1 Then Exit Sub

            ' The index lookups below search Symmetrized_H and Symmetrized_V, so the selected file
            ' is opened before they run.
            openFileWithoutShowingChanges(FileIndex)
            ' Taken after the open, so outIntDistr is the selected file's table, not the one loaded before.
            Dim outIntDistr(,) As Double = Symmetrized_IntDistrTable

            Dim OpValue As Double = CDbl(.nud_OpValue.Value)
            ' Each chosen angle goes through Val, CStr and Double.Parse to become a Double, then
            ' is matched by exact equality. For example, item 22.5 gives 22.5 and its index. An
            ' angle missing from the symmetrized axis gives -1.
            Dim Start_H As Integer = Array.IndexOf(Symmetrized_H, Double.Parse(
                CStr(Val(.cbx_StartH.SelectedItem))
            ))

            Dim End_H As Integer = Array.IndexOf(Symmetrized_H, Double.Parse(
                CStr(Val(.cbx_EndH.SelectedItem))
            ))

            Dim Start_V As Integer = Array.IndexOf(Symmetrized_V, Double.Parse(
                CStr(Val(.cbx_StartV.SelectedItem))
            ))

            Dim End_V As Integer = Array.IndexOf(Symmetrized_V, Double.Parse(
                CStr(Val(.cbx_EndV.SelectedItem))
            ))


            ' Indices, not angle values, are compared. A start index of 4 with an end index of 2
            ' shows the horizontal message and stops. The vertical check runs only when the
            ' horizontal order is valid.
            If Start_H > End_H Then
                MsgBox(GlobalLanguage.SCALING_TOOL_ERROR_MESSAGE2)
                openFileWithShowingChanges(currentLoadedFileIndex)
                Exit Sub
            ElseIf Start_V > End_V Then
                MsgBox(GlobalLanguage.SCALING_TOOL_ERROR_MESSAGE3)
                openFileWithShowingChanges(currentLoadedFileIndex)
                Exit Sub
            End If

            Try
                ' Each cell is read from Symmetrized_IntDistrTable and written once, so its old
                ' value is used before it is replaced. For example, multiplication by 1.5 turns
                ' 200 into 300. If no case matches, no cell changes.
                Select Case .cbx_Operation.SelectedItem
                    Case GlobalLanguage.SCALING_TOOL_OPERATION_ADDITION
                        For I As Integer = Start_H To End_H
                            For J As Integer = Start_V To End_V
                                outIntDistr(I, J) = Symmetrized_IntDistrTable(I, J) + OpValue
                            Next
                        Next
                    Case GlobalLanguage.SCALING_TOOL_OPERATION_SUBSTRACTION
                        For I As Integer = Start_H To End_H
                            For J As Integer = Start_V To End_V
                                outIntDistr(I, J) = Symmetrized_IntDistrTable(I, J) - OpValue
                            Next
                        Next
                    Case GlobalLanguage.SCALING_TOOL_OPERATION_MULTIPLICATION
                        For I As Integer = Start_H To End_H
                            For J As Integer = Start_V To End_V
                                outIntDistr(I, J) = Symmetrized_IntDistrTable(I, J) * OpValue
                            Next
                        Next
                    ' Double division by an OpValue of 0 yields Infinity, or NaN for 0/0, rather
                    ' than an exception, so the Catch block does not see it.
                    Case GlobalLanguage.SCALING_TOOL_OPERATION_DIVIDE
                        For I As Integer = Start_H To End_H
                            For J As Integer = Start_V To End_V
                                outIntDistr(I, J) = Symmetrized_IntDistrTable(I, J) / OpValue
                            Next
                        Next
                End Select

                ' Yes saves into the selected file and No saves a new file. Cancel reopens the
                ' current file and leaves at once, skipping the message panel.
                Select Case MsgBox(GlobalLanguage.SCALING_TOOL_OPERATION_MESSAGE1.Trim, MsgBoxStyle.YesNoCancel)
                    Case MsgBoxResult.Cancel
                        Ok = False
                        openFileWithShowingChanges(currentLoadedFileIndex)
                        Exit Sub
                    Case MsgBoxResult.Yes
                        Symmetrized_IntDistrTable = outIntDistr
                        saveModificationIntoTempFile(FileIndex)
                        Ok = True
                    Case MsgBoxResult.No
                        Symmetrized_IntDistrTable = outIntDistr
                        saveAsTempFileIntoNewFile()
                        Ok = True
                End Select

                ' The success message is set only after a save branch has run.
                LocalControlMessagePanel.Message = GlobalLanguage.SCALING_TOOL_OPERATION_MESSAGE_1
                LocalControlMessagePanel.MessageIndicator = 1
                Ok = True

            Catch ex As Exception
                createLog(
                    "Scaling Tool",
                    "calcIntDistrForScalingTool",
                    "Calculate scaled IntDistr",
                    "Exception",
                    ex.Message)
                MsgBox(ex.Message)
                LocalControlMessagePanel.Message = GlobalLanguage.SCALING_TOOL_ERROR_MESSAGE1
                LocalControlMessagePanel.MessageIndicator = -1
                Ok = True
            End Try

            ' Ok is True on both the success and the error path, so whichever message was set
            ' appears on the scaling window's label.
            If Ok Then
                LocalControlMessagePanel.MessagePanelName = .InformationLabel
                LocalControlMessagePanel.Show()
            End If

        End With
        ' Restores and displays the main window's current file after the temporary switch to the
        ' selected file.
        openFileWithShowingChanges(currentLoadedFileIndex)
    End Sub

#End Region


#Region "[Adjust]"

    ''' <summary>
    ''' Opens the adjusting tool, which sets every intensity in a chosen angle rectangle to one
    ''' fixed value.
    ''' </summary>
    Private Sub tsmi_Adjusting_Click(sender As Object, e As EventArgs) Handles tsmi_AdjustTool.Click
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        ' The tool opens only with a full license and a loaded file. Without a file, the user gets
        ' the no-file notice instead.
        If Is_There_File_Succesfully_Loaded() Then

            ' A disposed window is rebuilt and a live one is reused. In both cases, the setup
            ' calls below refill its captions, style and angle lists.
            If form_AdjustTool.IsDisposed Then
                form_AdjustTool = New Adjusting_FORM
            Else
                form_AdjustTool.BringToFront()
            End If

            setLanguageForAdjustTool()
            setFormStyleForAdjustTool()
            resetAllSelectorAdjustTool()
            setDefaultValuesForAdjustTool()
            setHandlersForAdjustTool()
            showAdjustTool()
        Else
            ThereIsNoLoadedFile()
        End If
    End Sub

    Private Sub showAdjustTool()
        With form_AdjustTool
            .BringToFront()
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Apply runs getAdjustedIntDistr, a file change rebuilds the angle lists, and Close disposes
    ''' the window.
    ''' </summary>
    Private Sub setHandlersForAdjustTool()
        Static handlersTarget As Object
        If handlersTarget Is form_AdjustTool Then Exit Sub
        handlersTarget = form_AdjustTool
        With form_AdjustTool
            AddHandler .btn_Apply.Click, AddressOf getAdjustedIntDistr
            AddHandler .cbx_FileSelector.SelectedIndexChanged, AddressOf changeFileSelectorForAdjustTool
            AddHandler .btn_Close.Click, AddressOf closeAdjustForm
        End With
    End Sub


    ''' <summary>
    ''' Disposing makes IsDisposed True, so the next menu click creates a new Adjusting_FORM.
    ''' </summary>
    Private Sub closeAdjustForm()
        With form_AdjustTool
            .Close()
            .Dispose()
        End With
    End Sub

    Private Sub setFormStyleForAdjustTool()
        With form_AdjustTool
            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor
        End With
    End Sub

    ''' <summary>
    ''' Captions come trimmed from GlobalLanguage, and the title is upper-cased. Unlike the scaling
    ''' tool, the file selector label gets no colon.
    ''' </summary>
    Private Sub setLanguageForAdjustTool()
        With form_AdjustTool
            .Text = GlobalLanguage.ADJUSTING_TOOL_FORMNAME.Trim
            .lbl_Title.Text = GlobalLanguage.ADJUSTING_TOOL_FORMNAME.Trim.ToUpper
            .grp_Properties.Text = GlobalLanguage.ADJUSTING_TOOL_GROUPBOX1_NAME.Trim
            .grp_FieldProperties.Text = GlobalLanguage.ADJUSTING_TOOL_GROUPBOX2_NAME.Trim
            .lbl_Plane1.Text = GlobalLanguage.ADJUSTING_TOOL_GROUPBOX2_FIELD1.Trim
            .lbl_Plane2.Text = GlobalLanguage.ADJUSTING_TOOL_GROUPBOX2_FIELD2.Trim
            .btn_Apply.Text = GlobalLanguage.ADJUSTING_TOOL_BUTTON1.Trim
            .btn_Close.Text = GlobalLanguage.ADJUSTING_TOOL_BUTTON2.Trim
            .lbl_Info2.Text = GlobalLanguage.ADJUSTING_TOOL_GROUPBOX2_INFO.Trim
            .lbl_OpValue.Text = GlobalLanguage.ADJUSTING_TOOL_GROUPBOX1_VALUE.Trim

            ' The file list is removed and then added again so each opened file appears once.
            .lbl_FileSelector.Text = GlobalLanguage.ADJUSTING_TOOL_FILESELECTOR.ToString.Trim
            removeFileListFromFileSelector(.cbx_FileSelector)
            addFileListToFileSelector(.cbx_FileSelector)
        End With
    End Sub


    ''' <summary>
    ''' Picking another file refills the range lists from that file's angles. The main window's
    ''' current file is then reopened so its data stays in place.
    ''' </summary>
    Private Sub changeFileSelectorForAdjustTool()
        With form_AdjustTool
            Dim FileIndex As Integer = CInt(getOpenedFileListIndexFromFileSelector(.cbx_FileSelector))
            If FileIndex = -1 Then Exit Sub
            openFileWithoutShowingChanges(FileIndex)
            resetAllSelectorAdjustTool()
            setDefaultValuesForAdjustTool()
            openFileWithoutShowingChanges(currentLoadedFileIndex)
        End With
    End Sub



    ''' <summary>
    ''' Clears only the four angle lists, since this tool has no operation list.
    ''' </summary>
    Private Sub resetAllSelectorAdjustTool()
        With form_AdjustTool
            .cbx_EndH.Items.Clear()
            .cbx_EndV.Items.Clear()
            .cbx_StartH.Items.Clear()
            .cbx_StartV.Items.Clear()
        End With
    End Sub

    ''' <summary>
    ''' Same range defaults as the scaling tool: first angle as start and last angle as end in both
    ''' directions.
    ''' </summary>
    Private Sub setDefaultValuesForAdjustTool()
        Dim I As Integer
        With form_AdjustTool
            For I = 0 To HorizontalAngles.Length - 1
                .cbx_StartH.Items.Add(HorizontalAngles(I))
                .cbx_EndH.Items.Add(HorizontalAngles(I))
            Next
            .cbx_StartH.SelectedIndex = 0
            .cbx_EndH.SelectedIndex = HorizontalAngles.Length - 1

            For I = 0 To VerticalAngles.Length - 1
                .cbx_StartV.Items.Add(VerticalAngles(I))
                .cbx_EndV.Items.Add(VerticalAngles(I))
            Next
            .cbx_StartV.SelectedIndex = 0
            .cbx_EndV.SelectedIndex = VerticalAngles.Length - 1
        End With
    End Sub

    ''' <summary>
    ''' Overwrites every cell in the chosen angle rectangle with one value, then saves into the
    ''' selected file or a new file as the user chooses.
    ''' </summary>
    Private Sub getAdjustedIntDistr()
        With form_AdjustTool
            Dim LocalControlMessagePanel As New Control_MessagePanel
            Dim Ok As Boolean = True
            Dim FileIndex As Integer = CInt(getOpenedFileListIndexFromFileSelector(.cbx_FileSelector))
            If FileIndex = -1 Then Exit Sub

            openFileWithoutShowingChanges(FileIndex)
            ' The reference is taken after the selected file is opened. Because arrays are not
            ' copied by assignment, writes to outIntDistr land in that same table object.
            Dim outIntDistr(,) As Double = Symmetrized_IntDistrTable
            Dim Value As Double = CDbl(.nud_OpValue.Value)
            ' Angles are turned into Doubles and matched exactly against the symmetrized axes. A
            ' missing angle gives -1, and reversed starts and ends are caught by the checks below.
            Dim Start_H As Integer = Array.IndexOf(Symmetrized_H, Double.Parse(
                CStr(Val(.cbx_StartH.SelectedItem))
            ))

            Dim End_H As Integer = Array.IndexOf(Symmetrized_H, Double.Parse(
                CStr(Val(.cbx_EndH.SelectedItem))
            ))

            Dim Start_V As Integer = Array.IndexOf(Symmetrized_V, Double.Parse(
                CStr(Val(.cbx_StartV.SelectedItem))
            ))

            Dim End_V As Integer = Array.IndexOf(Symmetrized_V, Double.Parse(
                CStr(Val(.cbx_EndV.SelectedItem))
            ))


            ' Compares positions on the axes. A start index above the end index shows the matching
            ' message and leaves before any cell is written.
            If Start_H > End_H Then
                MsgBox(GlobalLanguage.ADJUSTING_TOOL_ERROR_MESSAGE2)
                openFileWithShowingChanges(currentLoadedFileIndex)
                Exit Sub
            ElseIf Start_V > End_V Then
                MsgBox(GlobalLanguage.ADJUSTING_TOOL_ERROR_MESSAGE3)
                openFileWithShowingChanges(currentLoadedFileIndex)
                Exit Sub
            End If


            Try
                ' For example, H indices 0 to 2 and V indices 0 to 36 with Value 0 set those 111
                ' cells to 0. Nothing is read from the old table.
                For I As Integer = Start_H To End_H
                    For J As Integer = Start_V To End_V
                        outIntDistr(I, J) = Value
                    Next
                Next

                ' Yes saves into the selected file and No saves a new file. Cancel reopens
                ' the current file and leaves immediately, so the panel is skipped.
                Select Case MsgBox(GlobalLanguage.ADJUSTING_TOOL_OPERATION_MESSAGE1.Trim, MsgBoxStyle.YesNoCancel)
                    Case MsgBoxResult.Cancel
                        openFileWithShowingChanges(currentLoadedFileIndex)
                        Exit Sub
                    Case MsgBoxResult.Yes
                        Symmetrized_IntDistrTable = outIntDistr
                        saveModificationIntoTempFile(FileIndex)
                        Ok = True
                    Case MsgBoxResult.No
                        Symmetrized_IntDistrTable = outIntDistr
                        saveAsTempFileIntoNewFile()
                        Ok = True
                End Select
                ' This runs after a Yes or No save and marks the outcome as success with indicator
                ' 1.
                LocalControlMessagePanel.Message = GlobalLanguage.ADJUSTING_TOOL_OPERATION_MESSAGE_1
                LocalControlMessagePanel.MessageIndicator = 1
            Catch ex As Exception
                createLog(
                    "Adjusting Tool",
                    "getAdjustedIntDistr",
                    "Calculate Adjusted IntDistr",
                    "Exception",
                    ex.Message)
                MsgBox(ex.Message)
                LocalControlMessagePanel.Message = GlobalLanguage.ADJUSTING_TOOL_ERROR_MESSAGE_1
                LocalControlMessagePanel.MessageIndicator = -1
                Ok = True
            End Try

            If Ok Then
                LocalControlMessagePanel.MessagePanelName = .InformationLabel
                LocalControlMessagePanel.Show()
            End If

            ' Runs inside the With block and restores the main window's current file with its
            ' changes shown.
            openFileWithShowingChanges(currentLoadedFileIndex)
        End With
    End Sub

#End Region

#Region "[ELIMINATION]"

    ''' <summary>
    ''' Opens the elimination tool under the same full-license and loaded-file conditions as the
    ''' other tools.
    ''' </summary>
    Private Sub tsmi_EliminateTool_Click(sender As Object, e As EventArgs) Handles tsmi_EliminateTool.Click
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()
            Exit Sub
        End If
        If Is_There_File_Succesfully_Loaded() Then
            ' The branch order is reversed from the other tools, but the result is the same: reuse
            ' a live window, or build a new one once disposed.
            If Not form_EliminateTool.IsDisposed Then
                form_EliminateTool.BringToFront()
            Else
                form_EliminateTool = New Elimination_FORM
            End If
            ' Setup runs in the same order as the adjusting tool: language, style, clearing the
            ' lists, defaults, handlers, then showing the window.
            setEliminateToolLanguage()
            setEliminateToolFormStyle()
            resetAllSelectorEliminateTool()
            setEliminateToolDefaultValues()
            setEliminateToolHandlers()
            showEliminateTool()
        Else
            ThereIsNoLoadedFile()
        End If

    End Sub

    ''' <summary>
    ''' BringToFront before Show keeps a reused elimination window above the main window.
    ''' </summary>
    Private Sub showEliminateTool()
        With form_EliminateTool
            .BringToFront()
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Apply runs getEliminatedIntDistr, Close runs closeEliminateTool, and a file change rebuilds
    ''' the selectors through changeFileSelectorForEliminationTool.
    ''' </summary>
    Private Sub setEliminateToolHandlers()
        Static handlersTarget As Object
        If handlersTarget Is form_EliminateTool Then Exit Sub
        handlersTarget = form_EliminateTool
        With form_EliminateTool
            AddHandler .btn_Apply.Click, AddressOf getEliminatedIntDistr
            AddHandler .btn_Close.Click, AddressOf closeEliminateTool
            AddHandler .cbx_FileSelector.SelectedIndexChanged, AddressOf changeFileSelectorForEliminationTool
        End With
    End Sub


#End Region

End Class
