Imports libcore
Imports libtools
Imports libcore.GlobalVariables
Imports libcore.GlobalFunctions
Imports libcore.GlobalConstants
Imports System.Math

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "GlobalVariables"

#Region "Global Language File"

#End Region

#Region "Flipping Tool"

#End Region

#Region "Rotate Tool"

#End Region

#Region "Tilt Tool"

#End Region

#Region "Merge Tool"

#End Region

#End Region

#Region "Flipping Tool"
    ''' <summary>
    ''' AddHandler appends a subscription, so the handlers are added once per form instance and a
    ''' click runs each target once.
    ''' </summary>
    Private Sub setHandlersForFlippingTool()
        Static handlersTarget As Object
        If handlersTarget Is form_FlipTool Then Exit Sub
        handlersTarget = form_FlipTool
        With form_FlipTool
            AddHandler .btn_Apply.Click, Sub() calcFlippedIntDistr()
            AddHandler .btn_Close.Click, Sub() closeFlippingToolForm()
            AddHandler .cbx_FileSelector.SelectedIndexChanged, Sub() changeFileSelectorForFlippingTool()
            AddHandler .cbx_FlippingMethodSelector.SelectedIndexChanged, Sub() setMethodSelectorVisibilityForFlippingTool()
        End With
    End Sub

    ''' <summary>
    ''' Plane choice only matters for the first method, which flips about a selected C plane; the
    ''' second method ignores it, so the selector is hidden. If the selected item matches neither
    ''' string (for example nothing selected), visibility is left as it was.
    ''' </summary>
    Private Sub setMethodSelectorVisibilityForFlippingTool()

        With form_FlipTool
            If .cbx_FlippingMethodSelector.SelectedItem = GlobalLanguage.FLIP_TOOL_METHOD1.Trim Then

                .cbx_FlippingPlaneSelector.Visible = True
                .lbl_FlippingPlaneSelector.Visible = True

            ElseIf .cbx_FlippingMethodSelector.SelectedItem = GlobalLanguage.FLIP_TOOL_METHOD2.Trim Then

                .cbx_FlippingPlaneSelector.Visible = False
                .lbl_FlippingPlaneSelector.Visible = False

            End If
        End With

    End Sub

    ''' <summary>
    ''' The plane list depends on the angles of the chosen file, but those live in shared globals.
    ''' So the chosen file is loaded silently, the list is rebuilt from its Symmetrized_H, and the
    ''' file the main window shows is loaded back so the globals match it again.
    ''' </summary>
    Private Sub changeFileSelectorForFlippingTool()

        With form_FlipTool

            Dim selectedIndex As Integer = getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            ' -1 means no usable selection, so nothing is loaded and the globals stay untouched.
            If selectedIndex = -1 Then Exit Sub

            openFileWithoutShowingChanges(selectedIndex)
            setPlaneSelectorValuesForFlippingTool()

            openFileWithoutShowingChanges(currentLoadedFileIndex)

        End With


    End Sub

    ''' <summary>
    ''' Copies the main window's header, border and control-panel theme onto the tool window so it
    ''' looks the same.
    ''' </summary>
    Private Sub setWindowFormDesignForFlippingTool()

        With form_FlipTool

            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor

        End With

    End Sub

    ''' <summary>
    ''' Besides captions, this rebuilds the method list in a fixed order, index 0 for METHOD1 and 1
    ''' for METHOD2, which calcFlippedIntDistr relies on when it tests selectedMethod = 0.
    ''' </summary>
    Private Sub setLanguageForFlippingTool()

        With form_FlipTool

            .Text = GlobalLanguage.FLIP_TOOL_FORMNAME.Trim
            .lbl_Title.Text = GlobalLanguage.FLIP_TOOL_FORMNAME.Trim.ToUpper

            .lbl_FileSelector.Text = GlobalLanguage.FLIP_TOOL_FILESELECTOR.Trim & ":"
            .btn_Apply.Text = GlobalLanguage.FLIP_TOOL_BUTTON1.Trim
            .btn_Close.Text = GlobalLanguage.FLIP_TOOL_BUTTON2.Trim

            .lbl_FlippingMethodSelector.Text = GlobalLanguage.FLIP_TOOL_LABEL1.Trim
            .lbl_FlippingPlaneSelector.Text = GlobalLanguage.FLIP_TOOL_LABEL2.Trim

            .grp_Properties.Text = GlobalLanguage.FLIP_TOOL_GROUPBOX_PROPERTIES.Trim

            ' Cleared first so a repeated call does not duplicate the two entries.
            .cbx_FlippingMethodSelector.Items.Clear()
            .cbx_FlippingMethodSelector.Items.Insert(0, GlobalLanguage.FLIP_TOOL_METHOD1.Trim)
            .cbx_FlippingMethodSelector.Items.Insert(1, GlobalLanguage.FLIP_TOOL_METHOD2.Trim)
            .cbx_FlippingMethodSelector.SelectedIndex = 0

            ' Built from whatever file is currently loaded into the Symmetrized globals, before
            ' the file selector is refilled.
            setPlaneSelectorValuesForFlippingTool()

            ' Remove then add gives a fresh list of the currently opened files.
            removeFileListFromFileSelector(.cbx_FileSelector)
            addFileListToFileSelector(.cbx_FileSelector)

        End With

    End Sub

    ''' <summary>
    ''' Each entry pairs horizontal angle i with the angle half the array further on, so the combo
    ''' index equals the plane index handed to getFlippedIntDistrByC.
    ''' </summary>
    Private Sub setPlaneSelectorValuesForFlippingTool()

        With form_FlipTool

            Dim Angle_first As Double = 0
            Dim Angle_second As Double = 0

            .cbx_FlippingPlaneSelector.Items.Clear()

            ' Example: 25 angles 0, 15, …, 360 give (25 - 1) / 2 - 1 = 11, so i runs 0 to 11 and
            ' the entries read C0 - 180, C15 - 195, …, C165 - 345. The closing 360 is left out by
            ' the -1.
            For i As Integer = 0 To (Symmetrized_H.Length - 1) / 2 - 1

                Angle_first = Symmetrized_H(i)
                Angle_second = Symmetrized_H(i + (Symmetrized_H.Length - 1) / 2)

                .cbx_FlippingPlaneSelector.Items.Insert(i, "C" + Angle_first.ToString + " - " + Angle_second.ToString)

            Next

            ' With fewer than three angles the loop adds nothing, and setting index 0 on an empty
            ' list raises ArgumentOutOfRangeException.
            .cbx_FlippingPlaneSelector.SelectedIndex = 0

            ' The list was just rebuilt, so visibility is applied again for the current method.
            setMethodSelectorVisibilityForFlippingTool()

        End With

    End Sub

    ''' <summary>
    ''' Loads the selected file into the shared globals, flips its symmetrized table and asks where
    ''' to keep the result: Yes writes it into that file's temp data, No into a new file, Cancel
    ''' drops it. The main window's file is reloaded at the end.
    ''' </summary>
    Private Sub calcFlippedIntDistr()

        With form_FlipTool

            Dim messagepanel As New Control_MessagePanel()
            ' Decides whether the result message is shown after the Try block.
            Dim IsModificationSave As Boolean = False

            Dim selectedIndex As Integer = getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            If selectedIndex = -1 Then Exit Sub

            ' Read before the file is loaded; selectedPlane indexes the list built by
            ' setPlaneSelectorValuesForFlippingTool.
            Dim selectedMethod As Integer = .cbx_FlippingMethodSelector.SelectedIndex
            Dim selectedPlane As Integer = .cbx_FlippingPlaneSelector.SelectedIndex

            Try

                ' Puts the selected file's angles and table into the Symmetrized globals that the
                ' Flip inputs read below.
                openFileWithoutShowingChanges(selectedIndex)

                ' Using disposes the calculator even when Cancel exits the Sub or an exception is
                ' thrown.
                Using flipping As New libcalculation.Flip()

                    flipping.O_HorizontalAngles = Symmetrized_H
                    flipping.O_VerticalAngles = Symmetrized_V
                    flipping.O_IntDistr = Symmetrized_IntDistrTable

                    Dim NewIntDistr(,) As Double

                    ' Index 0 is the plane-based method; for any other index selectedPlane is not
                    ' used.
                    If selectedMethod = 0 Then

                        NewIntDistr = flipping.getFlippedIntDistrByC(selectedPlane)

                    Else

                        NewIntDistr = flipping.getFlippedIntDistrByG()

                    End If

                    Select Case MsgBox(GlobalLanguage.FLIP_TOOL_OPERATION_MESSAGE3.Trim, MsgBoxStyle.YesNoCancel)

                        ' Reopens the current file and returns at once, so the message panel
                        ' does not run on this path.
                        Case MsgBoxResult.Cancel

                            IsModificationSave = False
                            openFileWithShowingChanges(currentLoadedFileIndex)
                            Exit Sub

                        Case MsgBoxResult.Yes

                            ' The type codes and the new table go into the shared globals first
                            ' because the save routines take no data arguments.
                            Original_HType = 4 '4 = Arbitrary
                            Original_VType = 1 '1 = Lamp Vertical

                            ' Only the table is replaced and the angle arrays stay as loaded, so
                            ' the flipped table has to keep the same dimensions.
                            Symmetrized_IntDistrTable = NewIntDistr

                            ' Yes keeps the result in the selected file; the No branch writes it
                            ' to a new file instead.
                            saveModificationIntoTempFile(selectedIndex)
                            IsModificationSave = True

                        Case MsgBoxResult.No

                            Original_HType = 4 '4 = Arbitrary
                            Original_VType = 1 '1 = Lamp Vertical

                            Symmetrized_IntDistrTable = NewIntDistr

                            saveAsTempFileIntoNewFile()
                            IsModificationSave = True

                    End Select

                End Using

                ' Reached only after a Yes or No save, so it sets the success text that the block
                ' at the end shows.
                messagepanel.Message = GlobalLanguage.AVERAGE_TOOL_OPERATION_MESSAGE1
                messagepanel.MessageIndicator = 1

            Catch ex As Exception

                ' Logged with the tool and method names before the raw exception text is shown to
                ' the user.
                createLog("Flip Tool", "calcFlippedIntDistr", "Calculate flipped IntDistr", "Exception", ex.Message)
                MsgBox(ex.Message)

                messagepanel.Message = GlobalLanguage.AVERAGE_TOOL_ERROR_MESSAGE1
                messagepanel.MessageIndicator = -1

                IsModificationSave = False
            End Try

            ' The panel is attached to the tool window's label and shown only when something was
            ' saved.
            If IsModificationSave = True Then
                messagepanel.MessagePanelName = .InformationLabel
                messagepanel.Show()
            End If

        End With

        ' Restores the globals and display to the file the main window had open, since the
        ' calculation may have loaded a different one.
        openFileWithShowingChanges(currentLoadedFileIndex)

    End Sub

    ''' <summary>
    ''' After Dispose the field still refers to the disposed form.
    ''' </summary>
    Private Sub closeFlipToolForm()

        With form_FlipTool

            .Close()
            .Dispose()

        End With

    End Sub
