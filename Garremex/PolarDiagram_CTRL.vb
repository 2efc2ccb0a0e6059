Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports libcore.GlobalLanguage

Imports libcore.GlobalFunctions
Imports libcore.GlobalVariables
Imports Garremex.DefaultControls.RestoreProperties
Imports Garremex.DefaultControls.SaveProperties


Partial Public Class PolarDiagram_CTRL

    ''' <summary>
    ''' Holds the localized message texts that Save_BTN, SaveAs_BTN and Restore_BTN copy into
    ''' EventMessageText.
    ''' </summary>
    Private ReadOnly GlobalLanguage As New libcore.GlobalLanguage

    ''' <summary>
    ''' EventMessageText and EventMessageIndicator report the outcome of the last public operation:
    ''' the indicator is 0 before any operation, 1 after success and -1 after a caught exception,
    ''' and the text holds the matching localized message. Both stay readable after the call returns
    ''' and are overwritten by the next call.
    ''' </summary>
    Public EventMessageText As String = "Message is missing."
    Public EventMessageIndicator As Short = 0

    ''' <summary>
    ''' Runs when the control first loads, so the controls start out showing the current shared
    ''' settings rather than the designer defaults.
    ''' </summary>
    Private Sub PolarDiagram_CTRL_Load(sender As Object, e As EventArgs) Handles Me.Load
        Load_PolarDiagram_Properties_From_GlobalVariables()
    End Sub
    ''' <summary>
    ''' Copies every shared PolarDiagram_ setting into a control, and
    ''' Save_PolarDiagram_Properties_To_GlobalVariables is its exact reverse. Button BackColor holds
    ''' each colour and text box Font holds each font, so a setting added here must also be read
    ''' back there.
    ''' </summary>
    Private Sub Load_PolarDiagram_Properties_From_GlobalVariables()
        ' Actualization of control elements.
        If PolarDiagram_DefaultValuesInPolarDiagram_CD = True Then ComboBox1.SelectedItem = "cd"
        ' The two unit flags are checked in turn, so if both are True the later line wins and
        ' "cd/klm" is shown. If both are False the selection is left as it was.
        If PolarDiagram_DefaultValuesInPolarDiagram_CDKLM = True Then ComboBox1.SelectedItem = "cd/klm"

        ' Colour buttons have no caption, so their BackColor is both the preview the user sees and
        ' the value that is saved.
        DefaultColorOfDiagramLines.BackColor = PolarDiagram_Diagram_MainLines_Color

        Default_DiagramBackgroundColor.BackColor = PolarDiagram_Diagram_BackgroundColor
        Default_BackgroundColor.BackColor = PolarDiagram_BackGroundColor

        Default_BorderLineColor.BackColor = PolarDiagram_Diagram_BorderLines_Color
        SubLinesColor_BTN.BackColor = PolarDiagram_Diagram_SublinesColor

        DefaultColorOfC0_180.BackColor = PolarDiagram_DefaultColorOfC0_180
        DefaultColorOfC90_270.BackColor = PolarDiagram_DefaultColorOfC90_270

        DefaultColor_RotatedDiagram.BackColor = PolarDiagram_DefaultColor_RotatedDiagram

        ' Each check box simply mirrors its shared Boolean.
        If PolarDiagram_ShowAngles = True Then ShowAngles.Checked = True Else ShowAngles.Checked = False
        If PolarDiagram_ShowInformationOfPlanes = True Then ShowInformationOfPlanes.Checked = True Else ShowInformationOfPlanes.Checked = False
        If PolarDiagram_ShowIntensityValues = True Then ShowIntensityValues.Checked = True Else ShowIntensityValues.Checked = False
        If PolarDiagram_ShowMaxIntensity = True Then ShowMaxIntensity.Checked = True Else ShowMaxIntensity.Checked = False
        If PolarDiagram_ShowTotalLumen = True Then ShowTotalLumen.Checked = True Else ShowTotalLumen.Checked = False
        If PolarDiagram_ShowUnit = True Then ShowUnit.Checked = True Else ShowUnit.Checked = False

        AnglesColor_BTN.BackColor = PolarDiagram_AnglesColor
        ValuesColor_BTN.BackColor = PolarDiagram_ValuesColor
        Values_BackGroundColor.BackColor = PolarDiagram_Values_BackGroundColor

        InformationsColor_BTN.BackColor = PolarDiagram_InformationsColor
        UnitInformation_Color.BackColor = PolarDiagram_UnitInformation_Color
        UnitInformation_BackgroundColor.BackColor = PolarDiagram_UnitInformation_BackgroundColor

        ' The text box's Font keeps the whole chosen font (size and style too), while its Text
        ' only names the family, drawn in that font. A Nothing font in the shared settings would
        ' throw here, because FontFamily is read without a check.
        AnglesFontFamily.Font = PolarDiagram_AnglesFontType
        AnglesFontFamily.Text = PolarDiagram_AnglesFontType.FontFamily.Name

        InformationsFontFamily.Font = PolarDiagram_InformationsFontType
        InformationsFontFamily.Text = PolarDiagram_InformationsFontType.FontFamily.Name

        ValuesFontFamily.Font = PolarDiagram_ValuesFontType
        ValuesFontFamily.Text = PolarDiagram_ValuesFontType.FontFamily.Name

        UnitInformationFontFamily.Font = PolarDiagram_UnitInformationFontType
        UnitInformationFontFamily.Text = PolarDiagram_UnitInformationFontType.FontFamily.Name
    End Sub ' The procedure actualizes the control's elements

    ''' <summary>
    ''' Writes the control values into the shared settings for the running program only, without
    ''' storing them for later sessions. Any exception is caught and reported through the message
    ''' fields instead of being thrown to the caller.
    ''' </summary>
    Public Sub Save_BTN()
        Try

            Save_PolarDiagram_Properties_To_GlobalVariables()

            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_1
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_1
            EventMessageIndicator = -1
        End Try
    End Sub ' The procedure saves properties till delete.
    ''' <summary>
    ''' Writes the control values into the shared settings first and then calls
    ''' Save_PolarDiagram_Properties to store them. If the first step throws, the store step never
    ''' runs and the error message is set.
    ''' </summary>
    Public Sub SaveAs_BTN()
        Try

            Save_PolarDiagram_Properties_To_GlobalVariables()
            Save_PolarDiagram_Properties()

            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_2
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_2
            EventMessageIndicator = -1
        End Try
    End Sub ' The procedure saves properties till delete.
    ''' <summary>
    ''' Reads each control back into its shared setting, in reverse of
    ''' Load_PolarDiagram_Properties_From_GlobalVariables. It has no Try of its own, so its
    ''' exceptions reach the Try blocks of Save_BTN and SaveAs_BTN.
    ''' </summary>
    Private Sub Save_PolarDiagram_Properties_To_GlobalVariables()
        ' If nothing is selected, SelectedItem is Nothing and ToString throws, so none of the
        ' settings below are written. If the text matches neither case, both unit flags keep their
        ' old values.
        Select Case ComboBox1.SelectedItem.ToString
            Case "cd"
                PolarDiagram_DefaultValuesInPolarDiagram_CD = True
                PolarDiagram_DefaultValuesInPolarDiagram_CDKLM = False
            Case "cd/klm"
                PolarDiagram_DefaultValuesInPolarDiagram_CD = False
                PolarDiagram_DefaultValuesInPolarDiagram_CDKLM = True
        End Select

        ' The chosen colours live only in button BackColor values, so this is the one point where
        ' they reach the shared settings.
        PolarDiagram_DefaultColorOfC0_180 = DefaultColorOfC0_180.BackColor
        PolarDiagram_DefaultColorOfC90_270 = DefaultColorOfC90_270.BackColor

        PolarDiagram_DefaultColor_RotatedDiagram = DefaultColor_RotatedDiagram.BackColor

        PolarDiagram_Diagram_MainLines_Color = DefaultColorOfDiagramLines.BackColor
        PolarDiagram_Diagram_BackgroundColor = Default_DiagramBackgroundColor.BackColor
        PolarDiagram_BackGroundColor = Default_BackgroundColor.BackColor

        PolarDiagram_Diagram_BorderLines_Color = Default_BorderLineColor.BackColor
        PolarDiagram_Diagram_SublinesColor = SubLinesColor_BTN.BackColor

        ' Each show flag is taken from its check box through CheckStateOfCheckBox.
        PolarDiagram_ShowMaxIntensity = CheckStateOfCheckBox(ShowMaxIntensity)
        PolarDiagram_ShowTotalLumen = CheckStateOfCheckBox(ShowTotalLumen)
        PolarDiagram_ShowIntensityValues = CheckStateOfCheckBox(ShowIntensityValues)
        PolarDiagram_ShowAngles = CheckStateOfCheckBox(ShowAngles)
        PolarDiagram_ShowInformationOfPlanes = CheckStateOfCheckBox(ShowInformationOfPlanes)
        PolarDiagram_ShowUnit = CheckStateOfCheckBox(ShowUnit)

        PolarDiagram_AnglesColor = AnglesColor_BTN.BackColor
        PolarDiagram_ValuesColor = ValuesColor_BTN.BackColor
        PolarDiagram_Values_BackGroundColor = Values_BackGroundColor.BackColor
        PolarDiagram_InformationsColor = InformationsColor_BTN.BackColor
        PolarDiagram_UnitInformation_Color = UnitInformation_Color.BackColor
        PolarDiagram_UnitInformation_BackgroundColor = UnitInformation_BackgroundColor.BackColor

        ' The fonts are read back from the text boxes where the font dialogs or the loader put
        ' them.
        PolarDiagram_AnglesFontType = AnglesFontFamily.Font
        PolarDiagram_InformationsFontType = InformationsFontFamily.Font
        PolarDiagram_ValuesFontType = ValuesFontFamily.Font
        PolarDiagram_UnitInformationFontType = UnitInformationFontFamily.Font
    End Sub
    ''' <summary>
    ''' Restores the default settings and then puts them on screen and stores them. Steps that fail
    ''' are reported through the message fields.
    ''' </summary>
    Public Sub Restore_BTN()
        Try


            ' Restore_PolarDiagram_Properties runs before anything reads the shared settings, so
            ' the reload below shows the restored values.
            Restore_PolarDiagram_Properties()
            Load_PolarDiagram_Properties_From_GlobalVariables()
            ' SaveAs_BTN reads the controls, so the controls must be refreshed first. Calling it
            ' before the reload would write the controls' previous values back over the restored
            ' ones. SaveAs_BTN catches its own exceptions and sets its own message, and the lines
            ' below then replace that message with the matching restore message.
            SaveAs_BTN()


            If EventMessageIndicator = -1 Then
                EventMessageText = GlobalLanguage.ERROR_MESSAGE_3
            Else
                EventMessageText = GlobalLanguage.OPERATION_MESSAGE_3
                EventMessageIndicator = 1
            End If
        Catch ex As Exception
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_3
            EventMessageIndicator = -1
        End Try

    End Sub ' The procedure restores default values.

    Private Sub DefaultColorOfC0_Click(sender As Object, e As EventArgs)
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then DefaultColorOfC0_180.BackColor = ColorDialogBox.Color
    End Sub ' The procedure changes color of curve.
    Private Sub DefaultColorOfC180_Click(sender As Object, e As EventArgs)
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then DefaultColorOfC90_270.BackColor = ColorDialogBox.Color
    End Sub ' The procedure changes color of curve.
    ''' <summary>
    ''' Every colour handler follows the same pattern. It opens the shared ColorDialogBox with
    ''' custom colours allowed and the Help button shown, and on OK copies the picked colour into
    ''' the clicked button's BackColor. On Cancel the button keeps its colour. Nothing reaches the
    ''' shared settings until a save method runs.
    ''' </summary>
    Private Sub DefaultColorOfDiagramLines_Click(sender As Object, e As EventArgs) Handles DefaultColorOfDiagramLines.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then DefaultColorOfDiagramLines.BackColor = ColorDialogBox.Color
    End Sub ' The procedure changes color of diagram.
    Private Sub Default_DiagramBackgroundColor_Click(sender As Object, e As EventArgs) Handles Default_DiagramBackgroundColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then Default_DiagramBackgroundColor.BackColor = ColorDialogBox.Color
    End Sub
    Private Sub Default_BackgroundColor_Click(sender As Object, e As EventArgs) Handles Default_BackgroundColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then Default_BackgroundColor.BackColor = ColorDialogBox.Color
    End Sub
    Private Sub InformationsColor_BTN_Click(sender As Object, e As EventArgs) Handles InformationsColor_BTN.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then InformationsColor_BTN.BackColor = ColorDialogBox.Color
    End Sub
    Private Sub ValuesColor_BTN_Click(sender As Object, e As EventArgs) Handles ValuesColor_BTN.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then ValuesColor_BTN.BackColor = ColorDialogBox.Color
    End Sub

    ''' <summary>
    ''' The one ColorDialogBox serves every button and its Color is never reset, so each dialog
    ''' opens on the colour last picked for any button, not on this button's current colour.
    ''' </summary>
    Private Sub AnglesColor_BTN_Click(sender As Object, e As EventArgs) Handles AnglesColor_BTN.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then AnglesColor_BTN.BackColor = ColorDialogBox.Color
    End Sub ' The procedure changes color of angles.

    Private Sub SubLinesColor_BTN_Click(sender As Object, e As EventArgs) Handles SubLinesColor_BTN.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then SubLinesColor_BTN.BackColor = ColorDialogBox.Color
    End Sub ' The procedure changes color.
    Private Sub DefaultColorOfC0_180_Click(sender As Object, e As EventArgs) Handles DefaultColorOfC0_180.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then DefaultColorOfC0_180.BackColor = ColorDialogBox.Color
    End Sub ' The procedure changes color.
    Private Sub DefaultColorOfC90_270_Click(sender As Object, e As EventArgs) Handles DefaultColorOfC90_270.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then DefaultColorOfC90_270.BackColor = ColorDialogBox.Color
    End Sub ' The procedure changes color.
    Private Sub DefaultColor_RotatedDiagram_Click(sender As Object, e As EventArgs) Handles DefaultColor_RotatedDiagram.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then DefaultColor_RotatedDiagram.BackColor = ColorDialogBox.Color
    End Sub ' The procedure changes color.

    Private Sub Default_BorderLineColor_Click(sender As Object, e As EventArgs) Handles Default_BorderLineColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then Default_BorderLineColor.BackColor = ColorDialogBox.Color
    End Sub
    Private Sub Values_BackGroundColor_Click(sender As Object, e As EventArgs) Handles Values_BackGroundColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then Values_BackGroundColor.BackColor = ColorDialogBox.Color
    End Sub
    Private Sub UnitInformation_Color_Click(sender As Object, e As EventArgs) Handles UnitInformation_Color.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then UnitInformation_Color.BackColor = ColorDialogBox.Color
    End Sub
    Private Sub UnitInformation_BackgroundColor_Click(sender As Object, e As EventArgs) Handles UnitInformation_BackgroundColor.Click
        ColorDialogBox.AllowFullOpen = True
        ColorDialogBox.ShowHelp = True
        If ColorDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then UnitInformation_BackgroundColor.BackColor = ColorDialogBox.Color
    End Sub

    ''' <summary>
    ''' The font handlers share one FontDialogBox. On OK the target text box takes the whole dialog
    ''' font and shows its family name. On Cancel the text box keeps its font. Because the dialog's
    ''' Font is never set from the text box, it opens on the last font picked for any field.
    ''' </summary>
    Private Sub SelectFontFamily_BTN_Click(sender As Object, e As EventArgs) Handles AnglesFontFamily_BTN.Click
        ' Only the OK result changes anything, so closing the dialog keeps the earlier font.
        If FontDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then
            AnglesFontFamily.Font = FontDialogBox.Font
            AnglesFontFamily.Text = FontDialogBox.Font.FontFamily.Name
        End If
    End Sub
    Private Sub InformationsFontFamily_BTN_Click(sender As Object, e As EventArgs) Handles InformationsFontFamily_BTN.Click
        If FontDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then
            InformationsFontFamily.Font = FontDialogBox.Font
            InformationsFontFamily.Text = FontDialogBox.Font.FontFamily.Name
        End If
    End Sub ' The procedure changes fonttype.

    Private Sub ValuesFontFamily_BTN_Click(sender As Object, e As EventArgs) Handles ValuesFontFamily_BTN.Click
        If FontDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then
            ValuesFontFamily.Font = FontDialogBox.Font
            ValuesFontFamily.Text = FontDialogBox.Font.FontFamily.Name
        End If
    End Sub ' The procedure changes fonttype. 
    Private Sub UnitInformationFontFamily_BTN_Click(sender As Object, e As EventArgs) Handles UnitInformationFontFamily_BTN.Click
        If FontDialogBox.ShowDialog = Windows.Forms.DialogResult.OK Then
            UnitInformationFontFamily.Font = FontDialogBox.Font
            UnitInformationFontFamily.Text = FontDialogBox.Font.FontFamily.Name
        End If
    End Sub ' The procedure changes fonttype. 

    Private Sub DefaultColorOfAnimtedPolarCurve_Click(sender As Object, e As EventArgs) Handles DefaultColor_RotatedDiagram.Click

    End Sub
End Class
