''' <summary>
''' Supplies the window chrome a borderless form lacks. The caller sets the hover colours, header
''' and border colours and the two icon file paths through the properties before the form loads,
''' because the Load handler reads them once to paint the caption, load the icons and draw the
''' borders. Pressing the left button on the caption or title hands the press to Windows as a
''' caption drag. The hover handlers switch the caption buttons between their hover colour and the
''' header colour.
''' </summary>
Public Class Scaling_FORM
    ''' <summary>
    ''' Loaded when the form is constructed, so a missing file fails construction rather than Load;
    ''' the relative path resolves against the process's current directory.
    ''' </summary>
    Private Form_Icon As New Icon("img/32_x_32.ico")
    Private _ControlPanel_ClosePanel_Icon As String = ""
    Private _ControlPanel_MinimizePanel_Icon As String = ""
    Private _ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Private _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
    Private _WindowForm_BorderColor As Color
    Private _WindowForm_HeaderColor As Color

    ''' <summary>
    ''' Read on every MouseEnter of closePanel, so changing it after load takes effect on the next
    ''' hover.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
        Set(value As Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = value
        End Set
    End Property
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        End Get
        Set(value As Color)
            _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = value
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

    Public Property WindowForm_HeaderColor As Color
        Get
            Return _WindowForm_HeaderColor
        End Get
        Set(value As Color)
            _WindowForm_HeaderColor = value
        End Set
    End Property

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        ' Restores the header colour rather than a stored original, so the button blends back into
        ' pnlCaption only if both use WindowForm_HeaderColor.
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
    ''' The setter resets the cursor to the default whatever direction is stored, so recording an
    ''' edge never shows a resize cursor.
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

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HTCAPTION tells Windows the left button went down on a title bar.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    ''' <summary>
    ''' ReleaseCapture first frees the mouse capture the clicked control took on MouseDown; the
    ''' SendMessage call then lets Windows run its own move loop until the button is released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles lbl_Title.MouseDown, pnlCaption.MouseDown
        ' A maximized form is left in place.
        If e.Button = MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then MoveForm()
    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles lbl_Title.MouseMove, pnlCaption.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' Fires only while the pointer is over the form's own surface, not over child controls.
    ''' Horizontal edges are tested first, so a corner counts as Left or Right. Example: with Width
    ''' 584 and BorderWidth 6, X = 580 exceeds 578 and gives Right, while X = 300, Y = 2 gives Top.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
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

    '----------------------- Form Events -----------------------
    Private Sub Scaling_FORM_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Must run before set_window_borders and the hover handlers, since MouseLeave restores the
        ' caption buttons to this same colour.
        pnlCaption.BackColor = WindowForm_HeaderColor
        ' Image.FromFile reads the path held in the property, so both icon paths must be set
        ' before the form is shown.
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)
        set_window_borders()
        '
        InformationLabel.Visible = False
        Me.Icon = Form_Icon
    End Sub

    Private Sub Scaling_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub
    '----------------------- Form Events -----------------------

    '----------------------- Methods -----------------------
    Private Sub set_window_borders()
        ' Four one-pixel panels draw the outline that FormBorderStyle.None removes.
        Dim t As New Panel
        Dim b As New Panel
        Dim r As New Panel
        Dim l As New Panel
        '
        b.Size = New Size(Me.Size.Width, 1)
        ' Placed at the last pixel row; for a height of 585 this is Y = 584. The anchors keep each
        ' line on its edge if the form's size changes.
        b.Location = New Point(0, Me.Size.Height - 1)
        b.BackColor = WindowForm_BorderColor
        b.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(b)
        ' BringToFront lifts each line above pnlCaption, which also starts at (0, 0), so the top,
        ' left and right lines stay visible across the caption.
        b.BringToFront()
        '
        t.Size = New Size(Me.Size.Width, 1)
        t.Location = New Point(0, 0)
        t.BackColor = WindowForm_BorderColor
        t.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
        Me.Controls.Add(t)
        t.BringToFront()
        '
        l.Size = New Size(1, Me.Size.Height)
        l.Location = New Point(0, 0)
        l.BackColor = WindowForm_BorderColor
        l.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(l)
        l.BringToFront()
        '
        r.Size = New Size(1, Me.Size.Height)
        r.Location = New Point(Me.Size.Width - 1, 0)
        r.BackColor = WindowForm_BorderColor
        r.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(r)
        r.BringToFront()
    End Sub

    ''' <summary>
    ''' btn_Close closes the form the same way the caption's close panel does.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub
    '----------------------- Methods -----------------------
End Class