#End Region

#Region "Rotate Tool"

    ''' <summary>
    ''' Checks the licence, requires a loaded file, reuses or rebuilds the window, then wires
    ''' events, styles it, sets texts, refills the file list and shows it, in that order.
    ''' </summary>
    Private Sub tsmi_RotateTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi_RotateTool.Click

        ' In this single-line If both statements after Then run only when the user lacks a full
        ' licence.
        If LicenseManager.hasUserFullLicense <> True Then LicenseManager.setUserNotHaveLicense() : Exit Sub

        If Is_There_File_Succesfully_Loaded() Then

            ' IsDisposed is read on the existing instance, so the field must already hold a form
            ' before the first click.
            If form_RotateTool.IsDisposed Then
                form_RotateTool = New Rotating_FORM()
            Else
                form_RotateTool.BringToFront()
            End If

            setRotateToolEvents()
            setRotateToolFormDesign()
            setRotateToolLanguage()
            setRotateToolDefaultValues()
            showRotateToolForm()
        Else
            ThereIsNoLoadedFile()
        End If

    End Sub

    ''' <summary>
    ''' Show first, then BringToFront, so an already open window comes above the main form.
    ''' </summary>
    Private Sub showRotateToolForm()

        With form_RotateTool

            .Show()
            .BringToFront()

        End With

    End Sub

    ''' <summary>
    ''' Apply runs the rotation pipeline; Close disposes the window.
    ''' </summary>
    Private Sub setRotateToolEvents()
        Static handlersTarget As Object
        If handlersTarget Is form_RotateTool Then Exit Sub
        handlersTarget = form_RotateTool

        With form_RotateTool

            AddHandler .btn_Apply.Click, Sub() calcRotatedIntDistr()
            AddHandler .btn_Close.Click, Sub() closeRotateToolForm()

        End With

    End Sub

    ''' <summary>
    ''' Same theme copy as the flip tool, so all tool windows match the main window.
    ''' </summary>
    Private Sub setRotateToolFormDesign()

        With form_RotateTool

            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .WindowForm_BorderColor = WindowBorderColor

        End With

    End Sub

    ''' <summary>
    ''' Labels with a trailing colon get it appended here; the language strings themselves carry
    ''' none.
    ''' </summary>
    Private Sub setRotateToolLanguage()

        With form_RotateTool

            .Text = GlobalLanguage.ROTATE_TOOL_FORMNAME.Trim
            .lbl_Title.Text = GlobalLanguage.ROTATE_TOOL_FORMNAME.Trim.ToUpper
            .lbl_FileSelector.Text = GlobalLanguage.ROTATE_TOOL_FILESELECTOR.Trim
            .lbl_RotationAngle.Text = GlobalLanguage.ROTATE_TOOL_GROUPBOX2_SUB1.Trim & ":"

            .lbl_PropertiesInfo.Text = GlobalLanguage.ROTATE_TOOL_GROUPBOX1_SUB1.Trim & ":"

            .btn_Apply.Text = GlobalLanguage.ROTATE_TOOL_BUTTON1.Trim
            .btn_Close.Text = GlobalLanguage.ROTATE_TOOL_BUTTON2.Trim

            .grp_Properties.Text = GlobalLanguage.ROTATE_TOOL_GROUPBOX_NAME1.Trim

        End With

    End Sub

    ''' <summary>
    ''' Hides the previous result label and refills the selector with the currently opened files.
    ''' </summary>
    Private Sub setRotateToolDefaultValues()

        With form_RotateTool

            .InformationLabel.Visible = False
            removeFileListFromFileSelector(.cbx_FileSelector)
            addFileListToFileSelector(.cbx_FileSelector)

        End With

    End Sub

    ''' <summary>
    ''' Pipeline: load the chosen file, convert its C-gamma table to an XYZ table, rotate that by
    ''' the entered angle, convert back onto the same angle grid, measure the new flux and scale
    ''' back to the original ABS_TotalFlux before asking where to save.
    ''' </summary>
    Private Sub calcRotatedIntDistr()

        With form_RotateTool

            ' Starts as True so the in-progress message below is shown straight away.
            Dim IsModificationSave As Boolean = True
            Dim selectedIndex As Integer = getOpenedFileListIndexFromFileSelector(.cbx_FileSelector)
            ' -1 means no usable selection, so nothing is loaded.
            If selectedIndex = -1 Then Exit Sub

            Dim mobjXYZ As New libcalculation.XYZ
            Dim mobjRotate As New libcalculation.Rotate
            Dim mobjLumen As New libcalculation.LumenCalculator
            Dim mobjDistConv As New libcalculation.DistributionConverter
            Dim messagepanel As New Control_MessagePanel()

            ' Always true at this point; it shows the in-progress message before the calculation
            ' starts.
            If IsModificationSave = True Then

                messagepanel.Message = GlobalLanguage.ROTATE_TOOL_OPERATION_MESSAGE2.Trim
                messagepanel.MessageIndicator = 0
                messagepanel.MessagePanelName = form_RotateTool.InformationLabel
                messagepanel.Show()
            End If

            Try

                openFileWithoutShowingChanges(selectedIndex)

                Dim V0 As Double
                Dim V180 As Double
                Dim RotAngle As Double

                ' Intensities at the first and last vertical angle of the first horizontal plane,
                ' handed to XYZ separately as V0 and V180.
                V0 = Symmetrized_IntDistrTable(0, 0)
                V180 = Symmetrized_IntDistrTable(0, Symmetrized_V.Length - 1)
                ' The NumericUpDown value is Decimal and is converted for the calculators.
                RotAngle = Convert.ToDouble(form_RotateTool.nud_RotationAngle.Value)

                mobjXYZ.V0 = V0
                mobjXYZ.V180 = V180
                mobjXYZ.O_CandelaMultiplier = CandellaMultiplier
                mobjXYZ.O_HorizontalAngles = Symmetrized_H
                mobjXYZ.O_VerticalAngles = Symmetrized_V
                mobjXYZ.O_IntDistr = Symmetrized_IntDistrTable


                ' The rotation works on the XYZ table, not on the C-gamma grid, so the conversion
                ' must come first.
                Dim mobjOriginalXYZ As DataTable = mobjXYZ.transformCGtoXYZ()
                mobjRotate.XYZ = mobjOriginalXYZ
                mobjRotate.rotateAngle = RotAngle
                Dim mobjNewXYZTable As DataTable = mobjRotate.getRotatedXYZ()

                ' The same grid and original table are assigned again before the reverse
                ' transform, so the result is laid out on Symmetrized_H by Symmetrized_V.
                mobjXYZ.O_CandelaMultiplier = CandellaMultiplier
                mobjXYZ.O_HorizontalAngles = Symmetrized_H
                mobjXYZ.O_VerticalAngles = Symmetrized_V
                mobjXYZ.O_IntDistr = Symmetrized_IntDistrTable

                Dim NewIntDistr(,) As Double = mobjXYZ.transformXYZtoCG(mobjNewXYZTable)

                mobjLumen.O_CandelaMultiplier = CandellaMultiplier
                mobjLumen.O_HorizontalAngles = Symmetrized_H
                mobjLumen.O_VerticalAngles = Symmetrized_V
                mobjLumen.O_IntDistr = NewIntDistr

                Dim NewTotalFlux As Double
                ' Flux of the rotated table, integrated on the same grid and candela multiplier as
                ' the original.
                NewTotalFlux = mobjLumen.getTotalFlux

                ' Rescales so the saved table keeps the original flux; for example, an original of
                ' 1000 lm and a rotated table integrating to 950 lm gives a table that again
                ' totals 1000 lm.
                NewIntDistr = mobjDistConv.convertTotalFluxToValue(ABS_TotalFlux, NewTotalFlux, NewIntDistr)

                Select Case MsgBox(GlobalLanguage.ROTATE_TOOL_QUESTIONS1.Trim, MsgBoxStyle.YesNoCancel)

                    Case MsgBoxResult.Cancel

                        ' Reopens the current file and returns at once, so the disposals and
                        ' the message panel below are skipped.
                        IsModificationSave = False
                        openFileWithShowingChanges(currentLoadedFileIndex)
                        Exit Sub

                    Case MsgBoxResult.Yes

                        Original_HType = 4
                        Original_VType = 1 '1 = Lamp Vertical

                        ' The rotated table is on the original grid, so only the table global is
                        ' replaced.
                        Symmetrized_IntDistrTable = NewIntDistr
                        saveModificationIntoTempFile(selectedIndex)

                        IsModificationSave = True

                    Case MsgBoxResult.No

                        Original_HType = 4
                        Original_VType = 1 '1 = Lamp Vertical

                        Symmetrized_IntDistrTable = NewIntDistr
                        saveAsTempFileIntoNewFile()

                        IsModificationSave = True

                End Select

                ' Success text, shown by the block after the Try.
                messagepanel.Message = GlobalLanguage.ROTATE_TOOL_OPERATION_MESSAGE1
                messagepanel.MessageIndicator = 1

                ' Disposal happens on the success path inside the Try.
                mobjXYZ.Dispose()
                mobjRotate.Dispose()
                mobjLumen.Dispose()
                mobjDistConv.Dispose()

            Catch ex As Exception

                createLog("Rotate Tool", "getRotatedIntDistr", "Calculate mirrored IntDistr", "Exception", ex.Message)
                MsgBox(ex.Message)

                messagepanel.Message = GlobalLanguage.ROTATE_TOOL_ERROR_MESSAGE1
                messagepanel.MessageIndicator = -1
                ' Kept True so the error message is also shown in the tool window.
                IsModificationSave = True

            End Try

            If IsModificationSave = True Then
                messagepanel.MessagePanelName = form_RotateTool.InformationLabel
                messagepanel.Show()
            End If


            ' Brings the globals and display back to the main window's file after the selected
            ' file was loaded for the calculation.
            openFileWithShowingChanges(currentLoadedFileIndex)

        End With

    End Sub

    ''' <summary>
    ''' After Dispose, tsmi_RotateTool_Click sees IsDisposed and builds a new window.
    ''' </summary>
    Private Sub closeRotateToolForm()

        With form_RotateTool

            .Close()
            .Dispose()

        End With

    End Sub

