Imports System.Runtime.InteropServices

''' <summary>
''' Borderless window logic for the glare table form. The caption panel drags the window, two panels
''' act as minimize and close buttons, and 1-pixel panels draw the outline. The colour and icon
''' properties must be set before the form loads, because Load reads them.
''' </summary>
Public Class UGR_FORM
    ' Window outlines and animations

    Private Form_Icon As Icon = New Icon("img/32_x_32.ico")
    ''' <summary>
    ''' Hover colours are applied on MouseEnter. MouseLeave always restores WindowForm_HeaderColor,
    ''' so the buttons blend back into the caption bar.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
    ''' <summary>
    ''' Icon file paths are passed to Image.FromFile in Load, so a path that cannot be opened makes
    ''' Load throw.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color

    ''' <summary>
    ''' Width in pixels of the edge band that Form1_MouseMove treats as a resize zone.
    ''' </summary>
    Private Const BorderWidth As Integer = 6
    Private _resizeDir As ResizeDirection = ResizeDirection.None

    Public Enum ResizeDirection
        None
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

#Region "Windows aero snap features"

    ''' <summary>
    ''' Sending this non-client button-down message with HTCAPTION makes Windows treat a drag inside
    ''' the client area as a drag on the title bar.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1

    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    ''' <summary>
    ''' Frees the mouse capture that the clicked control holds, so the system's move loop can take
    ''' the mouse instead.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(hWnd As IntPtr, Msg As Integer, wParam As Integer, lParam As Integer) As Integer
    End Function

#End Region
    ''' <summary>
    ''' The setter always resets the cursor to Default, whatever direction is assigned.
    ''' </summary>
    Public Property resizeDir As ResizeDirection

        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value
            Cursor = Cursors.Default
        End Set
    End Property

    ' Control Panel Operation buttons animations
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ' Window moving function
    Private Sub MoveForm()
        ' Capture must be released before the message is sent. Windows then runs its own move
        ' loop, which also provides snapping.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' A maximized window is never dragged. `And` evaluates both sides, which is harmless here.
        If e.Button = MouseButtons.Left And (Not (Me.WindowState = FormWindowState.Maximized)) Then

            MoveForm()

        End If

    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' Horizontal edges are checked before vertical ones, so a corner resolves to Left or Right.
    ''' For example, at (2,3) the result is Left. With Width 1015, an X above 1009 gives Right.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If e.Location.X < BorderWidth Then
            resizeDir = ResizeDirection.Left
        ElseIf e.Location.X > Width - BorderWidth Then
            resizeDir = ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.Top
        ElseIf e.Location.Y > Height - BorderWidth Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If
    End Sub


    Private Sub UGR_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets the size that Load applies over the designer's ClientSize. This must run before
        ' set_window_borders, which sizes the lines from the current Size.
        Me.Width = 1015
        Me.Height = 680
        pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)

        Call set_window_borders()

        Me.Icon = Form_Icon
    End Sub


    Private Sub set_window_borders()
        ' Four 1-pixel panels trace the outline. Their anchors stretch them with the form, and
        ' BringToFront keeps them above the caption panel and the other controls.
        Dim hline_upper As New Panel
        Dim hline_lower As New Panel
        Dim vline_right As New Panel
        Dim vline_left As New Panel

        ' Lower horizontal lines
        hline_lower.Size = New Size(Size.Width, 1)
        ' Places the line on the last pixel row. For example, Height 680 gives y = 679.
        hline_lower.Location = New Point(0, Size.Height - 1)
        hline_lower.BackColor = WindowForm_BorderColor
        hline_lower.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        Me.Controls.Add(hline_lower)
        hline_lower.BringToFront()

        ' Upper Horizontal lines
        hline_upper.Size = New Size(Size.Width, 1)
        hline_upper.Location = New Point(0, 0)
        hline_upper.BackColor = WindowForm_BorderColor
        hline_upper.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        Me.Controls.Add(hline_upper)
        hline_upper.BringToFront()

        ' Left vertical lines
        vline_left.Size = New Size(1, Size.Height)
        vline_left.Location = New Point(0, 0)
        vline_left.BackColor = WindowForm_BorderColor
        vline_left.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top Or AnchorStyles.Left
        Me.Controls.Add(vline_left)
        vline_left.BringToFront()

        ' Right vertical lines
        vline_right.Size = New Size(1, Size.Height)
        vline_right.Location = New Point(Size.Width - 1, 0)
        vline_right.BackColor = WindowForm_BorderColor
        vline_right.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top Or AnchorStyles.Right
        Me.Controls.Add(vline_right)
        vline_right.BringToFront()

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbx_std_parameters.SelectedIndexChanged
        ' The label texts are fixed per standard. Their SHR values match spacing divided by
        ' height: 0.50/2.00 = 0.25 and 2.00/2.00 = 1.00.
        Select Case cbx_std_parameters.SelectedItem.ToString
            Case "CIE 117-1995"

                lbl_std_mountingHeight.Text = "Mounting height above the eye level: 2.00 m"
                lbl_std_scaling.Text = "Scaling between luminaires: 0.50 m"
                lbl_std_SHR.Text = "Spacing to height ratio (SHR): 0.25"

            Case "CIE 190:2010"
                lbl_std_mountingHeight.Text = "Mounting height above the eye level: 2.00 m"
                lbl_std_scaling.Text = "Scaling between luminaires: 2.00 m"
                lbl_std_SHR.Text = "Spacing to height ratio (SHR): 1.00"

        End Select
    End Sub

    Private Sub btn_user_reCalculate_Click(sender As Object, e As EventArgs) Handles btn_user_reCalculate.Click
        ' Decimal division, rounded to two places. Math.Round rounds midpoints to even. For
        ' example, 1.234 / 3.000 = 0.41133, which rounds to 0.41. The designer gives both inputs a
        ' positive Minimum, so the divisor is never zero.
        Dim user_SHR As Double = Math.Round((nud_user_scaling.Value / nud_user_mountingHeight.Value), 2)
        ' ToString uses the current culture, so the decimal separator can appear as a comma.
        lbl_user_SHR.Text = "Spacing to height ratio (SHR): " + user_SHR.ToString
    End Sub

    Private Sub UGR_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
