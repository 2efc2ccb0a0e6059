Imports libcore
Imports libcore.GlobalFunctions

''' <summary>
''' Every pending setting lives in this panel's own controls: colours in the BackColor of their
''' swatch buttons, fonts in the Font of their text boxes, and toggles in the checkboxes. Nothing
''' reaches GlobalVariables until Save_BTN or SaveAs_BTN copies the controls back, and Restore_BTN
''' reloads them from GlobalVariables. Closing the panel without one of those calls therefore
''' discards every change.
''' </summary>
Public Class LCS_Diagram_CTRL

    ''' <summary>
    ''' Failure texts and the SaveAs and Restore success texts are read through this instance. The
    ''' Save_BTN success text is read through the type name instead.
    ''' </summary>
    Private ReadOnly GlobalLanguage As New libcore.GlobalLanguage()

    ''' <summary>
    ''' These two fields report the last Save_BTN, SaveAs_BTN or Restore_BTN call for the caller to
    ''' read afterwards, because those methods return nothing and swallow their exceptions. An
    ''' indicator of 1 means success and -1 means failure. The initial 0 and this placeholder text
    ''' remain until one of those methods runs.
    ''' </summary>
    Public EventMessageText As String = "Message is missing."
    Public EventMessageIndicator As Int16 = 0

    ''Private Sub for Loading the Properties into the Window
    Private Sub LCS_Diagram_CTRL_Load(sender As Object, e As EventArgs) _
            Handles MyBase.Load
        'Copy the Properties from GLobalVariables
        'for combining them later with perception
        'Properties to this control
        Load_LCS_Propetries_From_GlobalVariables()

    End Sub

    ''' <summary>
    ''' Runs on the Load event and again from Restore_BTN after the defaults are restored. Each
    ''' assignment is independent, so their order does not matter. Every font global is dereferenced
    ''' for its FontFamily, so a Nothing font stops the copy partway with an exception. Inside
    ''' Restore_BTN that exception is caught and reported as ERROR_MESSAGE_3.
    ''' </summary>
    Private Sub Load_LCS_Propetries_From_GlobalVariables()

        'LCS diagram properties
        DiagramBackgroundColor.BackColor =
            GlobalVariables.LCS_Diagram_BackGroundColor
        ' Storing colours as button BackColor makes each button serve both as the swatch the user
        ' sees and as the only store of the pending colour.
        DiagramLineColor.BackColor =
            GlobalVariables.LCS_Diagram_LineColor
        ValueBackGroundColor.BackColor =
            GlobalVariables.LCS_Diagram_ValueBackGroundColor


        'LCS Information Checkboxes
        LCS_ShowAngleInformation.Checked =
            GlobalVariables.LCS_Diagram_ShowAngleInformations
        ' The "Show values on the diagram" checkbox is the one bound to
        ' LCS_Diagram_ShowValueInformations, and Save_LCS_Parameters_To_GlobalVariables writes it
        ' back there.
        LCS_ShowValuesOnTheDiagram.Checked =
            GlobalVariables.LCS_Diagram_ShowValueInformations
        LCS_ShowAreaInformation.Checked =
            GlobalVariables.LCS_Diagram_ShowAreaInformations
        LCS_ShowSideInformation.Checked =
            GlobalVariables.LCS_Diagram_ShowSideInformations

        'LCS Font types
        TextBox_AreaInformationFontType.Font =
            GlobalVariables.LCS_Diagram_AreaInformationFontType
        ' The text box shows only the family name, but it renders that name in the full font. The
        ' size and style travel only through the Font property, which is what gets saved back.
        TextBox_AreaInformationFontType.Text =
            GlobalVariables.LCS_Diagram_AreaInformationFontType.FontFamily.Name
        AreaInformationFontColor.BackColor =
            GlobalVariables.LCS_Diagram_AreaInformationFontColor
        TextBox_SideInformationFontType.Font =
            GlobalVariables.LCS_Diagram_SideInformationFontType
        TextBox_SideInformationFontType.Text =
            GlobalVariables.LCS_Diagram_SideInformationFontType.FontFamily.Name
        SideInformationFontColor.BackColor =
            GlobalVariables.LCS_Diagram_SideInformationFontColor
        TextBox_FluxValueInformationFontType.Font =
            GlobalVariables.LCS_Diagram_FluxValueInformationFontType
        TextBox_FluxValueInformationFontType.Text =
            GlobalVariables.LCS_Diagram_FluxValueInformationFontType.FontFamily.Name
        FluxValueInformationFontColor.BackColor =
            GlobalVariables.LCS_Diagram_FluxValueInformationFontColor
        TextBox_AngleInformationFontType.Font =
            GlobalVariables.LCS_Diagram_AngleInformationFontType
        TextBox_AngleInformationFontType.Text =
            GlobalVariables.LCS_Diagram_AngleInformationFontType.FontFamily.Name
        AngleInformationFontColor.BackColor =
            GlobalVariables.LCS_Diagram_AngleInformationFontColor

        'Area fill colors
        FL_FillColor.BackColor =
            GlobalVariables.LCS_FL_FillColor
        ' The ten zone colours follow the same pattern: four forward zones, four backward zones
        ' and two upward zones, one button each.
        FM_FillColor.BackColor =
            GlobalVariables.LCS_FM_FillColor
        FH_FillColor.BackColor =
            GlobalVariables.LCS_FH_FillColor
        FVH_FillColor.BackColor =
            GlobalVariables.LCS_FVH_FillColor
        BL_FillColor.BackColor =
            GlobalVariables.LCS_BL_FillColor
        BM_FillColor.BackColor =
            GlobalVariables.LCS_BM_FillColor
        BH_FillColor.BackColor =
            GlobalVariables.LCS_BH_FillColor
        BVH_FillColor.BackColor =
            GlobalVariables.LCS_BVH_FillColor
        UL_FillColor.BackColor =
            GlobalVariables.LCS_UL_FillColor
        UH_FillColor.BackColor =
            GlobalVariables.LCS_UH_FillColor

    End Sub

    ''' <summary>
    ''' All colour buttons share one ColorDialogBox, and its Color is not set from the button before
    ''' ShowDialog. As a result the dialog opens preselected on whatever colour was last picked for
    ''' any button, not on this button's current colour. Cancel leaves BackColor unchanged.
    ''' </summary>
    Private Sub FL_FillColor_Click(sender As Object, e As EventArgs) _
            Handles FL_FillColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        ' Only OK copies the colour, so closing the dialog never clears a swatch.
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            FL_FillColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub FM_FillColor_Click(sender As Object, e As EventArgs) _
            Handles FM_FillColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            FM_FillColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub FH_FillColor_Click(sender As Object, e As EventArgs) _
            Handles FH_FillColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            FH_FillColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub FVH_FillColor_Click(sender As Object, e As EventArgs) _
            Handles FVH_FillColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            FVH_FillColor.BackColor = ColorDialogBox.Color
        End If
    End Sub

    ''' <summary>
    ''' The upward zones use the same shared dialog. Picking red for FL and then opening UL
    ''' therefore starts the dialog on red.
    ''' </summary>
    Private Sub UL_FillColor_Click(sender As Object, e As EventArgs) _
            Handles UL_FillColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            UL_FillColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub UH_FillColor_Click(sender As Object, e As EventArgs) _
            Handles UH_FillColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            UH_FillColor.BackColor = ColorDialogBox.Color
        End If
    End Sub

    Private Sub BL_FillColor_Click(sender As Object, e As EventArgs) _
            Handles BL_FillColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            BL_FillColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub BM_FillColor_Click(sender As Object, e As EventArgs) _
            Handles BM_FillColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            BM_FillColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub BH_FillColor_Click(sender As Object, e As EventArgs) _
            Handles BH_FillColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            BH_FillColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub BVH_FillColor_Click(sender As Object, e As EventArgs) _
            Handles BVH_FillColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            BVH_FillColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    ''' <summary>
    ''' Diagram background, line colour and value background are stored exactly like the zone
    ''' colours, as swatch BackColor, and saved from there.
    ''' </summary>
    Private Sub DiagramBackgroundColor_Click(sender As Object, e As EventArgs) _
            Handles DiagramBackgroundColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            DiagramBackgroundColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub DiagramLineColor_Click(sender As Object, e As EventArgs) _
            Handles DiagramLineColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            DiagramLineColor.BackColor = ColorDialogBox.Color
        End If
    End Sub

    Private Sub ValueBackGroundColor_Click(sender As Object, e As EventArgs) _
            Handles ValueBackGroundColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            ValueBackGroundColor.BackColor = ColorDialogBox.Color
        End If
    End Sub


    ''Sub for the saving properties EXTERN
    Sub Save_BTN()
        ' Updates only the in-memory GlobalVariables and does not persist them as defaults. The
        ' copy does not roll back, so an exception midway leaves the earlier assignments already
        ' written while the caller sees -1.
        Try

            Save_LCS_Parameters_To_GlobalVariables()
            EventMessageText = libcore.GlobalLanguage.OPERATION_MESSAGE_1
            EventMessageIndicator = 1

        Catch ex As Exception
            EventMessageText =
                GlobalLanguage.ERROR_MESSAGE_1
            EventMessageIndicator =
                -1
        End Try
    End Sub

    ''Sub for the saving properties SaveAs
    Sub SaveAs_BTN()
        ' Same copy as Save_BTN, then persisted through DefaultControls.SaveProperties. If
        ' persisting throws, GlobalVariables already hold the new values even though the indicator
        ' reports -1 with ERROR_MESSAGE_2.
        Try
            Save_LCS_Parameters_To_GlobalVariables()
            DefaultControls.SaveProperties.Save_LCSDiagram_Properties()
            EventMessageText =
                GlobalLanguage.OPERATION_MESSAGE_2
            EventMessageIndicator =
                1
        Catch ex As Exception
            EventMessageText =
                GlobalLanguage.ERROR_MESSAGE_2
            EventMessageIndicator =
                -1
        End Try
    End Sub

    ''' <summary>
    ''' Reads only control state, never the dialogs. What the user last confirmed in a dialog is
    ''' therefore saved only if its handler stored it in a control.
    ''' </summary>
    Private Sub Save_LCS_Parameters_To_GlobalVariables()

        'Copy all parameter back to GlobalVariables
        'faster than searching each value to assign it
        'in the right place in GlobalVariables

        GlobalVariables.LCS_Diagram_AreaInformationFontType = TextBox_AreaInformationFontType.Font
        ' Each TextBox Font object is assigned straight to the global, so both the global and the
        ' control then refer to it.
        GlobalVariables.LCS_Diagram_SideInformationFontType = TextBox_SideInformationFontType.Font
        GlobalVariables.LCS_Diagram_FluxValueInformationFontType = TextBox_FluxValueInformationFontType.Font
        GlobalVariables.LCS_Diagram_AngleInformationFontType = TextBox_AngleInformationFontType.Font

        GlobalVariables.LCS_Diagram_BackGroundColor = DiagramBackgroundColor.BackColor
        GlobalVariables.LCS_Diagram_LineColor = DiagramLineColor.BackColor
        GlobalVariables.LCS_Diagram_ValueBackGroundColor = ValueBackGroundColor.BackColor
        GlobalVariables.LCS_Diagram_AreaInformationFontColor = AreaInformationFontColor.BackColor
        GlobalVariables.LCS_Diagram_SideInformationFontColor = SideInformationFontColor.BackColor
        GlobalVariables.LCS_Diagram_FluxValueInformationFontColor = FluxValueInformationFontColor.BackColor
        GlobalVariables.LCS_Diagram_AngleInformationFontColor = AngleInformationFontColor.BackColor

        ' Checkboxes are written through CheckStateOfCheckBox from libcore.GlobalFunctions, while
        ' loading assigns the globals straight to Checked.
        GlobalVariables.LCS_Diagram_ShowAngleInformations = CheckStateOfCheckBox(LCS_ShowAngleInformation)
        GlobalVariables.LCS_Diagram_ShowValueInformations = CheckStateOfCheckBox(LCS_ShowValuesOnTheDiagram)
        GlobalVariables.LCS_Diagram_ShowAreaInformations = CheckStateOfCheckBox(LCS_ShowAreaInformation)
        GlobalVariables.LCS_Diagram_ShowSideInformations = CheckStateOfCheckBox(LCS_ShowSideInformation)

        GlobalVariables.LCS_FL_FillColor = FL_FillColor.BackColor
        GlobalVariables.LCS_FM_FillColor = FM_FillColor.BackColor
        GlobalVariables.LCS_FH_FillColor = FH_FillColor.BackColor
        GlobalVariables.LCS_FVH_FillColor = FVH_FillColor.BackColor
        GlobalVariables.LCS_BL_FillColor = BL_FillColor.BackColor
        GlobalVariables.LCS_BM_FillColor = BM_FillColor.BackColor
        GlobalVariables.LCS_BH_FillColor = BH_FillColor.BackColor
        GlobalVariables.LCS_BVH_FillColor = BVH_FillColor.BackColor
        GlobalVariables.LCS_UL_FillColor = UL_FillColor.BackColor
        GlobalVariables.LCS_UH_FillColor = UH_FillColor.BackColor

    End Sub


    ''Sub for the restoring properties EXTERN
    Sub Restore_BTN()
        ' The order matters. First the globals are reset to defaults, then the controls are
        ' refreshed from them, and then SaveAs_BTN copies the controls back and persists them, so
        ' the stored defaults and the screen match.
        Try
            DefaultControls.RestoreProperties.Restore_LCSDiagram_Properties()
            Load_LCS_Propetries_From_GlobalVariables()
            ' SaveAs_BTN handles its own exceptions and sets its own message and indicator. Only
            ' when it succeeds do the lines below replace both with OPERATION_MESSAGE_3 and 1.
            SaveAs_BTN()
            If EventMessageIndicator <> 1 Then Return
            EventMessageText =
                GlobalLanguage.OPERATION_MESSAGE_3
            EventMessageIndicator =
                1
        Catch ex As Exception
            EventMessageText =
                GlobalLanguage.ERROR_MESSAGE_3
            EventMessageIndicator =
                -1
        End Try
    End Sub


    ''' <summary>
    ''' All font buttons share one FontDialogBox, and its Font is not preset from the text box. The
    ''' dialog therefore opens on the last font chosen for any label. Only the dialog's Font is
    ''' read; the label colour comes from the neighbouring colour button.
    ''' </summary>
    Private Sub AngleInformationFontType_Click(sender As Object, e As EventArgs) _
            Handles AngleInformationFontType.Click
        If FontDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The text box Font becomes the pending setting that
            ' Save_LCS_Parameters_To_GlobalVariables copies. Its Text is refreshed so the family
            ' name shown matches that font.
            TextBox_AngleInformationFontType.Font = FontDialogBox.Font
            TextBox_AngleInformationFontType.Text = FontDialogBox.Font.FontFamily.Name
        End If
    End Sub
    Private Sub AreaInformationFontType_Click(sender As Object, e As EventArgs) _
            Handles AreaInformationFontType.Click
        If FontDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox_AreaInformationFontType.Font = FontDialogBox.Font
            TextBox_AreaInformationFontType.Text = FontDialogBox.Font.FontFamily.Name
        End If
    End Sub
    ''' <summary>
    ''' The flux-value font is stored the same way and is saved to
    ''' LCS_Diagram_FluxValueInformationFontType.
    ''' </summary>
    Private Sub FluxValueInformationFontType_Click(sender As Object, e As EventArgs) _
            Handles FluxValueInformationFontType.Click
        If FontDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox_FluxValueInformationFontType.Font = FontDialogBox.Font
            TextBox_FluxValueInformationFontType.Text = FontDialogBox.Font.FontFamily.Name
        End If
    End Sub
    Private Sub SideInformationFontType_Click(sender As Object, e As EventArgs) _
            Handles SideInformationFontType.Click
        If FontDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox_SideInformationFontType.Font = FontDialogBox.Font
            TextBox_SideInformationFontType.Text = FontDialogBox.Font.FontFamily.Name
        End If
    End Sub

    ''' <summary>
    ''' The font colour is kept as this button's BackColor and is never applied to the text box
    ''' ForeColor. The preview text box therefore shows the chosen font but not its colour.
    ''' </summary>
    Private Sub AngleInformationFontColor_Click(sender As Object, e As EventArgs) _
            Handles AngleInformationFontColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            AngleInformationFontColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub AreaInformationFontColor_Click(sender As Object, e As EventArgs) _
            Handles AreaInformationFontColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            AreaInformationFontColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    Private Sub FluxValueInformationFontColor_Click(sender As Object, e As EventArgs) _
            Handles FluxValueInformationFontColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            FluxValueInformationFontColor.BackColor = ColorDialogBox.Color
        End If
    End Sub
    ''' <summary>
    ''' The side-label colour goes to LCS_Diagram_SideInformationFontColor on save, like the other
    ''' three font colours.
    ''' </summary>
    Private Sub SideInformationFontColor_Click(sender As Object, e As EventArgs) _
            Handles SideInformationFontColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            SideInformationFontColor.BackColor = ColorDialogBox.Color
        End If
    End Sub


End Class
