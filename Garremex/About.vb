Imports libcore.GlobalVariables

''' <summary>
''' Partial class whose designer half lays out the borderless dialog; this half supplies the window
''' chrome (caption drag, minimize and close panels, hover colours, one-pixel borders) and fills in
''' the version and licence text on Load.
''' </summary>
Public Class About

    ' General constants
    Private Const BorderWidth As Integer = 6

    ' Location of the border
    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum
    ''' <summary>
    ''' Backing field for resizeDir, updated from Form1_MouseMove and pnlCaption_MouseMove; it
    ''' starts at None.
    ''' </summary>
    Private _resizeDir As ResizeDirection = ResizeDirection.None

    ''' <summary>
    ''' WM_NCLBUTTONDOWN sent with HTCAPTION makes Windows treat a click as a press on a title bar,
    ''' so the system's own move loop drags the window.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = 161
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    ''' <summary>
    ''' The control that got MouseDown holds mouse capture; ReleaseCapture frees it so the window
    ''' manager can take over the drag started by SendMessage.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Integer, ByVal lParam As Integer) As Int32

    Private Sub closePanel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePanel.MouseLeave
        ' Restores WindowHeaderColor, the colour pnlCaption gets in About_Load, so the button
        ' blends back into the caption after hover.
        closePanel.BackColor = WindowHeaderColor
    End Sub

    Private Sub closePanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowHeaderColor
    End Sub

    Private Sub minimizePanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Gets or sets the border direction at the current mouse position. When this property is set, also set the mouse cursor.
    ''' </summary>
    Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            ' The setter resets the cursor to the default arrow for every direction value,
            ' including the edge values set by Form1_MouseMove.
            _resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
    End Property

    ''' <summary>
    ''' Moves the form. To use this, set the FormBorderStyle to None, and set the Text to " " (to display the system menu when clicking on the icon).
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        ' Runs synchronously: SendMessage returns only once the user releases the button and the
        ' move loop ends.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseDown
        ' Only a left press on a non-maximized window starts a drag; And evaluates both sides,
        ' which is harmless here.
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseMove
        ' Mouse moves over the caption panel go to the panel, not the form, so the direction is
        ' cleared here instead.
        Me.resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' e.Location is client-relative while Me.Width is the outer width; with FormBorderStyle None
    ''' they match. For a 925-wide form, X of 0 to 5 gives Left and X of 920 up gives Right. Left
    ''' and Right are tested first, so a corner point such as (2, 2) counts as Left.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Set the border at the current mouse location
        If e.Location.X < BorderWidth Then
            resizeDir = ResizeDirection.Left
        ElseIf e.Location.X > Me.Width - BorderWidth Then
            resizeDir = ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.Top
        ElseIf e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If
    End Sub
    Private Sub About_Load(sender As Object, e As EventArgs) Handles Me.Load

        pnlCaption.BackColor = WindowHeaderColor

        ' Image.FromFile throws if the icon path from GlobalVariables does not exist, which aborts
        ' the rest of Load.
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)
        Me.Icon = AppIcon

        ' Uses the form's size at load time; the panels' anchors then keep them on the edges when
        ' the size changes.
        set_window_borders()

        'Label for Version number
        lbl_ProductVersion.Text = "Version: " & AppVersion

        'Load EULA
        rtb_EULA.LoadFile("licenses/eula.rtf")
    End Sub
    Private Sub btn_Exit_Click(sender As Object, e As EventArgs) Handles btn_Exit.Click
        Me.Close()
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start with a URL hands it to the shell, which opens the default browser.
        Process.Start("https://www.photometry-tools.example")
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim message As String = String.Format("mailto:{0}", "contact@photometry-tools.example")
        Process.Start(message)
    End Sub
    ''' <summary>
    ''' Draws four one-pixel panels along the form's edges in WindowBorderColor. For a 925 by 623
    ''' form the bottom line sits at y 622 and the right line at x 924.
    ''' </summary>
    Private Sub set_window_borders()

        Dim pnl_BorderTop As New Panel
        Dim pnl_BorderBottom As New Panel
        Dim pnl_BorderLeft As New Panel
        Dim pnl_BorderRight As New Panel

        pnl_BorderBottom.Size = New System.Drawing.Size(Me.Size.Width, 1)
        pnl_BorderBottom.Location = New Point(0, Me.Size.Height - 1)
        pnl_BorderBottom.BackColor = WindowBorderColor
        pnl_BorderBottom.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom

        Me.Controls.Add(pnl_BorderBottom)
        ' Controls.Add puts a new control at the back of the z-order, so BringToFront is needed to
        ' paint the line over pnlCaption and the other controls.
        pnl_BorderBottom.BringToFront()

        pnl_BorderTop.Size = New System.Drawing.Size(Me.Size.Width, 1)
        pnl_BorderTop.Location = New Point(0, 0)
        pnl_BorderTop.BackColor = WindowBorderColor
        pnl_BorderTop.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top

        Me.Controls.Add(pnl_BorderTop)
        pnl_BorderTop.BringToFront()

        ' The side lines span the full height, so they also cover the corner pixels of the top and
        ' bottom lines.
        pnl_BorderLeft.Size = New System.Drawing.Size(1, Me.Size.Height)
        pnl_BorderLeft.Location = New Point(0, 0)
        pnl_BorderLeft.BackColor = WindowBorderColor
        pnl_BorderLeft.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom

        Me.Controls.Add(pnl_BorderLeft)
        pnl_BorderLeft.BringToFront()

        pnl_BorderRight.Size = New System.Drawing.Size(1, Me.Size.Height)
        pnl_BorderRight.Location = New Point(Me.Size.Width - 1, 0)
        pnl_BorderRight.BackColor = WindowBorderColor
        pnl_BorderRight.Anchor = AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom

        Me.Controls.Add(pnl_BorderRight)
        pnl_BorderRight.BringToFront()

    End Sub

    Private Sub About_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