#End Region

#Region "Tilt Tool"

    ''' <summary>
    ''' Same sequence as the rotate tool, except that styling is applied before the events are
    ''' wired.
    ''' </summary>
    Private Sub tsmi_TiltTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmi_TiltTool.Click

        If LicenseManager.hasUserFullLicense <> True Then LicenseManager.setUserNotHaveLicense() : Exit Sub

        If Is_There_File_Succesfully_Loaded() Then

            If form_TiltTool.IsDisposed Then
                form_TiltTool = New Tilting_FORM()
            Else
                form_TiltTool.BringToFront()
            End If

            setTiltToolFormDesign()
            setTiltToolFormEvents()

            setTiltToolFormLanguage()
            setTiltToolDefaultValues()
            showTiltForm()

        Else
            ThereIsNoLoadedFile()
        End If

    End Sub

    ''' <summary>
    ''' BringToFront is called before Show here, the reverse of the rotate tool.
    ''' </summary>
    Private Sub showTiltForm()

        With form_TiltTool

            .BringToFront()
            .Show()

        End With

    End Sub

    Private Sub setTiltToolFormEvents()
        Static handlersTarget As Object
        If handlersTarget Is form_TiltTool Then Exit Sub
        handlersTarget = form_TiltTool
        With form_TiltTool

            ' Apply runs getTiltedIntDistr on the file chosen in the file selector.
            AddHandler .btn_Apply.Click, Sub() getTiltedIntDistr()
            AddHandler .btn_Close.Click, Sub() closeTiltToolForm()

        End With
    End Sub

    ''' <summary>
    ''' Also hides the result label, which setTiltToolDefaultValues hides again.
    ''' </summary>
    Private Sub setTiltToolFormDesign()

        With form_TiltTool

            .WindowForm_HeaderColor = WindowHeaderColor
            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .WindowForm_BorderColor = WindowBorderColor

            .InformationLabel.Visible = False

        End With

    End Sub

    Private Sub setTiltToolFormLanguage()
        With form_TiltTool

            .Text = GlobalLanguage.TILT_TOOL_FORMNAME.Trim
            .lbl_Title.Text = GlobalLanguage.TILT_TOOL_FORMNAME.Trim.ToUpper
            .lbl_FileSelector.Text = GlobalLanguage.TILT_TOOL_FILESELECTOR.Trim
            ' The colon is appended here and is not part of the language string.
            .lbl_TiltingAngle.Text = GlobalLanguage.TILT_TOOL_TILTING_LABEL.Trim & ":"
            .btn_Apply.Text = GlobalLanguage.TILT_TOOL_BUTTON1.Trim
            .btn_Close.Text = GlobalLanguage.TILT_TOOL_BUTTON2.Trim
            .grp_Properties.Text = GlobalLanguage.TILT_TOOL_GROUPBOX_NAME.Trim
        End With
    End Sub

    ''' <summary>
    ''' Refills the selector with the opened files and hides any earlier result text.
    ''' </summary>
    Private Sub setTiltToolDefaultValues()
        With form_TiltTool
            .InformationLabel.Visible = False
            removeFileListFromFileSelector(.cbx_FileSelector)
            addFileListToFileSelector(.cbx_FileSelector)
        End With
    End Sub

    ''' <summary>
    ''' Tilts the distribution of the file chosen in the selector. The table is resampled onto a
    ''' fixed grid, the pole intensities of the tilted result are looked up in the original table,
    ''' the XYZ table is tilted and converted back, and the result is scaled to ABS_TotalFlux and
    ''' saved with its new grid. The main window's file is reloaded at the end.
    ''' </summary>
    Private Sub getTiltedIntDistr()

        Dim selectedIndex As Integer = getOpenedFileListIndexFromFileSelector(form_TiltTool.cbx_FileSelector)
        If selectedIndex = -1 Then Exit Sub

        Dim mobjXYZ As New libcalculation.XYZ()
        Dim mobjTilt As New libcalculation.Tilt()
        Dim mobjDistConv As New libcalculation.DistributionConverter()
        Dim mobjLumen As New libcalculation.LumenCalculator()
        Dim mobjZonalCoeffs As New libcalculation.CoreFunctions.DistributionFunctions
        Dim messagepanel As New Control_MessagePanel()

        Dim IsModificationSave As Boolean = False

        messagepanel.Message = GlobalLanguage.TILT_TOOL_OPERATION_MESSAGE2.Trim
        messagepanel.MessageIndicator = 0
        messagepanel.MessagePanelName = form_TiltTool.InformationLabel
        messagepanel.Show()

        Try
            openFileWithoutShowingChanges(selectedIndex)

            Dim TiltAngle As Double = Convert.ToDouble(form_TiltTool.nud_TiltingAngle.Value)

            '"""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""
            ' 1. Step
            'Get Original Zero And 180 degree angles in XYZ Coordinates!
            '"""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""

            Dim RotZero90() As Double = mobjXYZ.getTransformedIntensityVectorInCg(0, 0, 100, 0, TiltAngle * -1, 0)
            ' The same transform applied to the C180 direction; the first two elements of each
            ' result are used as the two angle arguments of getIntensityAt below.
            Dim RotZero90_180() As Double = mobjXYZ.getTransformedIntensityVectorInCg(0, 180, 100, 0, TiltAngle * -1, 0)

            ' Resampling step of 2.5 horizontally and 1 vertically; from here on the tilt works on
            ' this grid, not on the file's own angles.
            mobjDistConv.HSTEP = 2.5
            mobjDistConv.VSTEP = 1

            mobjDistConv.O_HorizontalAngles = Symmetrized_H
            mobjDistConv.O_VerticalAngles = Symmetrized_V
            mobjDistConv.O_IntDistr = Symmetrized_IntDistrTable

            Dim H() As Double = mobjDistConv.getHorizontalAngles()
            Dim V() As Double = mobjDistConv.getVerticalAngles()
            Dim I(,) As Double = mobjDistConv.getIntDistr()

            'nincs max / min intensitása a példányosításnak!
            mobjZonalCoeffs.O_HorizontalAngles = Symmetrized_H
            ' The pole lookups read the original, unresampled table.
            mobjZonalCoeffs.O_VerticalAngles = Symmetrized_V
            mobjZonalCoeffs.O_IntDistr = Symmetrized_IntDistrTable

            mobjXYZ.O_CandelaMultiplier = CandellaMultiplier
            mobjXYZ.O_HorizontalAngles = H
            mobjXYZ.O_VerticalAngles = V
            mobjXYZ.O_IntDistr = I

            ' Pole intensities of the tilted distribution, taken from the original table at the
            ' directions found in step 1.
            mobjXYZ.V0 = mobjZonalCoeffs.getIntensityAt(RotZero90(0), RotZero90(1))
            mobjXYZ.V180 = mobjZonalCoeffs.getIntensityAt(RotZero90_180(0), RotZero90_180(1))

            '"""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""
            'Convert original 0 and 180 deg angles into XYZ coordinate system
            '"""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""""

            Dim mobjOriginalXYZ As DataTable = mobjXYZ.transformCGtoXYZ()

            ' Tilting acts on the XYZ table, so the conversion must run first.
            mobjTilt.XYZ = mobjOriginalXYZ
            mobjTilt.tiltAngle = TiltAngle

            Dim mobjTiltedXYZTable As DataTable = mobjTilt.getTiltedXYZ()


            ' The same resampled grid and table are assigned again so the reverse transform
            ' returns a table on H by V.
            mobjXYZ.O_CandelaMultiplier = CandellaMultiplier
            mobjXYZ.O_HorizontalAngles = H
            mobjXYZ.O_VerticalAngles = V
            mobjXYZ.O_IntDistr = I

            Dim newI(,) As Double

            newI = mobjXYZ.transformXYZtoCG(mobjTiltedXYZTable)

            ' Flux measured on the resampled grid, the one newI uses.
            mobjLumen.O_CandelaMultiplier = CandellaMultiplier
            mobjLumen.O_HorizontalAngles = H
            mobjLumen.O_VerticalAngles = V
            mobjLumen.O_IntDistr = newI

            Dim NewTotalFlux As Double
            NewTotalFlux = mobjLumen.getTotalFlux

            ' Scales newI so its total flux equals ABS_TotalFlux again.
            newI = mobjDistConv.convertTotalFluxToValue(ABS_TotalFlux, NewTotalFlux, newI)

            Select Case MsgBox(GlobalLanguage.TILT_TOOL_QUESTIONS1, MsgBoxStyle.YesNoCancel)

                Case MsgBoxResult.Cancel

                    IsModificationSave = False
                    ' Reopens the current file and returns at once, skipping the disposals
                    ' and the result message.
                    openFileWithShowingChanges(currentLoadedFileIndex)
                    Exit Sub

                Case MsgBoxResult.Yes
                    Original_HType = 4 '4 = Arbitrary
                    Original_VType = 1 'vertical is lamp

                    ' The tilted table is on the resampled grid, so H, V and the table are
                    ' replaced together to keep their sizes consistent.
                    Symmetrized_H = H
                    Symmetrized_V = V
                    Symmetrized_IntDistrTable = newI

                    ' Saved into the chosen file, the one the tilt was calculated from.
                    saveModificationIntoTempFile(selectedIndex)
                    IsModificationSave = True

                Case MsgBoxResult.No

                    Original_HType = 4 '4 = Arbitrary
                    Original_VType = 1 'vertical is lamp

                    Symmetrized_H = H
                    Symmetrized_V = V
                    Symmetrized_IntDistrTable = newI

                    saveAsTempFileIntoNewFile()
                    IsModificationSave = True

            End Select

            ' Removes the in-progress message before the success text is shown.
            messagepanel.Hide()

            messagepanel.Message = GlobalLanguage.TILT_TOOL_OPERATION_MESSAGE1
            messagepanel.MessageIndicator = 1

            IsModificationSave = True

            ' Disposal happens on the success path inside the Try.
            mobjXYZ.Dispose()
            mobjTilt.Dispose()
            mobjDistConv.Dispose()
            mobjLumen.Dispose()
            mobjZonalCoeffs.Dispose()

        Catch ex As Exception
            MsgBox(ex.Message)

            messagepanel.Message = GlobalLanguage.TILT_TOOL_ERROR_MESSAGE1
            messagepanel.MessageIndicator = -1

            ' Kept True so the error text is also shown in the tool window.
            IsModificationSave = True

        End Try


        If IsModificationSave = True Then
            messagepanel.MessagePanelName = form_TiltTool.InformationLabel
            messagepanel.Show()
        End If

        ' Reloads the current file so the main window shows the saved result.
        openFileWithShowingChanges(currentLoadedFileIndex)

    End Sub

    ''' <summary>
    ''' After Dispose, tsmi_TiltTool_Click sees IsDisposed and rebuilds the window.
    ''' </summary>
    Private Sub closeTiltToolForm()

        With form_TiltTool
            .Close()
            .Dispose()
        End With
    End Sub

