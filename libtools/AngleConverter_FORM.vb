Imports System.Runtime.InteropServices

Public Class AngleConverter_FORM
    ''' <summary>
    ''' ReleaseCapture and SendMessage are called as a pair by MoveForm. Releasing the mouse capture
    ''' held by the control that got the button press lets Windows take over the drag.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' The values are compared only with each other in this class. The setter of resizeDir is the
    ''' only place they are stored.
    ''' </summary>
    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ''' <summary>
    ''' The icon is loaded when the form is constructed, from a path relative to the current working
    ''' directory. If the file cannot be found there, creating the form throws before Load runs.
    ''' </summary>
    Dim Form_Icon As Icon = New Icon("img/32_x_32.ico")


    Private _ControlPanel_ClosePanel_Icon As String = ""
    Private _ControlPanel_MinimizePanel_Icon As String = ""

    ''' <summary>
    ''' Both hover colours are read again on every MouseEnter, so changing them while the form is
    ''' open takes effect on the next hover.
    ''' </summary>
    Private _ControlPanel_BackgroundColor_ClosePanel_Hover As System.Drawing.Color
    Private _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As System.Drawing.Color

    ''' <summary>
    ''' The border and header colours are read once in Load to paint the caption and build the
    ''' border panels, so they must be set before the form is shown. The header colour is also read
    ''' on each MouseLeave to restore the button background.
    ''' </summary>
    Private _WindowForm_BorderColor As Color
    Private _WindowForm_HeaderColor As Color

    ''' <summary>
    ''' This is the width in pixels, measured inward from each edge, within which Form1_MouseMove
    ''' reports a resize direction.
    ''' </summary>
    Private Const BorderWidth As Integer = 6
    Private _resizeDir As ResizeDirection = ResizeDirection.None


    'Window's constant
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    ''' <summary>
    ''' These are the Windows hit-test codes. Only HTCAPTION is sent, by MoveForm.
    ''' </summary>
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = &H2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    '---------------------------CODING ITEMS---------------------------

    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As System.Drawing.Color
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get

        Set(ByVal value As System.Drawing.Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = value
        End Set
    End Property

    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As System.Drawing.Color
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        End Get

        Set(ByVal value As System.Drawing.Color)
            _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = value
        End Set
    End Property

    ''' <summary>
    ''' The two icon paths are passed to Image.FromFile in Load, so the caller must set both before
    ''' the form is shown.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get

        Set(ByVal value As String)
            _ControlPanel_ClosePanel_Icon = value
        End Set
    End Property

    Public Property ControlPanel_MinimizePanel_Icon As String
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get

        Set(ByVal value As String)
            _ControlPanel_MinimizePanel_Icon = value
        End Set
    End Property


    Public Property WindowForm_BorderColor As System.Drawing.Color
        Get
            Return _WindowForm_BorderColor
        End Get

        Set(ByVal value As System.Drawing.Color)
            _WindowForm_BorderColor = value
        End Set
    End Property

    Public Property WindowForm_HeaderColor As System.Drawing.Color
        Get
            Return _WindowForm_HeaderColor
        End Get

        Set(ByVal value As System.Drawing.Color)
            _WindowForm_HeaderColor = value
        End Set
    End Property

    '---------------------------------------------------
    'Make possible to resize form
    Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            ' Every assignment, whatever the direction, puts the cursor back to the default arrow.
            _resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
    End Property
    '-----------------------------------------------------

    '----------------------STATIC-------------------------------
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        Me.closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        Me.closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        Me.minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover

    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        Me.minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with HTCAPTION makes Windows treat the press as a click on a title
    ''' bar and run its own move loop. The borderless window therefore follows the mouse until the
    ''' button is released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbl_Title.MouseDown, pnlCaption.MouseDown
        ' Dragging is skipped while the form is maximized, so a maximized window stays in place.
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles lbl_Title.MouseMove, pnlCaption.MouseMove
        ' The caption area covers the top edge, so resetting the direction here keeps a move over
        ' the caption from being reported as a top resize.
        resizeDir = ResizeDirection.None 'Prevent from going throught 'Form1_MouseMove'
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' Left and right are tested before top and bottom, so a corner resolves to a side. For
        ' example, with Width 650 and BorderWidth 6, the point (2, 2) gives Left, and X = 646
        ' (greater than 644) gives Right.
        If e.Location.X < BorderWidth Then
            resizeDir = ResizeDirection.Left 'Start left resizing
        ElseIf e.Location.X > Me.Width - BorderWidth Then
            resizeDir = ResizeDirection.Right 'Start Right resizing
        ElseIf e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.Top 'Start top resizing
        ElseIf e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.Bottom 'Start bottom resizing
        Else
            resizeDir = ResizeDirection.None 'Stop resizing
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Convert_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The caption colour and the button images are applied here rather than in the designer,
        ' because they come from properties the caller sets after construction.
        Me.pnlCaption.BackColor = WindowForm_HeaderColor
        Me.closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        Me.minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)

        ' The borders are built only after the header colour is set, and the status label starts
        ' hidden until some code shows it.
        Call set_window_borders()
        Me.InformationLabel.Visible = False
        Me.Icon = Form_Icon
    End Sub
    Private Sub set_window_borders()

        ' Four 1-pixel panels, one along each edge, stand in for the missing window frame. With a
        ' 650 by 392 form, the bottom panel sits at y = 391 and the right panel at x = 649.
        Dim topBorder = New Panel()
        Dim bottomBorder = New Panel()
        Dim rightBorder = New Panel()
        Dim leftBorder = New Panel()
        'Xet border cho form
        'Border dưới
        bottomBorder.Size = New Size(Me.Size.Width, 1)
        bottomBorder.Location = New Point(0, Me.Size.Height - 1)
        bottomBorder.BackColor = WindowForm_BorderColor
        ' The anchors on each panel let the border stretch with the form when it is resized.
        bottomBorder.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        Me.Controls.Add(bottomBorder)
        ' BringToFront puts each border above the caption panel and the other controls, so the
        ' coloured line stays visible at the edges.
        bottomBorder.BringToFront()


        'Border trên
        topBorder.Size = New Size(Me.Size.Width, 1)
        topBorder.Location = New Point(0, 0)
        topBorder.BackColor = WindowForm_BorderColor
        topBorder.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top

        Me.Controls.Add(topBorder)
        topBorder.BringToFront()

        'Border trai
        leftBorder.Size = New Size(1, Me.Size.Height)
        leftBorder.Location = New Point(0, 0)
        leftBorder.BackColor = WindowForm_BorderColor
        leftBorder.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom
        Me.Controls.Add(leftBorder)
        leftBorder.BringToFront()

        'Border phai
        rightBorder.Size = New Size(1, Me.Size.Height)
        rightBorder.Location = New Point(Me.Size.Width - 1, 0)
        rightBorder.BackColor = WindowForm_BorderColor
        rightBorder.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom Or AnchorStyles.Top
        Me.Controls.Add(rightBorder)
        rightBorder.BringToFront()
    End Sub

    Private Sub AngleConverter_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
