Imports System.Runtime.InteropServices

''' <summary>
''' Lamp data dialog for EULUMDAT files. The caller fills LampInformations, ABS_TOTALFLUX,
''' Is_Photometry_Relative and nud_ConversionFactor before Show; Load then builds one tab page per
''' lamp set. The caller reads the edited values back from the tab pages by control name when
''' Save_BTN is clicked, so the names built here (nudNumberOfLamp{n}, tbxTypeOfLamp{n},
''' nudLumFluxOfLamp{n}, tbxCCTOfLamp{n}, tbxCRIOfLamp{n}, nudPowerOfLamp{n}, with n = tab index + 1)
''' are part of that contract.
''' </summary>
Partial Public Class LampManager_FORM_LDT

    ''' <summary>
    ''' Win32 imports used by MoveForm to let the system drag the borderless window.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" (
    ByVal hWnd As IntPtr, ByVal Msg As Integer,
    ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Loaded when the form is constructed, from a path relative to the process's working
    ''' directory, so a missing file makes construction fail before Load runs.
    ''' </summary>
    Dim Form_Icon As Drawing.Icon = New Drawing.Icon("img/32_x_32.ico")

    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTCAPTION As Integer = 2

#Region "lamp data"
    ''' <summary>
    ''' Total luminaire flux of the loaded file. In absolute photometry it is shown as the flux of
    ''' the first lamp set, which cannot be edited there.
    ''' </summary>
    Public Property ABS_TOTALFLUX As Double

    ''' <summary>
    ''' True when the file gives its lamp flux per lamp (relative photometry); False when the lamp
    ''' count is -1 (absolute photometry). Load sets cbx_AbsolutePhotometry to the opposite.
    ''' </summary>
    Public Property Is_Photometry_Relative As Boolean

    ''' <summary>
    ''' One row per lamp set, as GlobalVariables.LDT_LampInformations holds it: number of lamps,
    ''' type, luminous flux, colour temperature, colour rendering index and wattage, all as text.
    ''' </summary>
    Public Property LampInformations As String(,)
#End Region

