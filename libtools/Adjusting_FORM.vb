Imports System.Drawing
Imports System.Runtime.InteropServices

''' <summary>
''' Hosts a borderless window that draws its own chrome: a caption panel in WindowForm_HeaderColor,
''' image panels that act as close and minimize buttons and switch to hover colours, and one-pixel
''' edge panels in WindowForm_BorderColor. The caller must set the colour and icon-path properties
''' before the form is shown, because the Load handler reads them once to paint the caption, load
''' the button images and build the borders. Dragging goes through MoveForm, which hands a press on
''' the caption to Windows as a title-bar press. Mouse movement near the form's edges updates
''' resizeDir, whose setter always resets the cursor.
''' </summary>
Public Class Adjusting_FORM
    ''' <summary>
    ''' The icon file is opened when the form is constructed, relative to the process's current
    ''' directory, so construction throws if the file is not found there.
    ''' </summary>
    Private Form_Icon As New Icon("img/32_x_32.ico")

    Private _ControlPanel_ClosePanel_Icon As String = ""
    Private _ControlPanel_MinimizePanel_Icon As String = ""

    ''' <summary>
    ''' Applied on MouseEnter; until a caller sets them, these hold the default Color value.
    ''' </summary>
    Private _ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Private _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color

    Private _WindowForm_BorderColor As Color
    Private _WindowForm_HeaderColor As Color

    Private Const BorderWidth As Integer = 6

    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover() As Color
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
        Set(ByVal value As Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = value
        End Set
    End Property

    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover() As Color
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        End Get
        Set(ByVal value As Color)
            _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = value
        End Set
    End Property

    Public Property ControlPanel_ClosePanel_Icon() As String
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_ClosePanel_Icon = value
        End Set
    End Property

    Public Property ControlPanel_MinimizePanel_Icon() As String
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_MinimizePanel_Icon = value
        End Set
    End Property

    Public Property WindowForm_BorderColor() As Color
        Get
            Return _WindowForm_BorderColor
        End Get
        Set(ByVal value As Color)
            _WindowForm_BorderColor = value
        End Set
    End Property

    Public Property WindowForm_HeaderColor() As Color
        Get
            Return _WindowForm_HeaderColor
        End Get
        Set(ByVal value As Color)
            _WindowForm_HeaderColor = value
        End Set
    End Property

    ''' <summary>
    ''' Leaving restores the header colour so the panel blends back into the caption painted in
    ''' Load.
    ''' </summary>
    Private Sub closePanel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' ReleaseCapture drops the mouse capture the control took on the press. WM_NCLBUTTONDOWN with
    ''' HTCAPTION then makes Windows run its own title-bar drag loop, which moves the window until
    ''' the button is released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ''' <summary>
    ''' Also wired to the title label, so pressing on the text drags the window too. The maximized
    ''' check keeps a maximized window in place.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        If ((e.Button = MouseButtons.Left) And (Me.WindowState <> FormWindowState.Maximized)) Then
            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' Edges are 6-pixel bands tested in the order left, right, top, bottom, so a corner point
    ''' takes the first match: (2, 2) gives Left. With Width 585, X = 580 is greater than 579 and
    ''' gives Right. The event fires only while the pointer is over the form's own surface, not over
    ''' child controls.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
        If e.Location.X < 6 Then
            resizeDir = ResizeDirection.Left
        ElseIf e.Location.X > Me.Width - 6 Then
            resizeDir = ResizeDirection.Right
        ElseIf e.Location.Y < 6 Then
            resizeDir = ResizeDirection.Top
        ElseIf e.Location.Y > Me.Height - 6 Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If
    End Sub

    ''' <summary>
    ''' The header colour is set before set_window_borders. Both icon paths must name readable image
    ''' files, or Image.FromFile throws and loading stops.
    ''' </summary>
    Private Sub Adjusting_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)
        set_window_borders()

        InformationLabel.Visible = False
        Me.Icon = Form_Icon
    End Sub

    ''' <summary>
    ''' Each panel is one pixel thick and anchored so it stretches with the form. BringToFront keeps
    ''' it above the caption panel and other controls. The colour is copied once, so a later change
    ''' to WindowForm_BorderColor does not repaint the borders.
    ''' </summary>
    Private Sub set_window_borders()
        Dim topPanel As New Panel()
        Dim bottomPanel As New Panel()
        Dim leftPanel As New Panel()
        Dim rightPanel As New Panel()

        bottomPanel.Size = New Size(Me.Size.Width, 1)
        bottomPanel.Location = New Point(0, Me.Size.Height - 1)
        bottomPanel.BackColor = WindowForm_BorderColor
        bottomPanel.Anchor = (AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right)
        Me.Controls.Add(bottomPanel)
        bottomPanel.BringToFront()

        topPanel.Size = New Size(Me.Size.Width, 1)
        topPanel.Location = New Point(0, 0)
        topPanel.BackColor = WindowForm_BorderColor
        topPanel.Anchor = (AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right)
        Me.Controls.Add(topPanel)
        topPanel.BringToFront()

        leftPanel.Size = New Size(1, Me.Size.Height)
        leftPanel.Location = New Point(0, 0)
        leftPanel.BackColor = WindowForm_BorderColor
        leftPanel.Anchor = (AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom)
        Me.Controls.Add(leftPanel)
        leftPanel.BringToFront()

        rightPanel.Size = New Size(1, Me.Size.Height)
        rightPanel.Location = New Point((Me.Size.Width - 1), 0)
        rightPanel.BackColor = WindowForm_BorderColor
        rightPanel.Anchor = (AnchorStyles.Top Or AnchorStyles.Right Or AnchorStyles.Bottom)
        Me.Controls.Add(rightPanel)
        rightPanel.BringToFront()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

#Region "add resizable form without clicking borders"

    Enum ResizeDirection As Integer
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum
    Dim _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' Every assignment, even of the current value, sets the cursor back to Default.
    ''' </summary>
    Public Property resizeDir() As ResizeDirection
        Set(ByVal value As ResizeDirection)
            _resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
        Get
            Return _resizeDir
        End Get
    End Property

    <DllImport("user32.dll")> _
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Win32 SendMessage; MoveForm uses it to deliver a non-client mouse press to this window's
    ''' handle.
    ''' </summary>
    <DllImport("user32.dll")> _
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Int32
    End Function

    ''' <summary>
    ''' Win32 message and hit-test codes, passed to SendMessage as Msg and wParam.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER = 18
    Const HTBOTTOM = 15
    Const HTCAPTION = 2
    Const HTLEFT = 10
    Const HTRIGHT = 11
    Const HTTOP = 12

#End Region

    Private Sub Adjusting_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
