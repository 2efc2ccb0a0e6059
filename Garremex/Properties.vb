Imports libcore.GlobalFunctions
Imports libcore.GlobalVariables

''' <summary>
''' Keeps one instance of each settings panel for the life of the form and swaps them in and out of
''' Panel1. Every button handler dispatches on the text of the selected list item, so a Case label
''' acts only if it equals an item string exactly, including case.
''' </summary>
Public Class Properties
    ''' <summary>
    ''' The icon is loaded from a path relative to the working directory while the form is being
    ''' constructed, so a missing file throws before Load runs.
    ''' </summary>
    Private Form_Icon As New System.Drawing.Icon("img/32_x_32.ico")
    ''' <summary>
    ''' Each panel is created once, with the form. Edits made in one area stay in its control while
    ''' the user browses other areas, and Restore_All_Properties can reach every panel even if it
    ''' was never shown.
    ''' </summary>
    Private DefaultOptions_Control As New DefaultOptions_CTRL
    Private PolarDiagram_Control As New PolarDiagram_CTRL
    Private ZonalLumensTable_Control As New ZonalLumens_CTRL
    Private IntensityTable_Control As New IntensityTable_CTRL
    Private License_Control As New License_CTRL
    Private LCS_Diagram_Control As New LCS_Diagram_CTRL
    Private CU_Diagram_Control As New CU_Diagram_CTRL
    Private AnglesAndLumens_Control As New AnglesAndLumens_CTRL
    Private Comparation_Control As New Comparation_CTRL
    Private KeywordsManager_Control As New KeywordsManager_CTRL
    Private UpdateManager_Control As New UpdateManager_CTRL
    Private RoadwayIsolux_Control As New RoadwayIsoluxDiagram_CTRL
    ''' <summary>
    ''' Holds the panel currently hosted in Panel1. The selection handler removes this panel before
    ''' adding the next one, so at most one panel is hosted at a time through these handlers.
    ''' </summary>
    Private _LastControl_Type As Control
    ''' <summary>
    ''' Set by the caller before the form is shown, to choose the starting area. Load compares it
    ''' against exact strings, and a value that matches no case leaves Panel1 empty and the group
    ''' caption unchanged.
    ''' </summary>
    Private _PropertyType As String = ""
    ''' <summary>
    ''' Holds the image path for the close button. Load passes it and the minimize path straight to
    ''' Image.FromFile, so both must name existing image files before the form is shown, or Load
    ''' throws.
    ''' </summary>
    Private _ControlPanel_ClosePanel_Icon As String = ""
    Private _ControlPanel_MinimizePanel_Icon As String = ""
    ''' <summary>
    ''' Used only while the pointer is over ClosePanel. MouseLeave paints the header color back
    ''' rather than restoring any earlier color.
    ''' </summary>
    Private _ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Private _ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color
    Private _WindowForm_BorderColor As Color
    Private _WindowForm_HeaderColor As Color

    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
        Set(value As Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = value
        End Set
    End Property

    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNorm_Hover
        End Get
        Set(value As Color)
            _ControlPanel_BackgroundColor_MinMaxNorm_Hover = value
        End Set
    End Property

    Public Property ControlPanel_ClosePanel_Icon As String
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get
        Set(value As String)
            _ControlPanel_ClosePanel_Icon = value
        End Set
    End Property

    Public Property ControlPanel_MinimizePanel_Icon As String
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get
        Set(value As String)
            _ControlPanel_MinimizePanel_Icon = value
        End Set
    End Property

    Public Property WindowForm_BorderColor As Color
        Get
            Return _WindowForm_BorderColor
        End Get
        Set(value As Color)
            _WindowForm_BorderColor = value
        End Set
    End Property

    ''' <summary>
    ''' Applied to the caption strip in Load, and painted back onto the close and minimize panels
    ''' when the pointer leaves them, so those panels blend into the header when idle.
    ''' </summary>
    Public Property WindowForm_HeaderColor As Color
        Get
            Return _WindowForm_HeaderColor
        End Get
        Set(value As Color)
            _WindowForm_HeaderColor = value
        End Set
    End Property

    ''' <summary>
    ''' Load reads the backing field once. Changing this property after the form has loaded does not
    ''' switch the hosted panel.
    ''' </summary>
    Public Property Set_PropertyType As String
        Get
            Return _PropertyType
        End Get
        Set(value As String)
            _PropertyType = value
        End Set
    End Property

    ''' <summary>
    ''' Both Load and the selection handler write this after adding a panel, and the handler reads
    ''' it to know which panel to take out of Panel1.
    ''' </summary>
    Public Property Set_LastControl As Control
        Get
            Return _LastControl_Type
        End Get
        Set(value As Control)
            _LastControl_Type = value
        End Set
    End Property

    ''' <summary>
    ''' Load styles the borderless window first: header color, caption icons and one-pixel border
    ''' strips. It then hides the message label and hosts the starting panel.
    ''' </summary>
    Private Sub Properties_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pnlCaption.BackColor = WindowForm_HeaderColor
        ClosePanel.BackgroundImage = Image.FromFile(_ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(_ControlPanel_MinimizePanel_Icon)
        ' The border strips are sized from Me.Size, which at this point is the designer size. With
        ' no window frame that is 1057 by 758.
        create_window_borders()
        Me.Icon = Form_Icon
        ' Label1 stays hidden at start. The Save, Restore and Save as default handlers later hand
        ' it to a Control_MessagePanel as its target.
        Label1.Visible = False

        ' Each case sets the group caption, highlights the matching list item, hosts the panel and
        ' records it in Set_LastControl, so that the first change of selection removes it. The
        ' "Restore All" case takes no action, which leaves Panel1 empty.
        Select Case _PropertyType
            Case "Default options"
                grpProperties.Text = "Default options"
                PropertiesItems.SelectedItem = "Default options"
                Panel1.Controls.Add(DefaultOptions_Control)
                Set_LastControl = DefaultOptions_Control
            Case "Angles and lumens"
                grpProperties.Text = "Angles and lumens"
                PropertiesItems.SelectedItem = "Angles and lumens"
                Panel1.Controls.Add(AnglesAndLumens_Control)
                Set_LastControl = AnglesAndLumens_Control
            Case "CU diagram"
                grpProperties.Text = "CU diagram"
                PropertiesItems.SelectedItem = "CU diagram"
                Panel1.Controls.Add(CU_Diagram_Control)
                Set_LastControl = CU_Diagram_Control
            Case "LCS diagram"
                grpProperties.Text = "LCS diagram"
                PropertiesItems.SelectedItem = "LCS diagram"
                Panel1.Controls.Add(LCS_Diagram_Control)
                Set_LastControl = LCS_Diagram_Control
            Case "Polar diagram"
                grpProperties.Text = "Polar diagram"
                PropertiesItems.SelectedItem = "Polar diagram"
                Panel1.Controls.Add(PolarDiagram_Control)
                Set_LastControl = PolarDiagram_Control
            Case "Intensity table"
                grpProperties.Text = "Intensity table"
                PropertiesItems.SelectedItem = "Intensity table"
                Panel1.Controls.Add(IntensityTable_Control)
                Set_LastControl = IntensityTable_Control
            Case "License manager"
                grpProperties.Text = "License manager"
                PropertiesItems.SelectedItem = "License manager"
                Panel1.Controls.Add(License_Control)
                Set_LastControl = License_Control
            Case "Zonal lumens table"
                grpProperties.Text = "Zonal lumens table"
                PropertiesItems.SelectedItem = "Zonal lumens table"
                Panel1.Controls.Add(ZonalLumensTable_Control)
                Set_LastControl = ZonalLumensTable_Control
            Case "Comparation"
                grpProperties.Text = "Comparation"
                PropertiesItems.SelectedItem = "Comparation"
                Panel1.Controls.Add(Comparation_Control)
                Set_LastControl = Comparation_Control
            Case "Update manager"
                grpProperties.Text = "Update manager"
                PropertiesItems.SelectedItem = "Update manager"
                Panel1.Controls.Add(UpdateManager_Control)
                Set_LastControl = UpdateManager_Control
            Case "Roadway isolux"
                grpProperties.Text = "Roadway isolux"
                PropertiesItems.SelectedItem = "Roadway isolux"
                Panel1.Controls.Add(RoadwayIsolux_Control)
                Set_LastControl = RoadwayIsolux_Control
            Case "Keywords manager"
                grpProperties.Text = "Keywords Manager"
                PropertiesItems.SelectedItem = "Keywords manager"
                Panel1.Controls.Add(KeywordsManager_Control)
                Set_LastControl = KeywordsManager_Control
            Case "Restore All"
        End Select
    End Sub

    ''' <summary>
    ''' Asks once, then calls Restore_BTN on every panel except License_Control, in a fixed order.
    ''' On Yes or No it shows no message panel and leaves the hosted panel as it is. Panels that
    ''' were never displayed are reset too, because they exist from construction.
    ''' </summary>
    Private Sub Restore_All_Properties()
        Dim restoreAllMSG = MessageBox.Show("Are you sure to restore all default settings?", "Restore Properties", MessageBoxButtons.YesNo)
        If restoreAllMSG = DialogResult.Yes Then
            DefaultOptions_Control.Restore_BTN()
            KeywordsManager_Control.Restore_BTN()
            ZonalLumensTable_Control.Restore_BTN()
            PolarDiagram_Control.Restore_BTN()
            IntensityTable_Control.Restore_BTN()
            LCS_Diagram_Control.Restore_BTN()
            CU_Diagram_Control.Restore_BTN()
            AnglesAndLumens_Control.Restore_BTN()
            Comparation_Control.Restore_BTN()
            UpdateManager_Control.Restore_BTN()
            RoadwayIsolux_Control.Restore_BTN()
        End If
    End Sub

    ''' <summary>
    ''' Takes the group caption from the item text, takes the old panel out of Panel1, shows all
    ''' three action buttons again, and then lets the matching case host a panel and hide any
    ''' buttons that do not apply.
    ''' </summary>
    Sub PropertiesItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PropertiesItems.SelectedIndexChanged
        grpProperties.Text = PropertiesItems.SelectedItem.ToString
        ' Controls.Remove detaches the panel without disposing it, so its state survives and the
        ' same instance can be added again later.
        Panel1.Controls.Remove(Set_LastControl)
        ' Resetting visibility before the Select Case means a hide done for License manager or
        ' Update manager does not carry over. For example, going from License manager to Polar
        ' diagram brings back all three buttons.
        RestoreDefault_BTN.Visible = True
        Save_BTN.Visible = True
        SaveAsDefault_BTN.Visible = True
        Select Case PropertiesItems.SelectedItem.ToString
            Case "Default options"
                Panel1.Controls.Add(DefaultOptions_Control)
                Set_LastControl = DefaultOptions_Control
            Case "Keywords manager"
                Panel1.Controls.Add(KeywordsManager_Control)
                Set_LastControl = KeywordsManager_Control
            Case "Zonal lumens table"
                Panel1.Controls.Add(ZonalLumensTable_Control)
                Set_LastControl = ZonalLumensTable_Control
            Case "Polar diagram"
                Panel1.Controls.Add(PolarDiagram_Control)
                Set_LastControl = PolarDiagram_Control
            Case "Intensity table"
                Panel1.Controls.Add(IntensityTable_Control)
                Set_LastControl = IntensityTable_Control
            Case "License manager"
                Panel1.Controls.Add(License_Control)
                Set_LastControl = License_Control
                ' License manager gets none of the Save, Restore or Save as default actions from
                ' this form, so all three buttons are hidden while it is shown.
                RestoreDefault_BTN.Visible = False
                Save_BTN.Visible = False
                SaveAsDefault_BTN.Visible = False
            Case "LCS diagram"
                Panel1.Controls.Add(LCS_Diagram_Control)
                Set_LastControl = LCS_Diagram_Control
            Case "CU diagram"
                Panel1.Controls.Add(CU_Diagram_Control)
                Set_LastControl = CU_Diagram_Control
            Case "Angles and lumens"
                Panel1.Controls.Add(AnglesAndLumens_Control)
                Set_LastControl = AnglesAndLumens_Control
            Case "Comparation"
                Panel1.Controls.Add(Comparation_Control)
                Set_LastControl = Comparation_Control
            Case "Roadway isolux"
                Panel1.Controls.Add(RoadwayIsolux_Control)
                Set_LastControl = RoadwayIsolux_Control
            Case "Update manager"
                Panel1.Controls.Add(UpdateManager_Control)
                Set_LastControl = UpdateManager_Control
                ' Update manager keeps Restore and Save as default but loses Save.
                Save_BTN.Visible = False
            Case "Restore all"
                ' Nothing is added for this item, so Panel1 stays empty and Set_LastControl still
                ' points to the panel removed above. The next Remove then finds nothing to take
                ' out. Clicking this item again while it is already selected does not change the
                ' index, so the event does not fire and the prompt does not reappear until another
                ' item is picked first.
                Restore_All_Properties()
        End Select

    End Sub

    Private Sub Close_BTN_Click(sender As Object, e As EventArgs) Handles Close_BTN.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Calls the selected panel's Save_BTN, then copies that panel's EventMessageText and
    ''' EventMessageIndicator into a new Control_MessagePanel, binds it to Label1 and shows it.
    ''' </summary>
    Private Sub Save_BTN_Click(sender As Object, e As EventArgs) Handles Save_BTN.Click
        Dim MSGPANEL As New Control_MessagePanel
        ' The message properties are read after the panel's method runs, so they report the
        ' outcome of this call. Reading them before the call would show whatever the previous
        ' action left behind.
        Select Case PropertiesItems.SelectedItem.ToString
            Case "Default options"
                DefaultOptions_Control.Save_BTN()
                MSGPANEL.Message = DefaultOptions_Control.EventMessageText
                MSGPANEL.MessageIndicator = DefaultOptions_Control.EventMessageIndicator
            Case "Keywords manager"
                KeywordsManager_Control.Save_BTN()
                MSGPANEL.Message = KeywordsManager_Control.EventMessageText
                MSGPANEL.MessageIndicator = KeywordsManager_Control.EventMessageIndicator
            Case "Update manager"
                UpdateManager_Control.Save_BTN()
                MSGPANEL.Message = UpdateManager_Control.EventMessageText
                MSGPANEL.MessageIndicator = UpdateManager_Control.EventMessageIndicator
            Case "Zonal lumens table"
                ZonalLumensTable_Control.Save_BTN()
                MSGPANEL.Message = ZonalLumensTable_Control.EventMessageText
                MSGPANEL.MessageIndicator = ZonalLumensTable_Control.EventMessageIndicator
            Case "Polar diagram"
                PolarDiagram_Control.Save_BTN()
                MSGPANEL.Message = PolarDiagram_Control.EventMessageText
                MSGPANEL.MessageIndicator = PolarDiagram_Control.EventMessageIndicator
            Case "Intensity table"
                IntensityTable_Control.Save_BTN()
                MSGPANEL.Message = IntensityTable_Control.EventMessageText
                MSGPANEL.MessageIndicator = IntensityTable_Control.EventMessageIndicator
            Case "License"
            Case "LCS diagram"
                LCS_Diagram_Control.Save_BTN()
                MSGPANEL.Message = LCS_Diagram_Control.EventMessageText
                MSGPANEL.MessageIndicator = LCS_Diagram_Control.EventMessageIndicator
            Case "CU diagram"
                CU_Diagram_Control.Save_BTN()
                MSGPANEL.Message = CU_Diagram_Control.EventMessageText
                MSGPANEL.MessageIndicator = CU_Diagram_Control.EventMessageIndicator
            Case "Angles and lumens"
                AnglesAndLumens_Control.Save_BTN()
                MSGPANEL.Message = AnglesAndLumens_Control.EventMessageText
                MSGPANEL.MessageIndicator = AnglesAndLumens_Control.EventMessageIndicator
            Case "Roadway isolux"
                RoadwayIsolux_Control.Save_BTN()
                MSGPANEL.Message = RoadwayIsolux_Control.EventMessageText
                MSGPANEL.MessageIndicator = RoadwayIsolux_Control.EventMessageIndicator
            Case "Comparation"
                Comparation_Control.Save_BTN()
                MSGPANEL.Message = Comparation_Control.EventMessageText
                MSGPANEL.MessageIndicator = Comparation_Control.EventMessageIndicator
            Case "Restore all"
        End Select
        ' Binding and Show run for every item, including items whose case sets no message.
        MSGPANEL.MessagePanelName = Label1
        MSGPANEL.Show()
    End Sub

    ''' <summary>
    ''' The prompt names the selected item, for example "Are you sure to restore Polar diagram
    ''' settings?". On No, no panel is reset and no message panel is created or shown.
    ''' </summary>
    Private Sub RestoreDefault_BTN_Click(sender As Object, e As EventArgs) Handles RestoreDefault_BTN.Click
        Dim MSGPANEL As New Control_MessagePanel
        Dim resetSingleMSG = MessageBox.Show("Are you sure to restore " & PropertiesItems.SelectedItem.ToString & " settings?", "Restore Properties", MessageBoxButtons.YesNo)
        If resetSingleMSG = DialogResult.Yes Then
            ' As in the Save handler, each case runs the panel's Restore_BTN before reading its
            ' message text and indicator.
            Select Case PropertiesItems.SelectedItem.ToString
                Case "Default options"
                    DefaultOptions_Control.Restore_BTN()
                    MSGPANEL.Message = DefaultOptions_Control.EventMessageText
                    MSGPANEL.MessageIndicator = DefaultOptions_Control.EventMessageIndicator
                Case "Keywords manager"
                    KeywordsManager_Control.Restore_BTN()
                    MSGPANEL.Message = KeywordsManager_Control.EventMessageText
                    MSGPANEL.MessageIndicator = KeywordsManager_Control.EventMessageIndicator
                Case "Update manager"
                    UpdateManager_Control.Restore_BTN()
                    MSGPANEL.Message = UpdateManager_Control.EventMessageText
                    MSGPANEL.MessageIndicator = UpdateManager_Control.EventMessageIndicator
                Case "Zonal lumens table"
                    ZonalLumensTable_Control.Restore_BTN()
                    MSGPANEL.Message = ZonalLumensTable_Control.EventMessageText
                    MSGPANEL.MessageIndicator = ZonalLumensTable_Control.EventMessageIndicator
                Case "Polar diagram"
                    PolarDiagram_Control.Restore_BTN()
                    MSGPANEL.Message = PolarDiagram_Control.EventMessageText
                    MSGPANEL.MessageIndicator = PolarDiagram_Control.EventMessageIndicator
                Case "Intensity table"
                    IntensityTable_Control.Restore_BTN()
                    MSGPANEL.Message = IntensityTable_Control.EventMessageText
                    MSGPANEL.MessageIndicator = IntensityTable_Control.EventMessageIndicator
                Case "LCS diagram"
                    LCS_Diagram_Control.Restore_BTN()
                    MSGPANEL.Message = LCS_Diagram_Control.EventMessageText
                    MSGPANEL.MessageIndicator = LCS_Diagram_Control.EventMessageIndicator
                Case "CU diagram"
                    CU_Diagram_Control.Restore_BTN()
                    MSGPANEL.Message = CU_Diagram_Control.EventMessageText
                    MSGPANEL.MessageIndicator = CU_Diagram_Control.EventMessageIndicator
                Case "Angles and lumens"
                    AnglesAndLumens_Control.Restore_BTN()
                    MSGPANEL.Message = AnglesAndLumens_Control.EventMessageText
                    MSGPANEL.MessageIndicator = AnglesAndLumens_Control.EventMessageIndicator
                Case "Comparation"
                    Comparation_Control.Restore_BTN()
                    MSGPANEL.Message = Comparation_Control.EventMessageText
                    MSGPANEL.MessageIndicator = Comparation_Control.EventMessageIndicator
                Case "Roadway isolux"
                    RoadwayIsolux_Control.Restore_BTN()
                    MSGPANEL.Message = RoadwayIsolux_Control.EventMessageText
                    MSGPANEL.MessageIndicator = RoadwayIsolux_Control.EventMessageIndicator
            End Select
            ' The message panel is bound and shown only inside the Yes branch, after the matching
            ' panel has been restored.
            MSGPANEL.MessagePanelName = Label1
            MSGPANEL.Show()
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as Save: dispatch on the item text, run the panel's action, read
    ''' the message afterwards, then bind the message panel to Label1 and show it.
    ''' </summary>
    Private Sub SaveAs_Default_Click(sender As Object, e As EventArgs) Handles SaveAsDefault_BTN.Click
        Dim MSGPANEL As New Control_MessagePanel
        Select Case PropertiesItems.SelectedItem.ToString
            Case "Default options"
                DefaultOptions_Control.SaveAs_BTN()
                MSGPANEL.Message = DefaultOptions_Control.EventMessageText
                MSGPANEL.MessageIndicator = DefaultOptions_Control.EventMessageIndicator
            Case "Keywords manager"
                KeywordsManager_Control.SaveAs_BTN()
                MSGPANEL.Message = KeywordsManager_Control.EventMessageText
                MSGPANEL.MessageIndicator = KeywordsManager_Control.EventMessageIndicator
            Case "Update manager"
                UpdateManager_Control.SaveAs_BTN()
                MSGPANEL.Message = UpdateManager_Control.EventMessageText
                MSGPANEL.MessageIndicator = UpdateManager_Control.EventMessageIndicator
            Case "Zonal lumens table"
                ZonalLumensTable_Control.SaveAs_BTN()
                MSGPANEL.Message = ZonalLumensTable_Control.EventMessageText
                MSGPANEL.MessageIndicator = ZonalLumensTable_Control.EventMessageIndicator
            Case "Polar diagram"
                PolarDiagram_Control.SaveAs_BTN()
                MSGPANEL.Message = PolarDiagram_Control.EventMessageText
                MSGPANEL.MessageIndicator = PolarDiagram_Control.EventMessageIndicator
            Case "Intensity table"
                IntensityTable_Control.SaveAs_BTN()
                MSGPANEL.Message = IntensityTable_Control.EventMessageText
                MSGPANEL.MessageIndicator = IntensityTable_Control.EventMessageIndicator
            Case "License"
            Case "LCS diagram"
                LCS_Diagram_Control.SaveAs_BTN()
                MSGPANEL.Message = LCS_Diagram_Control.EventMessageText
                MSGPANEL.MessageIndicator = LCS_Diagram_Control.EventMessageIndicator
            Case "CU diagram"
                CU_Diagram_Control.SaveAs_BTN()
                MSGPANEL.Message = CU_Diagram_Control.EventMessageText
                MSGPANEL.MessageIndicator = CU_Diagram_Control.EventMessageIndicator
            Case "Angles and lumens"
                AnglesAndLumens_Control.SaveAs_BTN()
                MSGPANEL.Message = AnglesAndLumens_Control.EventMessageText
                MSGPANEL.MessageIndicator = AnglesAndLumens_Control.EventMessageIndicator
            Case "Roadway isolux"
                RoadwayIsolux_Control.SaveAs_BTN()
                MSGPANEL.Message = RoadwayIsolux_Control.EventMessageText
                MSGPANEL.MessageIndicator = RoadwayIsolux_Control.EventMessageIndicator
            Case "Comparation"
                Comparation_Control.SaveAs_BTN()
                MSGPANEL.Message = Comparation_Control.EventMessageText
                MSGPANEL.MessageIndicator = Comparation_Control.EventMessageIndicator
            Case "Restore all"
        End Select
        MSGPANEL.MessagePanelName = Label1
        MSGPANEL.Show()
    End Sub

    ''' <summary>
    ''' The form has FormBorderStyle None, so no frame is drawn. These four one-pixel panels draw
    ''' one along the edges, and the anchors keep each strip on its edge if the form's size changes.
    ''' With a size of 1057 by 758, the bottom strip sits at (0, 757) and is 1057 wide, and the
    ''' right strip sits at (1056, 0) and is 758 tall.
    ''' </summary>
    Private Sub create_window_borders()
        Dim borderPanel_Top As New Panel
        Dim borderPanel_Bottom As New Panel
        Dim borderPanel_Left As New Panel
        Dim borderPanel_Right As New Panel

        'Set bottom border
        borderPanel_Bottom.Size = New Size(Me.Size.Width, 1)
        borderPanel_Bottom.Location = New Point(0, Me.Size.Height - 1)
        borderPanel_Bottom.BackColor = WindowBorderColor
        borderPanel_Bottom.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(borderPanel_Bottom)
        ' Controls.Add puts a new control at the back of the z-order. Without BringToFront,
        ' controls such as pnlCaption, which starts at (0, 0), would cover the strips; the top
        ' strip, for instance, would be hidden under the caption.
        borderPanel_Bottom.BringToFront()

        'Set Top Border
        borderPanel_Top.Size = New Size(Me.Size.Width, 1)
        borderPanel_Top.Location = New Point(0, 0)
        borderPanel_Top.BackColor = WindowBorderColor
        borderPanel_Top.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(borderPanel_Top)
        borderPanel_Top.BringToFront()

        'Set Left Border
        borderPanel_Left.Size = New Size(1, Me.Size.Height)
        borderPanel_Left.Location = New Point(0, 0)
        borderPanel_Left.BackColor = WindowBorderColor
        borderPanel_Left.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(borderPanel_Left)
        borderPanel_Left.BringToFront()

        'Set right border
        borderPanel_Right.Size = New Size(1, Me.Size.Height)
        borderPanel_Right.Location = New Point(Me.Size.Width - 1, 0)
        borderPanel_Right.BackColor = WindowBorderColor
        borderPanel_Right.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(borderPanel_Right)
        borderPanel_Right.BringToFront()
    End Sub

    ''' <summary>
    ''' Width in pixels of the zone along each edge in which Form1_MouseMove classifies the pointer
    ''' as being on that side.
    ''' </summary>
    Private Const BorderWidth As Integer = 6

    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' The setter always resets the cursor to the default arrow, so every classification, including
    ''' None, leaves the arrow showing.
    ''' </summary>
    Public Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            _resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
    End Property

    ''' <summary>
    ''' ClosePanel has no designer background color, so these handlers supply the hover color on
    ''' entry and the header color on exit.
    ''' </summary>
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles ClosePanel.MouseEnter
        ClosePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles ClosePanel.MouseLeave
        ClosePanel.BackColor = WindowForm_HeaderColor
    End Sub

    ''' <summary>
    ''' Has the same effect as the Close button: Close raises the normal closing events.
    ''' </summary>
    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles ClosePanel.Click
        Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNorm_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    ''' <summary>
    ''' Minimizing is done here because the borderless form has no system minimize button.
    ''' </summary>
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' WM_NCLBUTTONDOWN reports a left-button press in the non-client area, and passing HTCAPTION
    ''' as wParam tells Windows the press landed on the title bar, so Windows runs its own
    ''' window-move loop.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTBORDER As Integer = &H12
    Private Const HTBOTTOM As Integer = &HF
    Private Const HTCAPTION As Integer = &H2
    Private Const HTLEFT As Integer = &HA
    Private Const HTRIGHT As Integer = &HB
    Private Const HTTOP As Integer = &HC

    ''' <summary>
    ''' These are Win32 bindings that MoveForm uses to hand a caption drag over to the window
    ''' manager.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer


    ''' <summary>
    ''' The mouse-down gives mouse capture to pnlCaption, so capture is released first to let
    ''' Windows track the drag. SendMessage returns only after the move loop ends, when the button
    ''' is released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown
        ' Drags start only with the left button, and not while the window is maximized.
        If e.Button = MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' The form's MouseMove does not fire while the pointer is over a child control, so the caption
    ''' resets the zone to None itself.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' The checks run in the order Left, Right, Top, Bottom, so a corner resolves to a side. For
    ''' example, a pointer at (2, 3) gives Left, not Top. With a width of 1057, any X above 1051
    ''' gives Right. The event fires only where no child control or border strip covers the form.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If e.Location.X < BorderWidth Then
            resizeDir = ResizeDirection.Left
        ElseIf (e.Location.X > Me.Width - BorderWidth) Then
            resizeDir = ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.Top
        ElseIf e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If
    End Sub

    Private Sub Properties_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If ClosePanel.BackgroundImage IsNot Nothing Then ClosePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
