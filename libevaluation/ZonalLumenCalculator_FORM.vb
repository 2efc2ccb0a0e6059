Public Class ZonalLumenCalculator_FORM

    '### Forms - General ##
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    ''' <summary>
    ''' These colours and icon paths are read in Load and by the hover handlers, so callers must set
    ''' them before the form is shown; an unset Color property stays Color.Empty.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        ' MouseLeave below restores WindowForm_HeaderColor, which Load also gives pnlCaption, so
        ' the panel blends back into the caption bar.
        Me.closePanel.BackColor = Me.ControlPanel_BackgroundColor_ClosePanel_Hover

    End Sub
    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        Me.closePanel.BackColor = Me.WindowForm_HeaderColor
    End Sub
    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        Me.minimizePanel.BackColor = Me.ControlPanel_BackgroundColor_MinMaxNorm_Hover
    End Sub
    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        Me.minimizePanel.BackColor = Me.WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub


    Private Sub MoveForm()
        ' The left-button press gave the panel mouse capture; releasing it lets the window receive
        ' the next message as a fresh non-client press.
        ReleaseCapture()
        ' WM_NCLBUTTONDOWN with HTCAPTION makes Windows treat the press as one on a title bar and
        ' run its own move loop until the button is released, which is how the borderless form
        ' gets dragged.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lblTitle.MouseDown
        ' A maximized window is not dragged, mirroring a normal title bar.
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then

            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lblTitle.MouseMove
        Me.resizeDir = ResizeDirection.None
    End Sub


    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    Const BorderWidth As Integer = 6

    Private _resizeDir As ResizeDirection = ResizeDirection.None
    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value

            ' Every assignment resets the cursor to Default, whatever direction is stored.
            Me.Cursor = Cursors.Default
        End Set
    End Property


    ''' <summary>
    ''' WM_NCLBUTTONDOWN is the Win32 non-client left-button-down message and the HT values are
    ''' hit-test codes sent as its wParam; within this class only HTCAPTION is passed.
    ''' </summary>
    Const WM_NCLBUTTONDOWN = &HA1
    Const HTBORDER = &H12

    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        ' Tests run left, right, top, bottom, so a corner resolves to the side edge first. With a
        ' width of 838 and BorderWidth 6, X = 835 exceeds 832 and gives Right. The event is raised
        ' only while the pointer is over the form's own surface, not over a child control.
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

    Private Sub ZonalLumenCalculator_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.pnlCaption.BackColor = WindowForm_HeaderColor
        ' The auto-property backing fields hold the icon paths; Image.FromFile throws if the file
        ' cannot be found or read, which aborts Load.
        Me.closePanel.BackgroundImage = Image.FromFile(Me._ControlPanel_ClosePanel_Icon)
        Me.minimizePanel.BackgroundImage = Image.FromFile(Me._ControlPanel_MinimizePanel_Icon)
        Me.set_window_borders()
        Me.Icon = Me.Form_Icon
    End Sub


    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer


    ''' <summary>
    ''' The relative path is resolved against the process's current directory, and the field
    ''' initializer runs during construction, so a missing icon file makes constructing the form
    ''' throw.
    ''' </summary>
    Private Form_Icon As Icon = New Icon("img/32_x_32.ico")

    Private Sub set_window_borders()

        ' Four 1-pixel panels draw the outline that FormBorderStyle.None removes.
        Dim myBorderTop As Panel = New Panel, myBoarderBottom As Panel = New Panel, myBoarderRight As Panel = New Panel, myBoarderLeft As Panel = New Panel

        ' Size is read in Load, after the designer has fixed it, so the lines span the final form;
        ' for 838 × 456 the bottom line lands at y 455 and the right at x 837.
        Dim formWidth = Me.Size.Width
        Dim higth = Me.Size.Height


        '##Setzen des unteren Rahmens
        myBoarderBottom.Size = New System.Drawing.Size(formWidth, 1)
        myBoarderBottom.Location = New System.Drawing.Point(0, higth - 1)
        myBoarderBottom.BackColor = Me.WindowForm_BorderColor
        ' Anchoring keeps each line on its edge when the form size changes.
        myBoarderBottom.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(myBoarderBottom)
        myBoarderBottom.BringToFront()
        '##Setzen des obere Rahmen
        myBorderTop.Size = New System.Drawing.Size(formWidth, 1)
        myBorderTop.Location = New System.Drawing.Point(0, 0)
        myBorderTop.BackColor = Me.WindowForm_BorderColor
        myBorderTop.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(myBorderTop)
        ' BringToFront keeps the top line above pnlCaption, which covers the same row from (0, 0).
        myBorderTop.BringToFront()
        '##Setzen des linken Rahmens
        myBoarderLeft.Size = New System.Drawing.Size(1, higth)
        myBoarderLeft.Location = New System.Drawing.Point(0, 0)
        myBoarderLeft.BackColor = Me.WindowForm_BorderColor
        myBoarderLeft.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(myBoarderLeft)
        myBoarderLeft.BringToFront()

        '##Setzen des rechten Rahmens
        myBoarderRight.Size = New System.Drawing.Size(1, higth)
        myBoarderRight.Location = New System.Drawing.Point(formWidth - 1, 0)
        myBoarderRight.BackColor = Me.WindowForm_BorderColor
        myBoarderRight.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(myBoarderRight)
        myBoarderRight.BringToFront()

    End Sub

    Private Sub ZonalLumenCalculator_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
