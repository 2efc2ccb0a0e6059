''' <summary>
''' Borderless flipping-tool window that draws its own chrome. On load it paints the caption strip
''' in WindowForm_HeaderColor, loads the close and minimise images from the paths in its icon
''' properties, and adds four one-pixel border panels. The caller must set the colour and icon-path
''' properties before the form is shown, because Load and the hover handlers read them. Mouse-down
''' on the caption strip or title hands the drag to Windows through ReleaseCapture and SendMessage,
''' so there is no move-tracking code here. Mouse movement over the form's own surface records in
''' resizeDir which edge the pointer is near.
''' </summary>
Public Class Flipping_FORM
    Inherits System.Windows.Forms.Form '...inherit from standard Forms, so can make passing 'Me' easier

    ''' <summary>
    ''' The relative path is resolved against the process's current directory when the form is
    ''' constructed, so a missing file makes construction fail before Load ever runs.
    ''' </summary>
    Dim Form_Icon As New System.Drawing.Icon("img/32_x_32.ico")
    Dim _ControlPanel_ClosePanel_Icon As String = ""
    Dim _ControlPanel_MinimizePanel_Icon As String = ""

    ''' <summary>
    ''' On MouseLeave both button panels go back to WindowForm_HeaderColor, the same colour Load
    ''' gives the caption strip, so the buttons blend into it again.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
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
    ''' Width in pixels of the edge band in which Form1_MouseMove reports a resize direction.
    ''' </summary>
    Const BorderWidth As Integer = 6

    Dim _resizeDir As ResizeDirection = ResizeDirection.None

    ''' <summary>
    ''' Sending WM_NCLBUTTONDOWN with a hit-test code makes Windows act as if the left button went
    ''' down on that part of the window frame, and HTCAPTION starts its move loop.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTCAPTION As Integer = 2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Path of the image file drawn on the close panel; Load reads it from disk, so it must name an
    ''' existing image before the form is shown.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon() As String
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_ClosePanel_Icon = value
        End Set
    End Property

    ''' <summary>
    ''' Same rule as the close icon path: it must name an existing image before Load runs.
    ''' </summary>
    Public Property ControlPanel_MinimizePanel_Icon() As String
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_MinimizePanel_Icon = value
        End Set
    End Property

    Public Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            ' Every assignment, including one to an edge direction, resets the cursor to the
            ' default arrow.
            _resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
    End Property

#Region "Panel_Control"

    'Closes the window...so what am I doing? something sensible I hope!
    Private Sub closePanel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    'Minimized the window
    Private Sub minimizePanel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    'Minimised the form
    Private Sub minimizePanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    'Enable the form to be moved
    Private Sub MoveForm()
        ' The caption panel holds mouse capture after its MouseDown, and releasing it first lets
        ' the caption click start Windows' own drag loop, which runs until the button is released.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' A maximised window is never moved.
        If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        ' The pointer over the caption strip is never at a resize edge, so the direction is
        ' cleared.
        resizeDir = ResizeDirection.None
    End Sub

#End Region

#Region "Resize"

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' Left and right are tested before top and bottom, so corners count as sides. With Width
        ' 695, the point (690, 2) gives Right because 690 > 689, and (2, 2) gives Left. The form
        ' has no border, so the client coordinates in e.Location line up with Me.Width and
        ' Me.Height.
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

#End Region

    Private Sub Flipping_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pnlCaption.BackColor = WindowForm_HeaderColor
        ' Bitmap.FromFile throws if the path is not an existing image, and the rest of Load is
        ' then skipped.
        closePanel.BackgroundImage = Bitmap.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Bitmap.FromFile(ControlPanel_MinimizePanel_Icon)

        ' Borders are added after the caption colour is set, so their BringToFront puts them above
        ' the caption strip, which covers the form's top edge.
        set_window_borders()

        ' The status line stays hidden until something has a message to show.
        InformationLabel.Visible = False
        MyBase.Icon = Form_Icon
    End Sub

    Private Sub set_window_borders()
        '...and now bring them to the front so they dont get hidden below the panel

        Dim Border_Header = New Panel
        ' Each border is a one-pixel panel sized from the form's size at load time and anchored to
        ' its edges, so it stretches as the form resizes.
        Dim Border_Bottom = New Panel
        Dim Border_Right = New Panel
        Dim Border_Left = New Panel

        'a border along the bottom
        Border_Bottom.Size = New Size(Me.Size.Width, 1)
        ' With a height of 375, this line sits at y = 374, the last row inside the form.
        Border_Bottom.Location = New Point(0, Me.Size.Height - 1)
        Border_Bottom.BackColor = WindowForm_BorderColor
        Border_Bottom.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(Border_Bottom)
        Border_Bottom.BringToFront()

        'a border along the top
        Border_Header.Size = New Size(Me.Size.Width, 1)
        Border_Header.Location = New Point(0, 0)
        Border_Header.BackColor = WindowForm_BorderColor

        Border_Header.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(Border_Header)
        Border_Header.BringToFront()

        'a border along the left side
        Border_Left.Size = New Size(1, Me.Size.Height)
        Border_Left.Location = New Point(0, 0)
        Border_Left.BackColor = WindowForm_BorderColor
        Border_Left.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(Border_Left)
        Border_Left.BringToFront()

        'a border along the right side
        Border_Right.Size = New Size(1, Me.Size.Height)
        ' With a width of 695, this line sits at x = 694, the last column inside the form.
        Border_Right.Location = New Point(Me.Size.Width - 1, 0)
        Border_Right.BackColor = WindowForm_BorderColor
        Border_Right.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(Border_Right)

        Border_Right.BringToFront()
    End Sub

    Private Sub lbl_FileSelector_Click(sender As Object, e As EventArgs) Handles lbl_FileSelector.Click

    End Sub

    Private Sub cbx_FileSelector_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbx_FileSelector.SelectedIndexChanged

    End Sub

    Private Sub Flipping_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
