Imports libcore

Public Class CU_Diagram_CTRL

    ''' <summary>
    ''' Holds the text for EventMessageText. Save_BTN, SaveAs_BTN and Restore_BTN each read one
    ''' success message and one error message from it.
    ''' </summary>
    Private ReadOnly GlobalLanguage As New GlobalLanguage

    ''' <summary>
    ''' EventMessageText and EventMessageIndicator are the only result that Save_BTN, SaveAs_BTN and
    ''' Restore_BTN return. The caller reads them after a call. Each of those methods sets both, so
    ''' they always describe the last call. Until then they keep this text and the indicator value
    ''' 0.
    ''' </summary>
    Public EventMessageText As String = "Message is missing."
    ''' <summary>
    ''' 1 means the last action succeeded and -1 means it threw. 0 means none of the three actions
    ''' has run yet.
    ''' </summary>
    Public EventMessageIndicator As Int16 = 0

    ''' <summary>
    ''' The picked Font is kept on the text box itself, and
    ''' Save_Program_Default_Properties_To_GlobalVariables reads it back from there. The box text
    ''' shows only the family name, so size and style are stored even though they are not displayed.
    ''' Cancel leaves the box unchanged.
    ''' </summary>
    Private Sub CU_InformationFontFamily_BTN_Click(sender As Object, e As EventArgs) Handles CU_InformationFontFamily_BTN.Click

        ' FontDialogBox is shared by all four font pickers and is never set from the current text
        ' box, so it opens with the font chosen last in any picker.
        If FontDialogBox.ShowDialog() = DialogResult.OK Then
            CU_InformationFontFamily_TXTBox.Font = FontDialogBox.Font
            CU_InformationFontFamily_TXTBox.Text = FontDialogBox.Font.FontFamily.Name
        End If

    End Sub

    ''' <summary>
    ''' Each colour button's BackColor is the stored setting. It is what gets copied into
    ''' GlobalVariables and what Load_CU_Properties_From_GlobalVariables writes back.
    ''' </summary>
    Private Sub CU_InformationFontColor_BTN_Click(sender As Object, e As EventArgs) Handles CU_InformationFontColor_BTN.Click

        ' ColorDialogBox is shared by every colour button, so its options are set again before
        ' each use.
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True

        ' The dialog's Color is not preset from the button, so it opens with the last colour
        ' chosen by any button. Cancel keeps the button's current colour.
        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            CU_InformationFontColor_BTN.BackColor = ColorDialogBox.Color
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the first font picker: the side-information text box holds the chosen Font.
    ''' </summary>
    Private Sub CU_SideInformationFontFamily_BTN_Click(sender As Object, e As EventArgs) Handles CU_SideInformationFontFamily_BTN.Click

        If FontDialogBox.ShowDialog() = DialogResult.OK Then
            CU_SideInformationFontFamily_TXTBox.Font = FontDialogBox.Font
            CU_SideInformationFontFamily_TXTBox.Text = FontDialogBox.Font.FontFamily.Name
        End If

    End Sub

    ''' <summary>
    ''' Stores the side-information text colour in this button's BackColor.
    ''' </summary>
    Private Sub CU_SideInformationFontColor_BTN_Click(sender As Object, e As EventArgs) Handles CU_SideInformationFontColor_BTN.Click

        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True

        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            CU_SideInformationFontColor_BTN.BackColor = ColorDialogBox.Color
        End If

    End Sub

    ''' <summary>
    ''' Wired by its Handles clause to the flux ratio font button; it writes to the flux ratio text
    ''' box.
    ''' </summary>
    Private Sub CU_FluxRatioInformationFontFamily_BTN_Click(sender As Object, e As EventArgs) Handles CU_FluxRatioInformationFontFamily_BTN.Click

        If FontDialogBox.ShowDialog() = DialogResult.OK Then
            CU_FluxRatioInformationFontFamily_TXTBox.Font = FontDialogBox.Font
            CU_FluxRatioInformationFontFamily_TXTBox.Text = FontDialogBox.Font.FontFamily.Name
        End If

    End Sub

    ''' <summary>
    ''' Wired to the flux ratio colour button.
    ''' </summary>
    Private Sub CU_FluxRatioInformationFontColor_BTN_Click(sender As Object, e As EventArgs) Handles CU_FluxRatioInformationFontColor_BTN.Click

        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True

        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            CU_FluxRatioInformationFontColor_BTN.BackColor = ColorDialogBox.Color
        End If

    End Sub

    ''' <summary>
    ''' Wired to the mounting ratio font button. It writes to
    ''' CU_MountingInformationFontFamily_TXTBox, which is the text box that holds the mounting ratio
    ''' font.
    ''' </summary>
    Private Sub CU_MountingInformationFontFamily_BTN_Click(sender As Object, e As EventArgs) Handles CU_MountingRatioInformationFontFamily_BTN.Click

        If FontDialogBox.ShowDialog() = DialogResult.OK Then
            CU_MountingInformationFontFamily_TXTBox.Font = FontDialogBox.Font
            CU_MountingInformationFontFamily_TXTBox.Text = FontDialogBox.Font.FontFamily.Name
        End If

    End Sub

    ''' <summary>
    ''' Stores the mounting ratio text colour in this button's BackColor.
    ''' </summary>
    Private Sub CU_MountingInformationFontColor_BTN_Click(sender As Object, e As EventArgs) Handles CU_MountingRatioInformationFontColor_BTN.Click

        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True

        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            CU_MountingRatioInformationFontColor_BTN.BackColor = ColorDialogBox.Color
        End If

    End Sub

    ''' <summary>
    ''' This button's colour ends up in GlobalVariables.CUDiagram_PictureBoxBackGroundColor. It is
    ''' separate from the diagram background button.
    ''' </summary>
    Private Sub CU_BackGroundColor_Click(sender As Object, e As EventArgs) Handles CUDiagram_BackGroundColor.Click

        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True

        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            CUDiagram_BackGroundColor.BackColor = ColorDialogBox.Color
        End If

    End Sub

    ''' <summary>
    ''' Stores the axis line colour in this button's BackColor.
    ''' </summary>
    Private Sub CU_Diagram_AxisLineColor_Click(sender As Object, e As EventArgs) Handles CUDiagram_AxisLineColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True

        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            CUDiagram_AxisLineColor.BackColor = ColorDialogBox.Color
        End If
    End Sub

    ''' <summary>
    ''' Stores the major gridline colour; CUDiagram_MainLinesColor backs the major gridline label.
    ''' </summary>
    Private Sub CU_Diagram_MainLinesColor_Click(sender As Object, e As EventArgs) Handles CUDiagram_MainLinesColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True

        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            CUDiagram_MainLinesColor.BackColor = ColorDialogBox.Color
        End If
    End Sub

    ''' <summary>
    ''' Serves CUDiagram_DiagramBackGroundColor, which maps to
    ''' GlobalVariables.CUDiagram_DiagramBackGroundColor.
    ''' </summary>
    Private Sub CUDiagram_DiagramBackGroundColor_Click(sender As Object, e As EventArgs) Handles CUDiagram_DiagramBackGroundColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True

        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            CUDiagram_DiagramBackGroundColor.BackColor = ColorDialogBox.Color
        End If
    End Sub

    ''' <summary>
    ''' Stores the minor gridline colour; CUDiagram_SubLinesColor backs the minor gridline label.
    ''' </summary>
    Private Sub CU_Diagram_SubLinesColor_Click(sender As Object, e As EventArgs) Handles CUDiagram_SubLinesColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True

        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            CUDiagram_SubLinesColor.BackColor = ColorDialogBox.Color
        End If
    End Sub

    ''' <summary>
    ''' Stores the street line colour in this button's BackColor.
    ''' </summary>
    Private Sub CU_Diagram_StreetLineColor_Click(sender As Object, e As EventArgs) Handles CUDiagram_StreetLineColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True

        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            CUDiagram_StreetLineColor.BackColor = ColorDialogBox.Color
        End If
    End Sub

    ''' <summary>
    ''' Stores the house line colour in this button's BackColor.
    ''' </summary>
    Private Sub CU_Diagram_HouseLineColor_Click(sender As Object, e As EventArgs) Handles CUDiagram_HouseLineColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True

        If ColorDialogBox.ShowDialog() = DialogResult.OK Then
            CUDiagram_HouseLineColor.BackColor = ColorDialogBox.Color
        End If
    End Sub

    ''' <summary>
    ''' Applies the panel's settings to GlobalVariables only. It calls no persistence routine. Any
    ''' exception is caught and reported through the message fields rather than thrown to the
    ''' caller.
    ''' </summary>
    Public Sub Save_BTN()

        Try
            ' If an assignment throws partway through, the values copied before it stay in
            ' GlobalVariables.
            Save_Program_Default_Properties_To_GlobalVariables()

            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_1
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_1
            EventMessageIndicator = -1
        End Try

    End Sub

    ''' <summary>
    ''' Copies every setting from the control that holds it into GlobalVariables: colours from
    ''' button BackColor, fonts from text box Font, and visibility through
    ''' GlobalFunctions.CheckStateOfCheckBox. A new setting must be added both here and in
    ''' Load_CU_Properties_From_GlobalVariables.
    ''' </summary>
    Public Sub Save_Program_Default_Properties_To_GlobalVariables()

        GlobalVariables.CUDiagram_PictureBoxBackGroundColor = CUDiagram_BackGroundColor.BackColor
        GlobalVariables.CUDiagram_DiagramBackGroundColor = CUDiagram_DiagramBackGroundColor.BackColor
        GlobalVariables.CUDiagram_AxisLineColor = CUDiagram_AxisLineColor.BackColor
        GlobalVariables.CUDiagram_MainLinesColor = CUDiagram_MainLinesColor.BackColor
        GlobalVariables.CUDiagram_SubLinesColor = CUDiagram_SubLinesColor.BackColor
        GlobalVariables.CUDiagram_HouseLineColor = CUDiagram_HouseLineColor.BackColor
        GlobalVariables.CUDiagram_StreetLineColor = CUDiagram_StreetLineColor.BackColor


        GlobalVariables.CUDiagram_InformationShow = GlobalFunctions.CheckStateOfCheckBox(CU_ShowInformation_CHKBox)
        ' This assigns the text box's Font object to the global.
        GlobalVariables.CUDiagram_InformationFont = CU_InformationFontFamily_TXTBox.Font
        GlobalVariables.CUDiagram_InformationColor = CU_InformationFontColor_BTN.BackColor

        GlobalVariables.CUDiagram_SideInformationShow = GlobalFunctions.CheckStateOfCheckBox(CU_ShowSideInformation_CHKBox)
        GlobalVariables.CUDiagram_SideInformationFont = CU_SideInformationFontFamily_TXTBox.Font
        GlobalVariables.CUDIagram_SideInformationColor = CU_SideInformationFontColor_BTN.BackColor

        GlobalVariables.CUDiagram_FluxRatioInformationShow = GlobalFunctions.CheckStateOfCheckBox(CU_ShowFluxRatioInformation_CHKBox)
        GlobalVariables.CUDiagram_FluxRatioInformationFont = CU_FluxRatioInformationFontFamily_TXTBox.Font
        GlobalVariables.CUDiagram_FluxRatioInformationFontColor = CU_FluxRatioInformationFontColor_BTN.BackColor

        GlobalVariables.CUDiagram_MountingRatioInformationShow = GlobalFunctions.CheckStateOfCheckBox(CU_ShowMountingRatioInformation_CHKBox)
        GlobalVariables.CUDiagram_MountingRatioInformationFont = CU_MountingInformationFontFamily_TXTBox.Font
        GlobalVariables.CUDiagram_MountingRatioInformationColor = CU_MountingRatioInformationFontColor_BTN.BackColor


    End Sub

    ''' <summary>
    ''' The panel is first copied into GlobalVariables and only then is Save_CUDiagram_Properties
    ''' called. If the copy throws, the persistence call is skipped and ERROR_MESSAGE_2 is reported.
    ''' </summary>
    Public Sub SaveAs_BTN()

        Try
            Save_Program_Default_Properties_To_GlobalVariables()
            DefaultControls.SaveProperties.Save_CUDiagram_Properties()

            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_2
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_2
            EventMessageIndicator = -1
        End Try

    End Sub

    ''' <summary>
    ''' The order matters. The stored defaults are restored first, then the controls are refilled
    ''' from GlobalVariables, then the controls are copied back. Afterward GlobalVariables match
    ''' exactly what the panel shows. If the restore throws, the controls are left as they were.
    ''' </summary>
    Public Sub Restore_BTN()

        Try
            DefaultControls.RestoreProperties.Restore_CUDiagram_Properties()
            Load_CU_Properties_From_GlobalVariables()
            Save_Program_Default_Properties_To_GlobalVariables()

            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_3
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_3
            EventMessageIndicator = -1
        End Try

    End Sub

    ''' <summary>
    ''' Fills the controls from GlobalVariables when the control loads. All four font globals must
    ''' already be non-null here, because their FontFamily is read. An exception in this handler is
    ''' not caught here.
    ''' </summary>
    Private Sub CU_Diagram_CTRL_Load(sender As Object, e As EventArgs) Handles Me.Load

        Load_CU_Properties_From_GlobalVariables()

    End Sub

    ''' <summary>
    ''' The inverse of Save_Program_Default_Properties_To_GlobalVariables. A null font global throws
    ''' at its FontFamily read and leaves the later controls unset. Restore_BTN catches this as
    ''' ERROR_MESSAGE_3; the Load handler does not.
    ''' </summary>
    Private Sub Load_CU_Properties_From_GlobalVariables()

        CUDiagram_DiagramBackGroundColor.BackColor = GlobalVariables.CUDiagram_DiagramBackGroundColor
        CUDiagram_BackGroundColor.BackColor = GlobalVariables.CUDiagram_PictureBoxBackGroundColor
        CUDiagram_AxisLineColor.BackColor = GlobalVariables.CUDiagram_AxisLineColor
        CUDiagram_SubLinesColor.BackColor = GlobalVariables.CUDiagram_SubLinesColor
        CUDiagram_MainLinesColor.BackColor = GlobalVariables.CUDiagram_MainLinesColor
        CUDiagram_HouseLineColor.BackColor = GlobalVariables.CUDiagram_HouseLineColor
        CUDiagram_StreetLineColor.BackColor = GlobalVariables.CUDiagram_StreetLineColor

        ' The visibility flag is applied to the check box through an explicit If/Else.
        If GlobalVariables.CUDiagram_InformationShow Then
            CU_ShowInformation_CHKBox.Checked = True
        Else
            CU_ShowInformation_CHKBox.Checked = False
        End If
        ' The Font is set before the Text. The box then shows the family name in that same font,
        ' as the font pickers do.
        CU_InformationFontFamily_TXTBox.Font = GlobalVariables.CUDiagram_InformationFont
        CU_InformationFontFamily_TXTBox.Text = GlobalVariables.CUDiagram_InformationFont.FontFamily.Name
        CU_InformationFontColor_BTN.BackColor = GlobalVariables.CUDiagram_InformationColor


        If GlobalVariables.CUDiagram_SideInformationShow Then
            CU_ShowSideInformation_CHKBox.Checked = True
        Else
            CU_ShowSideInformation_CHKBox.Checked = False
        End If
        CU_SideInformationFontFamily_TXTBox.Font = GlobalVariables.CUDiagram_SideInformationFont
        CU_SideInformationFontFamily_TXTBox.Text = GlobalVariables.CUDiagram_SideInformationFont.FontFamily.Name
        ' The GlobalVariables member name here is spelled CUDIagram_SideInformationColor, and it
        ' is the same member the save method writes.
        CU_SideInformationFontColor_BTN.BackColor = GlobalVariables.CUDIagram_SideInformationColor

        If GlobalVariables.CUDiagram_FluxRatioInformationShow Then
            CU_ShowFluxRatioInformation_CHKBox.Checked = True
        Else
            CU_ShowFluxRatioInformation_CHKBox.Checked = False
        End If
        CU_FluxRatioInformationFontFamily_TXTBox.Font = GlobalVariables.CUDiagram_FluxRatioInformationFont
        CU_FluxRatioInformationFontFamily_TXTBox.Text = GlobalVariables.CUDiagram_FluxRatioInformationFont.FontFamily.Name
        CU_FluxRatioInformationFontColor_BTN.BackColor = GlobalVariables.CUDiagram_FluxRatioInformationFontColor

        If GlobalVariables.CUDiagram_MountingRatioInformationShow Then
            CU_ShowMountingRatioInformation_CHKBox.Checked = True
        Else
            CU_ShowMountingRatioInformation_CHKBox.Checked = False
        End If
        CU_MountingInformationFontFamily_TXTBox.Font = GlobalVariables.CUDiagram_MountingRatioInformationFont
        CU_MountingInformationFontFamily_TXTBox.Text = GlobalVariables.CUDiagram_MountingRatioInformationFont.FontFamily.Name
        ' The mounting ratio colour comes from
        ' GlobalVariables.CUDiagram_MountingRatioInformationColor, the member written by the save
        ' method.
        CU_MountingRatioInformationFontColor_BTN.BackColor = GlobalVariables.CUDiagram_MountingRatioInformationColor

    End Sub

End Class