#Region "color and icon settings"
    ''' <summary>
    ''' Hover colours for the two caption buttons. On mouse leave, each button goes back to
    ''' WindowForm_HeaderColor.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color

    ''' <summary>
    ''' Image file paths that Load passes to Image.FromFile, so they must be set before Show.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""

    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color

    ''' <summary>
    ''' Applies the caller's colours and icons, builds the lamp-set tab pages and sets the
    ''' photometry check box from Is_Photometry_Relative. The tab pages are built before the check
    ''' box is set, because its state locks controls of the first page.
    ''' </summary>
    Private Sub LampManager_FORM_LDT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_MinimizePanel_Icon)

        set_window_borders()
        Me.Icon = Form_Icon
        ' The status label stays hidden until the caller's message panel shows it.
        InformationLabel.Visible = False

        build_lamp_tab_pages()
        cbx_AbsolutePhotometry.Checked = Not Is_Photometry_Relative
        set_photometry_state()
    End Sub

    ''' <summary>
    ''' Builds four 1-pixel panels on the form's edges; their anchors keep them on the edges.
    ''' </summary>
    Private Sub set_window_borders()
        Dim TopBorderPanel As New Panel With {.Size = New Size(Me.Size.Width, 1), .Location = New Point(0, 0),
            .BackColor = WindowForm_BorderColor, .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top}
        Dim BottomBorderPanel As New Panel With {.Size = New Size(Me.Size.Width, 1), .Location = New Point(0, Me.Size.Height - 1),
            .BackColor = WindowForm_BorderColor, .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom}
        Dim LeftBorderPanel As New Panel With {.Size = New Size(1, Me.Size.Height), .Location = New Point(0, 0),
            .BackColor = WindowForm_BorderColor, .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom}
        Dim RightBorderPanel As New Panel With {.Size = New Size(1, Me.Size.Height), .Location = New Point(Me.Size.Width - 1, 0),
            .BackColor = WindowForm_BorderColor, .Anchor = AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom}

        ' BringToFront keeps each line above children that reach the edge, such as pnlCaption.
        For Each border As Panel In {TopBorderPanel, BottomBorderPanel, LeftBorderPanel, RightBorderPanel}
            Me.Controls.Add(border)
            border.BringToFront()
        Next
    End Sub
#End Region

#Region "lamp set tab pages"
    ''' <summary>
    ''' Adds one tab page per row of LampInformations. Each page holds its six input controls
    ''' directly (not in a container), because the caller finds them with
    ''' TabPages(i).Controls(name), which does not search nested controls. Row 0 gives
    ''' "Lamp set 1" with nudNumberOfLamp1 … nudPowerOfLamp1.
    ''' </summary>
    Private Sub build_lamp_tab_pages()
        TabControl1.TabPages.Clear()

        For i = 0 To LampInformations.GetLength(0) - 1
            Dim n As String = (i + 1).ToString
            Dim page As New TabPage("Lamp set " & n) With {.Name = "tpLampSet" & n, .UseVisualStyleBackColor = True}

            Dim NumberOfLamp As New NumericUpDown With {.Name = "nudNumberOfLamp" & n, .Minimum = 1, .Maximum = 100000}
            NumberOfLamp.Value = to_nud_value(NumberOfLamp, Val(LampInformations(i, 0)))
            Dim TypeOfLamp As New TextBox With {.Name = "tbxTypeOfLamp" & n, .Text = LampInformations(i, 1)}
            Dim LumFluxOfLamp As New NumericUpDown With {.Name = "nudLumFluxOfLamp" & n, .DecimalPlaces = 1, .Maximum = 2000000000}
            LumFluxOfLamp.Value = to_nud_value(LumFluxOfLamp, Val(LampInformations(i, 2)))
            Dim CCTOfLamp As New TextBox With {.Name = "tbxCCTOfLamp" & n, .Text = LampInformations(i, 3)}
            Dim CRIOfLamp As New TextBox With {.Name = "tbxCRIOfLamp" & n, .Text = LampInformations(i, 4)}
            Dim PowerOfLamp As New NumericUpDown With {.Name = "nudPowerOfLamp" & n, .DecimalPlaces = 2, .Maximum = 200000000}
            PowerOfLamp.Value = to_nud_value(PowerOfLamp, Val(LampInformations(i, 5)))

            add_lamp_row(page, 0, "Number of lamps", NumberOfLamp)
            add_lamp_row(page, 1, "Type of lamps", TypeOfLamp)
            add_lamp_row(page, 2, "Luminous flux [lm]", LumFluxOfLamp)
            add_lamp_row(page, 3, "Colour temperature", CCTOfLamp)
            add_lamp_row(page, 4, "Colour rendering index", CRIOfLamp)
            add_lamp_row(page, 5, "Wattage incl. ballast [W]", PowerOfLamp)

            ' The form was scaled from the designer's 9 x 20 font units to the screen font before
            ' Load, so the rows placed in those units above are scaled the same way.
            page.Scale(New SizeF(CurrentAutoScaleDimensions.Width / 9.0F, CurrentAutoScaleDimensions.Height / 20.0F))
            TabControl1.TabPages.Add(page)
        Next
    End Sub

    ''' <summary>
    ''' Places a caption label and its input control on line <paramref name="row"/> of a tab page.
    ''' </summary>
    Private Shared Sub add_lamp_row(page As TabPage, row As Integer, caption As String, input As Control)
        page.Controls.Add(New Label With {.Text = caption, .AutoSize = True, .Location = New Point(20, 22 + row * 34)})
        input.Location = New Point(300, 18 + row * 34)
        input.Size = New Size(220, 26)
        page.Controls.Add(input)
    End Sub

    ''' <summary>
    ''' Keeps a file value inside the control's range, so a lamp count of -1 (absolute photometry)
    ''' shows as 1.
    ''' </summary>
    Private Shared Function to_nud_value(nud As NumericUpDown, value As Double) As Decimal
        Return Math.Min(nud.Maximum, Math.Max(nud.Minimum, CDec(value)))
    End Function

    ''' <summary>
    ''' In absolute photometry the caller saves a lamp count of -1 and ABS_TotalFlux for the first
    ''' lamp set, so those two controls of the first page are locked and the flux shows
    ''' ABS_TOTALFLUX. In relative photometry both are editable.
    ''' </summary>
    Private Sub set_photometry_state()
        If TabControl1.TabCount = 0 Then Exit Sub

        Dim NumberOfLamp As NumericUpDown = TabControl1.TabPages(0).Controls("nudNumberOfLamp1")
        Dim LumFluxOfLamp As NumericUpDown = TabControl1.TabPages(0).Controls("nudLumFluxOfLamp1")

        NumberOfLamp.Enabled = Not cbx_AbsolutePhotometry.Checked
        LumFluxOfLamp.Enabled = Not cbx_AbsolutePhotometry.Checked
        If cbx_AbsolutePhotometry.Checked Then
            LumFluxOfLamp.Value = to_nud_value(LumFluxOfLamp, ABS_TOTALFLUX)
        End If
    End Sub

    Private Sub cbx_AbsolutePhotometry_CheckedChanged(sender As Object, e As EventArgs) Handles cbx_AbsolutePhotometry.CheckedChanged
        set_photometry_state()
    End Sub
#End Region

#Region "control panel control"

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    ''' <summary>
    ''' The caller wires only Save_BTN, so closing is handled here.
    ''' </summary>
    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNorm_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' A left press on the caption or title hands the drag to the system, as on a real title bar.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        If e.Button = MouseButtons.Left Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub

#End Region

    Private Sub LampManager_FORM_LDT_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
