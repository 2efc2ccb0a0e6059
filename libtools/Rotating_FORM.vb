Public Class Rotating_FORM
    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum
    ''' <summary>
    ''' Native calls used by MoveForm to hand a mouse drag over to Windows.
    ''' </summary>
    Declare Auto Function ReleaseCapture Lib "user32.dll" () As Boolean
    Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = &H12
    Const HTBOTTOM As Integer = &HF
    Const HTCAPTION As Integer = &H2
    Const HTLEFT As Integer = &HA
    Const HTRIGHT As Integer = &HB
    Const HTTOP As Integer = &HC
    ''' <summary>
    ''' Loaded when the form is constructed, from a path relative to the process's current
    ''' directory; if the file is missing, the Icon constructor throws and the form is never
    ''' created.
    ''' </summary>
    Private Form_Icon As New Icon("img/32_x_32.ico")
    ''' <summary>
    ''' The hover colors and header color are read only by the handlers below. The caller must set
    ''' them before the form is shown, because Load paints the caption with the header color and
    ''' MouseLeave restores the same color to the panels.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
    ''' <summary>
    ''' These icon paths default to empty, so the caller must point them at existing image files
    ''' before the form loads; Bitmap.FromFile in Rotating_Load throws otherwise.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = Me.ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub
    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = Me.WindowForm_HeaderColor
    End Sub
    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub
    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = Me.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub
    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = Me.WindowForm_HeaderColor
    End Sub
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' ReleaseCapture first frees the mouse capture that the caption took on mouse-down. Posting a
    ''' non-client left-button-down with the caption hit-test code then makes Windows run its own
    ''' window-move loop, so the borderless form drags like a normal title bar.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, &HA1, &H2, 0)
    End Sub
    Private Sub pnlCaption_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' Only a left press starts a drag, and a maximized window is never moved.
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            Call MoveForm()
        End If
    End Sub
    ''' <summary>
    ''' Width in pixels of the edge band that Form1_MouseMove tests against.
    ''' </summary>
    Private Const BorderWidth As Integer = 6
    Private _resizeDir As ResizeDirection = ResizeDirection.None

    Public Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            _resizeDir = value
            ' Every assignment, including the same value again, resets the cursor to the default
            ' arrow.
            Me.Cursor = Cursors.Default
        End Set
    End Property

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        Me.resizeDir = ResizeDirection.None
    End Sub
    ''' <summary>
    ''' This fires only while the pointer is over the form's own surface, not over child controls. X
    ''' is tested before Y, so a corner resolves to Left or Right. For example, with the form 644
    ''' wide, X = 640 is more than 644 − 6 = 638, so the result is Right.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If e.Location.X < BorderWidth Then
            Me.resizeDir = ResizeDirection.Left
        ElseIf e.Location.X > Me.Width - BorderWidth Then
            Me.resizeDir = ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then
            Me.resizeDir = ResizeDirection.Top
        ElseIf e.Location.Y > Me.Height - BorderWidth Then
            Me.resizeDir = ResizeDirection.Bottom
        Else
            Me.resizeDir = ResizeDirection.None
        End If
    End Sub
    Private Sub Rotating_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pnlCaption.BackColor = Me.WindowForm_HeaderColor
        ' Both images load from the caller-supplied paths each time Load runs.
        closePanel.BackgroundImage = Bitmap.FromFile(Me.ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Bitmap.FromFile(Me.ControlPanel_MinimizePanel_Icon)
        Call Me.set_window_borders()
        Me.Icon = Me.Form_Icon
    End Sub
    ''' <summary>
    ''' Four 1-pixel panels are sized from the form's size at load time. Anchoring keeps them along
    ''' their edges as the form's size changes, and BringToFront draws them above the caption panel
    ''' and the other controls.
    ''' </summary>
    Private Sub set_window_borders()
        Dim top_border As New Panel
        Dim bottom_border As New Panel
        Dim left_border As New Panel
        Dim right_border As New Panel

        bottom_border.Size = New Size(Me.Size.Width, 1)
        bottom_border.Location = New Point(0, Me.Size.Height - 1)
        bottom_border.BackColor = Me.WindowForm_BorderColor
        bottom_border.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(bottom_border)
        bottom_border.BringToFront()

        top_border.Size = New Size(Me.Size.Width, 1)
        top_border.Location = New Point(0, 0)
        top_border.BackColor = Me.WindowForm_BorderColor
        top_border.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(top_border)
        top_border.BringToFront()

        right_border.Size = New Size(1, Me.Size.Height)
        right_border.Location = New Point(0, 0)
        right_border.BackColor = Me.WindowForm_BorderColor
        right_border.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(right_border)
        right_border.BringToFront()

        left_border.Size = New Size(1, Me.Size.Height)
        left_border.Location = New Point(Me.Size.Width - 1, 0)
        left_border.BackColor = Me.WindowForm_BorderColor
        left_border.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(left_border)
        left_border.BringToFront()
    End Sub
    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Rotating_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
