''' <summary>
''' Hosts the borderless elimination window and gives it title-bar behaviour: close and minimize
''' panels that recolour on hover, drag-to-move through the caption, pointer tracking near the form
''' edges, and one-pixel coloured borders. The caller must set the colour and icon-path properties
''' before the form is shown, because the Load handler reads them to paint the caption, load the
''' panel images and build the borders. Moving works by handing a left press on the caption to
''' Windows as if it were a press on a real title bar. The pointer's edge position is kept in
''' resizeDir, which both the caption and form mouse-move handlers write.
''' </summary>
Public Class Elimination_FORM
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean 'Used for moving form by mouse dragging
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' The icon is loaded from a relative path when the form is constructed, so the file must exist
    ''' relative to the working directory at that moment. The Load handler assigns it later.
    ''' </summary>
    Dim Form_Icon As New System.Drawing.Icon("img/32_x_32.ico") 'Icon definition

    'Icons & images for the hover effects on the control panel buttons.
    Private _ControlPanel_ClosePanel_Icon As String = ""
    Private _ControlPanel_MinimizePanel_Icon As String = ""

    'Custom colors for hover effects on control panel
    Private _ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    ''' <summary>
    ''' Only the minimize panel uses this hover colour in this code.
    ''' </summary>
    Private _ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color

    Private _WindowForm_BorderColor As Color
    Private _WindowForm_HeaderColor As Color

    Private Sub closePanel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub
    Private Sub closePanel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closePanel.MouseLeave
        ' This restores the header colour rather than a fixed colour, so the panel blends back
        ' into pnlCaption, which Load paints with the same value.
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub
    Private Sub minimizePanel_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNorm_Hover
    End Sub
    Private Sub minimizePanel_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
        Set(Value As Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = Value
        End Set
    End Property

    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNorm_Hover
        End Get
        Set(Value As Color)
            _ControlPanel_BackgroundColor_MinMaxNorm_Hover = Value
        End Set
    End Property

    ''' <summary>
    ''' Load reads this path and the minimize path with Image.FromFile, so both must name readable
    ''' image files before the form loads.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get
        Set(Value As String)
            _ControlPanel_ClosePanel_Icon = Value
        End Set
    End Property

    Public Property ControlPanel_MinimizePanel_Icon As String
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get
        Set(Value As String)
            _ControlPanel_MinimizePanel_Icon = Value
        End Set
    End Property

    Public Property WindowForm_BorderColor As Color
        Get
            Return _WindowForm_BorderColor
        End Get
        Set(Value As Color)
            _WindowForm_BorderColor = Value
        End Set
    End Property

    Public Property WindowForm_HeaderColor As Color
        Get
            Return _WindowForm_HeaderColor
        End Get
        Set(Value As Color)
            _WindowForm_HeaderColor = Value
        End Set
    End Property

    'Variables used for form resizing and moving
    Const BorderWidth As Integer = 6

    Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ''' <summary>
    ''' WM_NCLBUTTONDOWN tells Windows that a left press happened on the non-client area named by
    ''' the hit-test code in wParam. Only HTCAPTION is sent in this code.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTCAPTION As Integer = 2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12

    Private _resizeDir As ResizeDirection = ResizeDirection.None

    Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            _resizeDir = value
            ' Every assignment resets the cursor to the default arrow, whatever direction is
            ' stored.
            Me.Cursor = Cursors.Default
        End Set
    End Property

    Private Sub MoveForm()
        ' WinForms captures the mouse on MouseDown. Releasing it first lets the caption-press
        ' message start the system move loop, which follows the pointer until the button is
        ' released.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' A move starts only on a left press while the form is not maximized.
        If (e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized) Then
            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        ' This clears any edge direction once the pointer is over the caption.
        resizeDir = ResizeDirection.None
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        ' Because FormBorderStyle is None, client coordinates line up with Width and Height. X is
        ' tested before Y, so a corner counts as Left or Right. For example, with Width 584 and
        ' BorderWidth 6, X 580 exceeds 578 and gives Right even at Y 2.
        If (e.Location.X < BorderWidth) Then
            resizeDir = ResizeDirection.Left
        ElseIf (e.Location.X > Width - BorderWidth) Then
            resizeDir = ResizeDirection.Right
        ElseIf (e.Location.Y < BorderWidth) Then
            resizeDir = ResizeDirection.Top
        ElseIf (e.Location.Y > Height - BorderWidth) Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If
    End Sub


    Private Sub Elimination_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Every property this handler reads must already be set; Image.FromFile throws if either
        ' icon path is not a readable image.
        pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)
        set_window_borders()
        Me.Icon = Form_Icon
        InformationLabel.Visible = False
    End Sub

    ''' <summary>
    ''' Adds four one-pixel panels in WindowForm_BorderColor along the form edges. They are sized
    ''' from the form size at call time and anchored so they stretch with the form. Each call adds
    ''' another four panels.
    ''' </summary>
    Private Sub set_window_borders()
        Dim top As New Panel
        Dim bottom As New Panel
        Dim right As New Panel
        Dim left As New Panel


        bottom.Size = New System.Drawing.Size(Me.Size.Width, 1)
        ' With a height of 413 the strip sits at Y 412, the last pixel row.
        bottom.Location = New Point(0, Me.Size.Height - 1)
        bottom.BackColor = WindowForm_BorderColor
        bottom.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        Me.Controls.Add(bottom)
        ' BringToFront keeps the strips above pnlCaption and TopBorder, which also start at the
        ' form's top-left corner.
        bottom.BringToFront()

        top.Size = New System.Drawing.Size(Me.Size.Width, 1)
        top.Location = New Point(0, 0)
        top.BackColor = WindowForm_BorderColor
        top.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        Me.Controls.Add(top)
        top.BringToFront()


        left.Size = New System.Drawing.Size(1, Me.Size.Height)
        left.Location = New Point(0, 0)
        left.BackColor = WindowForm_BorderColor
        left.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Top
        Me.Controls.Add(left)
        left.BringToFront()

        right.Size = New System.Drawing.Size(1, Me.Size.Height)
        ' With a width of 584 the strip sits at X 583, the last pixel column.
        right.Location = New Point(Me.Size.Width - 1, 0)
        right.BackColor = WindowForm_BorderColor
        right.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom Or AnchorStyles.Top
        Me.Controls.Add(right)
        right.BringToFront()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Elimination_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
