Imports System.Drawing

Public Class Symmetrization_FORM

    ''' <summary>
    ''' InitializeComponent builds the designer controls only; the colour and icon-path properties
    ''' below are not set here, so the caller must assign them after construction and before the
    ''' form is shown, because the Load handler reads them.
    ''' </summary>
    Public Sub New()

        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub


    ''' <summary>
    ''' The two hover colours are applied on MouseEnter of the close and minimize panels, and
    ''' WindowForm_HeaderColor is put back on MouseLeave.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
    ''' <summary>
    ''' Load passes these paths straight to Image.FromFile, so each must name a readable image file
    ''' by the time the form loads.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color
    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ''' <summary>
    ''' The field initializer runs when the form is constructed, before the constructor body. The
    ''' relative path is resolved against the process's current directory, not the form's location.
    ''' </summary>
    Private Form_Icon As New Icon("img/32_x_32.ico")
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' Every assignment, whatever the direction, resets the form cursor to Default.
    ''' </summary>
    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
    End Property
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        Me.closePanel.BackColor = Me.ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        Me.closePanel.BackColor = Me.WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        Me.minimizePanel.BackColor = Me.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        Me.minimizePanel.BackColor = Me.WindowForm_HeaderColor
    End Sub
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Win32 calls used by MoveForm to hand a mouse press on the custom caption over to the
    ''' system's own window-drag handling.
    ''' </summary>
    Declare Function ReleaseCapture Lib "user32" Alias "ReleaseCapture" () As Boolean
    Declare Function SendMessage Lib "user32" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTCAPTION As Integer = &H2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12
    ''' <summary>
    ''' Width in pixels of the edge band that Form1_MouseMove tests against.
    ''' </summary>
    Const BorderWidth As Integer = 6
    ''' <summary>
    ''' Capture is released first, so the posted non-client button-down with the caption hit code
    ''' starts the system move loop. The form then follows the mouse until the button is released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub
    ''' <summary>
    ''' Wired to both the caption panel and the title label, so dragging the title text also moves
    ''' the window. Only the left button starts a move, and never while maximized.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        If ((e.Button = System.Windows.Forms.MouseButtons.Left) And (Me.WindowState <> FormWindowState.Maximized)) Then
            MoveForm()
        End If
    End Sub
    Private Sub pnlCaption_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub
    ''' <summary>
    ''' Edges are tested in order Left, Right, Top, Bottom, so a corner takes the horizontal
    ''' direction. With the 723-pixel width, X=2 gives Left, X=720 (&gt;717) gives Right, and (2,2)
    ''' gives Left.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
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
    ''' <summary>
    ''' Four 1-pixel panels are anchored to their edges so they stretch with the form, and brought
    ''' to front so they draw over the caption panel. Each call adds a new set of panels.
    ''' </summary>
    Private Sub set_window_borders()
        Dim borderTop As New Panel()
        Dim borderBottom As New Panel()
        Dim borderLeft As New Panel()
        Dim borderRight As New Panel()
        borderBottom.Size = New Size(Me.Size.Width, 1)
        borderBottom.Location = New Point(0, Me.Size.Height - 1)
        borderBottom.BackColor = Me.WindowForm_BorderColor
        borderBottom.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(borderBottom)
        borderBottom.BringToFront()

        borderTop.Size = New Size(Me.Size.Width, 1)
        borderTop.Location = New Point(0, 0)
        borderTop.BackColor = Me.WindowForm_BorderColor
        borderTop.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
        Me.Controls.Add(borderTop)
        borderTop.BringToFront()

        borderLeft.Size = New Size(1, Me.Size.Height)
        borderLeft.Location = New Point(0, 0)
        borderLeft.BackColor = Me.WindowForm_BorderColor
        borderLeft.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom
        Me.Controls.Add(borderLeft)
        borderLeft.BringToFront()

        borderRight.Size = New Size(1, Me.Size.Height)
        borderRight.Location = New Point(Me.Size.Width - 1, 0)
        borderRight.BackColor = Me.WindowForm_BorderColor
        borderRight.Anchor = AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom
        Me.Controls.Add(borderRight)
        borderRight.BringToFront()
    End Sub

    ''' <summary>
    ''' The header colour is set here rather than in the designer so the caller's
    ''' WindowForm_HeaderColor wins. The borders are added after the caption colour, and the status
    ''' label stays hidden until some code shows a message.
    ''' </summary>
    Private Sub Symmetization_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.pnlCaption.BackColor = Me.WindowForm_HeaderColor
        Using closeIcon As Image = System.Drawing.Image.FromFile(Me.ControlPanel_ClosePanel_Icon)
            closePanel.BackgroundImage = New Bitmap(closeIcon)
        End Using
        Using minimizeIcon As Image = System.Drawing.Image.FromFile(Me.ControlPanel_MinimizePanel_Icon)
            minimizePanel.BackgroundImage = New Bitmap(minimizeIcon)
        End Using
        Call Me.set_window_borders()
        InformationLabel.Visible = False
        Me.Icon = Form_Icon
    End Sub

    Private Sub Symmetrization_FORM_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