#End Region

#Region "Merge Tool"

    ''' <summary>
    ''' Licence check and loaded-file check as in the other tools; the window is rebuilt only when
    ''' disposed, then configured and shown.
    ''' </summary>
    Private Sub tsmi_Merge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If LicenseManager.hasUserFullLicense <> True Then LicenseManager.setUserNotHaveLicense() : Exit Sub

        If Is_There_File_Succesfully_Loaded() Then
            ' Unlike the rotate and tilt tools, an open window is not brought to front here;
            ' showMergeTool does that.
            If form_MergeTool_FORM.IsDisposed Then form_MergeTool_FORM = New Merge_FORM()

            setLanguageForMergeTool()
            setFormStyleForMergeTool()
            setDefaultValuesForMergeTool()
            setHandlersForMergeTool()

            showMergeTool()
        Else
            ThereIsNoLoadedFile()
        End If

    End Sub

    Private Sub showMergeTool()

        ' BringToFront before Show, the same order as the tilt window.
        With form_MergeTool_FORM

            .BringToFront()
            .Show()

        End With

    End Sub

    ''' <summary>
    ''' Only Apply is wired, once per form instance.
    ''' </summary>
    Private Sub setHandlersForMergeTool()
        Static handlersTarget As Object
        If handlersTarget Is form_MergeTool_FORM Then Exit Sub
        handlersTarget = form_MergeTool_FORM

        With form_MergeTool_FORM
            AddHandler .btn_Apply.Click, Sub() applyMergeTool()
        End With

    End Sub

    ''' <summary>
    ''' Same theme properties as the other tool windows, set in a different order.
    ''' </summary>
    Private Sub setFormStyleForMergeTool()
        With form_MergeTool_FORM

            .ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
            .ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon

            .ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
            .ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover

            .WindowForm_BorderColor = WindowBorderColor
            .WindowForm_HeaderColor = WindowHeaderColor
        End With
    End Sub

#End Region

End Class
