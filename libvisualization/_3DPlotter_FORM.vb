Imports OpenTK
Imports OpenTK.Graphics.OpenGL
Imports OpenTK.Graphics

Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Runtime
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Windows.Forms

Imports libcalculation.Calculation
Imports libevaluation.Evaluation.ShadingCoefficient

''' <summary>
''' Shows a measured light-intensity distribution as a rotatable 3D polar solid inside a borderless
''' window that has its own caption buttons and edge resizing. Before showing the form, a caller
''' sets the O_ angle arrays, O_IntDistr and O_MBCP, then calls transformIntDistr, which scales
''' every value into T_IntDistr so the peak sits at radius 85. It may also set colours, icon paths
''' and the arrow angles. Load then applies the environment, the starting numeric values, the
''' caption images and the border strips, and GlControl1's Load creates the label texture. Every
''' Paint rebuilds projection and view from the numeric fields, rotates by NumericUpDown1 and
''' NumericUpDown2, and draws the chosen representation plus axes, arrows and labels. Mouse drags,
''' camera buttons, zoom buttons and preset views only change those numeric fields and invalidate
''' the control, so the fields are the one shared camera state.
''' </summary>
Public Class _3DPlotter_FORM

#Region "0.) GLOBAL VARIABLES -------------------------------------------------------------------------------------------------------"

    ''' <summary>
    ''' Scale applied by transformIntDistr: a value equal to O_MBCP becomes this many scene units.
    ''' The peak therefore lands at radius 85, inside the 100-unit axis circles and their 95–100
    ''' tick marks.
    ''' </summary>
    Private IntDistrTransformScaleInPercent As Double = 85

    ''' <summary>
    ''' Last pointer position over GlControl1. GlControl1_MouseMove subtracts the new position from
    ''' it to get the drag delta, then overwrites it on every move.
    ''' </summary>
    Private current_X As Integer = 0
    Private current_Y As Integer = 150
    ''' <summary>
    ''' OpenGL texture name returned by LoadTexture. It is never bound again, so draw_texture
    ''' samples whatever texture is still bound from that load.
    ''' </summary>
    Private texture                         As Integer
    Private formWidth                       As Integer = WindowSize_Width
    Private formHeight                      As Integer = WindowSize_Height

    ''' <summary>
    ''' Read by set_app_enviroment_properties during Load, so it must be set through app_enviroment
    ''' before the form is shown.
    ''' </summary>
    Private _app_envoriment As String = "Release"

    ''' <summary>
    ''' Colour of the three axes, the scale circles, the tick marks and both MBCP/CBCP arrows.
    ''' </summary>
    Private _Axis_Color As Color = Color.FromArgb(93, 93, 93)
    Private _WireFrame_Color As Color = Color.Black
    ''' <summary>
    ''' Line colour shared by draw_grid and draw_frame. In Surface mode these lines are drawn over
    ''' the shape triangles.
    ''' </summary>
    Private _Grid_Color As Color = Color.FromArgb(74, 0, 74)
    ''' <summary>
    ''' Colour of the draw_shape triangles and the draw_dots points.
    ''' </summary>
    Private _Shape_Color As Color = Color.FromArgb(128, 0, 128)
    ''' <summary>
    ''' Read in GlControl1_Load for GL.ClearColor and in set_window_design for the panel behind the
    ''' GL control. Changing it afterwards does not change the GL clear colour.
    ''' </summary>
    Private _diagram_color As Color = Color.FromArgb(255, 255, 255)

    ''' <summary>
    ''' Loaded when the form object is constructed, from a path relative to the process working
    ''' directory. If that file cannot be read, construction itself throws.
    ''' </summary>
    Private Form_Icon As Icon = New Icon("img/32_x_32.ico")


    ''' <summary>
    ''' Width in pixels of the edge zone in which Form1_MouseMove picks a resize direction.
    ''' </summary>
    Private Const BorderWidth As Integer = 6
    ''' <summary>
    ''' Zone under the pointer, written through resizeDir so the cursor follows it. Form1_MouseDown
    ''' passes it to ResizeForm.
    ''' </summary>
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    Public Enum ResizeDirection
        None
        Left
        TopLeft
        Top
        TopRight
        Right
        BottomRight
        Bottom
        BottomLeft
    End Enum

    ''' <summary>
    ''' Normal size of the window and also its minimum size. Normalize_WindowForm restores exactly
    ''' this size, centred on the screen.
    ''' </summary>
    Private Const WindowSize_Width As Integer = 1102
    Private Const WindowSize_Height As Integer = 667

#End Region

#Region "1.) Designing properites [2DPlotter] --------------------------------------------------------------------------------------"

    ''' <summary>
    ''' Image file paths for the caption buttons. set_window_design and the maximize and drag
    ''' handlers pass them to Image.FromFile, so they must name readable images before Load runs.
    ''' </summary>
    Private _ControlPanel_ClosePanel_Icon As String = ""
    Private _ControlPanel_MinimizePanel_Icon As String = ""
    Private _ControlPanel_NormalizePanel_Icon As String = ""
    Private _ControlPanel_MaximazePanel_Icon As String = ""

    ''' <summary>
    ''' Hover backgrounds for the caption buttons. On MouseLeave every button goes back to
    ''' _WindowForm_HeaderColor, not to a stored previous colour.
    ''' </summary>
    Private _ControlPanel_BackgroundColor_ClosePanel_Hover            As Color
    Private _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover       As Color

    ''' <summary>
    ''' The border colour is read only when set_window_borders runs in Load. The header colour
    ''' paints the caption bar there and is also restored on the caption buttons when the pointer
    ''' leaves them.
    ''' </summary>
    Private _WindowForm_BorderColor As Color
    Private _WindowForm_HeaderColor As Color

#End Region

#Region "2.) API Calls [2DPlotter Planes] ------------------------------------------------------------------------------------------"
    ''' <summary>
    ''' Win32 message and hit-test codes. Sending WM_NCLBUTTONDOWN with one of these HT values makes
    ''' Windows run its own move or size loop, as though the user had pressed that part of a
    ''' standard window frame.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer   = 161
    Const HTBORDER As Integer           =  18
    Const HTBOTTOM As Integer           =  15
    Const HTBOTTOMLEFT As Integer       =  16
    Const HTBOTTOMRIGHT As Integer      =  17
    Const HTCAPTION As Integer          =   2
    Const HTLEFT As Integer             =  10
    Const HTRIGHT As Integer            =  11
    Const HTTOP As Integer              =  12
    Const HTTOPLEFT As Integer          =  13
    Const HTTOPRIGHT As Integer         =  14

    ''' <summary>
    ''' Drops the mouse capture held by the control that was clicked, so the following
    ''' WM_NCLBUTTONDOWN is handled by the window's own non-client processing.
    ''' </summary>
    <DllImport("user32.dll")>Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Synchronous send. For WM_NCLBUTTONDOWN it returns only after Windows ends the move or resize
    ''' loop the message starts.
    ''' </summary>
    <DllImport("user32.dll")>Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
#End Region

#Region "3.) Properties [3DPlotter Form] -------------------------------------------------------------------------------------------"

    ''' <summary>
    ''' Peak intensity in candela. transformIntDistr divides every sample by it, so it must be set
    ''' and non-zero first; a zero peak turns every radius into infinity or NaN.
    ''' </summary>
    Private _O_MBCP As Double = 0.0                                                                                                    ' [cd]
    ''' <summary>
    ''' Angles in degrees. Each array starts with zero length, so the drawing loops run no
    ''' iterations until a caller assigns real arrays.
    ''' </summary>
    Private _O_HorizontalAngles(-1) As Double
    Private _O_VerticalAngles(-1) As Double
    ''' <summary>
    ''' Raw intensities indexed (horizontal, vertical). T_IntDistr holds the same grid scaled to
    ''' scene units, and only T_IntDistr is read when drawing.
    ''' </summary>
    Private _O_IntDistr(-1, -1) As Double
    Private _T_IntDistr(-1, -1) As Double

#End Region

#Region "4.) Position of certain points - [MBCP, CBCP] -----------------------------------------------------------------------------"

    ''' <summary>
    ''' When true, Paint draws an arrow at _anglePositionOfMBCP. That array must then hold at least
    ''' two values: C first, then gamma, both in degrees.
    ''' </summary>
    Private _showPositionOfMBCP                         As Boolean                      = False
    Private _anglePositionOfMBCP()                      As Double
    ''' <summary>
    ''' Same rule as for the MBCP arrow: whenever this flag is true, _anglePositionOfCBCP must hold
    ''' C and gamma.
    ''' </summary>
    Private _showPositionOfCBCP                         As Boolean                      = False
    Private _anglePositionOfCBCP()                      As Double

#End Region

#Region "5.) Form properties --, load ---------------------------------------------------------------------------------------------"

    ''' <summary>
    ''' The order matters. The environment decides which numeric fields are visible, the starting
    ''' values fill the fields Paint reads, and only then are the images and border strips added.
    ''' </summary>
    Private Sub _3DPlotter_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        set_app_enviroment_properties()
        set_starting_properties()
        set_window_design()
        set_window_borders()
    End Sub

    ''' <summary>
    ''' Only the exact strings "Debug" and "Released" change anything here. Any other value leaves
    ''' the five numeric fields as the designer created them.
    ''' </summary>
    Private Sub set_app_enviroment_properties()
        Select Case app_enviroment
            Case "Debug"
                NumericUpDown1.Visible = True
                NumericUpDown2.Visible = True

                nud_fov.Visible = True
                nud_CameraY_Pos.Visible = True
                nud_CameraX_Pos.Visible = True
            Case "Released"
                NumericUpDown1.Visible = False
                NumericUpDown2.Visible = False

                nud_fov.Visible = False
                nud_CameraY_Pos.Visible = False
                nud_CameraX_Pos.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Each Image.FromFile call throws inside Load for an empty or unreadable path, so all three
    ''' icon properties must be set beforehand.
    ''' </summary>
    Private Sub set_window_design()
        pnlCaption.BackColor = _WindowForm_HeaderColor

        closePanel.BackgroundImage = Image.FromFile(_ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(_ControlPanel_MinimizePanel_Icon)
        maximazePanel.BackgroundImage = Image.FromFile(_ControlPanel_MaximazePanel_Icon)

        pnl_GlControl.BackColor = _diagram_color

        Me.Icon = Form_Icon
    End Sub

    ''' <summary>
    ''' Four one-pixel panels give the frameless form a visible outline. Anchors keep them on their
    ''' edges as the form resizes, and BringToFront keeps them above the caption, menu and GL panel.
    ''' </summary>
    Private Sub set_window_borders()
        Dim upperBorder As New Panel()
        Dim bottomBorder As New Panel()
        Dim rightBorder As New Panel()
        Dim leftBorder As New Panel()

        ' Lengths and positions come from the form Size at Load time. After that, only anchoring
        ' moves or stretches the strips.
        bottomBorder.Size =         New Size(Size.Width, 1)
        bottomBorder.Location =     New Point(0, Size.Height - 1)
        bottomBorder.BackColor =    _WindowForm_BorderColor
        bottomBorder.Anchor =       AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(bottomBorder)
        bottomBorder.BringToFront()

        upperBorder.Size =          New Size(Size.Width, 1)
        upperBorder.Location =      New Point(0, 0)
        upperBorder.BackColor =     _WindowForm_BorderColor
        upperBorder.Anchor =        AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(upperBorder)
        upperBorder.BringToFront()

        leftBorder.Size =           New Size(1, Size.Height)
        leftBorder.Location =       New Point(0, 0)
        leftBorder.BackColor =      _WindowForm_BorderColor
        leftBorder.Anchor =         AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(leftBorder)
        leftBorder.BringToFront()

        rightBorder.Size =          New Size(1, Size.Height)
        rightBorder.Location =      New Point(Size.Width - 1, 0)
        rightBorder.BackColor =     _WindowForm_BorderColor
        rightBorder.Anchor =        AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(rightBorder)
        rightBorder.BringToFront()

    End Sub

    ''' <summary>
    ''' Seeds the values Paint reads. NumericUpDown1 = 80 and NumericUpDown2 = 30 give starting
    ''' rotations of 90 − 80 = 10° about Z and 360 − 30 = 330° about Y.
    ''' </summary>
    Private Sub set_starting_properties()
        ' The minimum equals the normal size of 1102 × 667, so a drag-resize can never go below
        ' the size Normalize_WindowForm restores.
        Me.MinimumSize = New Size(WindowSize_Width, WindowSize_Height)

        GlControl1.Width =  854
        GlControl1.Height = 563

        ' Wide ranges are needed because mouse drags add to these values without wrapping.
        ' NumericUpDown throws when it is assigned a value outside Minimum..Maximum.
        NumericUpDown1.Minimum = -10000
        NumericUpDown1.Maximum = +10000
        NumericUpDown2.Minimum = -10000
        NumericUpDown2.Maximum = +10000

        NumericUpDown1.Value = 180 - 100
        NumericUpDown2.Value = +30

        nud_CameraX_Pos.Maximum = 10000
        nud_CameraX_Pos.Minimum = -10000
        nud_CameraX_Pos.Value = 0

        nud_CameraY_Pos.Maximum = 10000
        nud_CameraY_Pos.Minimum = -10000
        nud_CameraY_Pos.Value = 0


        ' Field of view in radians, with three decimals so the 0.01 zoom steps show; 0.86 rad is
        ' about 49°. OpenTK's CreatePerspectiveFieldOfView rejects values at or below 0 or above
        ' π, so Paint needs the value to stay inside that range.
        nud_fov.DecimalPlaces = 3

        nud_fov.Maximum = 10000
        nud_fov.Minimum = -10000

        nud_fov.Value = 0.86

        ' The arrow glyphs are set in code; the designer leaves "1" on every camera button.
        btn_CameraUp.Text = "↑"
        btn_CameraDown.Text = "↓"
        btn_CameraLeft.Text = "←"
        btn_CameraRight.Text = "→"
        btn_CameraUpLeft.Text = "↖"
        btn_CameraUpRight.Text = "↗"
        btn_CameraDownLeft.Text = "↙"
        btn_CameraDownRight.Text = "↘"

        btn_CameraReset.Text = "•"
        ' Requests a first paint with the starting rotation, field of view and camera target.
        GlControl1.Invalidate()
    End Sub

    ''' <summary>
    ''' Plain string consulted once, in set_app_enviroment_properties during Load.
    ''' </summary>
    Public Property app_enviroment() As String
        Get
            Return _app_envoriment
        End Get
        Set(ByVal value As String)
            _app_envoriment = value
        End Set
    End Property

    Public Property Axis_Color() As Color
        Get
            Return _Axis_Color
        End Get
        Set(ByVal value As Color)
            _Axis_Color = value
        End Set
    End Property

    Public Property WireFrame_Color() As Color
        Get
            Return _WireFrame_Color
        End Get
        Set(ByVal value As Color)
            _WireFrame_Color = value
        End Set
    End Property

    Public Property Grid_Color() As Color
        Get
            Return _Grid_Color
        End Get
        Set(ByVal value As Color)
            _Grid_Color = value
        End Set
    End Property

    Public Property Shape_Color() As Color
        Get
            Return _Shape_Color
        End Get
        Set(ByVal value As Color)
            _Shape_Color = value
        End Set
    End Property

    Public Property diagram_color() As Color
        Get
            Return _diagram_color
        End Get
        Set(ByVal value As Color)
            _diagram_color = value
        End Set
    End Property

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

    Public Property ControlPanel_MaximazePanel_Icon() As String
        Get
            Return _ControlPanel_MaximazePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_MaximazePanel_Icon = value
        End Set
    End Property

    Public Property ControlPanel_NormalizePanel_Icon() As String
        Get
            Return _ControlPanel_NormalizePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_NormalizePanel_Icon = value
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

    ''' <summary>
    ''' Setting a direction also sets the cursor. Opposite corners share one diagonal cursor, for
    ''' example TopRight and BottomLeft both get SizeNESW, and None restores the default cursor.
    ''' </summary>
    Public Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            _resizeDir = value
            Select Case value
                Case ResizeDirection.Left, ResizeDirection.Right
                    Me.Cursor = Cursors.SizeWE
                Case ResizeDirection.Top, ResizeDirection.Bottom
                    Me.Cursor = Cursors.SizeNS
                Case ResizeDirection.BottomLeft, ResizeDirection.TopRight
                    Me.Cursor = Cursors.SizeNESW
                Case ResizeDirection.BottomRight, ResizeDirection.TopLeft
                    Me.Cursor = Cursors.SizeNWSE
                Case Else
                    Me.Cursor = Cursors.Default
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The caption buttons are plain panels with background images, so hover feedback is done by
    ''' hand: MouseEnter sets the hover colour and MouseLeave restores the header colour.
    ''' </summary>
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = _WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub maximazePanelPanel_MouseEnter(sender As Object, e As EventArgs) Handles maximazePanel.MouseEnter
        maximazePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub maximazePanel_MouseLeave(sender As Object, e As EventArgs) Handles maximazePanel.MouseLeave
        maximazePanel.BackColor = _WindowForm_HeaderColor
    End Sub

    ''' <summary>
    ''' "Maximized" here means filling the primary screen's working area, not
    ''' FormWindowState.Maximized, so the taskbar stays visible and WindowState stays Normal. If the
    ''' form already has the working-area size, it is put back at the corner when Top or Left is
    ''' non-zero, and restored to normal size otherwise. Any other size maximizes.
    ''' </summary>
    Private Sub maximazePanel_Click(sender As Object, e As EventArgs) Handles maximazePanel.Click
        If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
            If Me.Top <> 0 Or Me.Left <> 0 Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, _ControlPanel_NormalizePanel_Icon)
                Maximize_WindowForm()
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, _ControlPanel_MaximazePanel_Icon)
                Normalize_WindowForm()
            End If
        Else
            libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, _ControlPanel_NormalizePanel_Icon)
            Maximize_WindowForm()
        End If
    End Sub

    ''' <summary>
    ''' Centres the normal size on the primary working area; 333.5 and 551 are half of 667 and 1102.
    ''' With a 1920 × 1040 area, Top = CInt(520 − 333.5) = 186 (CInt rounds halves to even) and Left
    ''' = 960 − 551 = 409.
    ''' </summary>
    Private Sub Normalize_WindowForm()
        Me.Height = WindowSize_Height
        Me.Width = WindowSize_Width

        Me.Top = CInt(Screen.PrimaryScreen.WorkingArea.Height / 2 - 333.5)
        Me.Left = CInt(Screen.PrimaryScreen.WorkingArea.Width / 2 - 551)

        ' The caption buttons are spaced 45 px in from the right edge. For width 1102 the close,
        ' maximize and minimize panels sit at x = 1057, 1012 and 967.
        pnlCaption.Width = WindowSize_Width
        MenuStrip1.Width = WindowSize_Width

        closePanel.Location =       New Point(Me.Width - 45, 1)
        maximazePanel.Location =    New Point(closePanel.Location.X - 45, 1)
        minimizePanel.Location =    New Point(maximazePanel.Location.X - 45, 1)
    End Sub

    ''' <summary>
    ''' Fills the primary working area at (0, 0), so a form shown on another monitor moves to the
    ''' primary one.
    ''' </summary>
    Private Sub Maximize_WindowForm()
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width

        Me.Top = 0
        Me.Left = 0

        pnlCaption.Width = Me.Width
        MenuStrip1.Width = Me.Width

        closePanel.Location =       New Point(Me.Width - 45, 1)
        maximazePanel.Location =    New Point(closePanel.Location.X - 45, 1)
        minimizePanel.Location =    New Point(maximazePanel.Location.X - 45, 1)
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = _WindowForm_HeaderColor
    End Sub

    ''' <summary>
    ''' Uses the real WindowState; restoring from the taskbar brings back whatever size the form had
    ''' before.
    ''' </summary>
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Hands dragging to the OS: once capture is released, the WM_NCLBUTTONDOWN with HTCAPTION is
    ''' treated as a press on a title bar.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ''' <summary>
    ''' Translates the direction into a hit-test code. None leaves result at −1, so no message is
    ''' sent and a plain click on the form body does nothing.
    ''' </summary>
    Private Sub ResizeForm(ByVal direction As ResizeDirection)
        Dim result As Integer = -1
        Select Case direction
            Case ResizeDirection.Left
                result = HTLEFT
            Case ResizeDirection.TopLeft
                result = HTTOPLEFT
            Case ResizeDirection.Top
                result = HTTOP
            Case ResizeDirection.TopRight
                result = HTTOPRIGHT
            Case ResizeDirection.Right
                result = HTRIGHT
            Case ResizeDirection.BottomRight
                result = HTBOTTOMRIGHT
            Case ResizeDirection.Bottom
                result = HTBOTTOM
            Case ResizeDirection.BottomLeft
                result = HTBOTTOMLEFT
        End Select
        If result <> -1 Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, result, 0)
        End If
    End Sub

    ''' <summary>
    ''' Handles both the caption panel and the title label, so a drag from either moves the window.
    ''' Right clicks are ignored, as are presses while WindowState is Maximized.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, _ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, _ControlPanel_MaximazePanel_Icon)
            End If
            MoveForm()
        End If

    End Sub

    ''' <summary>
    ''' Resets the resize direction so the cursor returns to the default whenever the pointer is
    ''' over the caption.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None

    End Sub

    ''' <summary>
    ''' Fires only for presses on the form surface itself, which is exposed just in the strips
    ''' between child controls and the window edge. It starts a native resize in the direction last
    ''' found by Form1_MouseMove.
    ''' </summary>
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, _ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, _ControlPanel_MaximazePanel_Icon)
            End If

            ResizeForm(resizeDir)
        End If
    End Sub

    ''' <summary>
    ''' Corners are tested before edges, so a point within 6 px of two edges picks the diagonal.
    ''' Examples: (3, 3) is TopLeft, (3, 300) is Left and (500, 300) is None. It compares with the
    ''' form Size, which equals the client size because the form has no border.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If e.Location.X < BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopLeft
        ElseIf e.Location.X < BorderWidth And e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomLeft
        ElseIf e.Location.X > Me.Width - BorderWidth And e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomRight
        ElseIf e.Location.X > Me.Width - BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopRight
        ElseIf e.Location.X < BorderWidth Then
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

    Public Property anglePositionOfCBCP As Double()
        Get
            Return _anglePositionOfCBCP
        End Get
        Set(value As Double())
            _anglePositionOfCBCP = value
        End Set
    End Property

    ''' <summary>
    ''' Changing this after transformIntDistr has no effect on the plot until transformIntDistr runs
    ''' again.
    ''' </summary>
    Public Property O_MBCP() As Double
        Get
            Return _O_MBCP
        End Get
        Set(ByVal value As Double)
            _O_MBCP = value
        End Set
    End Property

    ''' <summary>
    ''' Horizontal angles in degrees, used as the azimuth around the Y axis. draw_shape and
    ''' draw_grid join neighbouring angles in index order and never join the last angle back to the
    ''' first. A closed solid therefore needs the first angle repeated at the end, as in 0 … 360.
    ''' </summary>
    Public Property O_HorizontalAngles() As Double()
        Get
            Return _O_HorizontalAngles
        End Get
        Set(ByVal value As Double())
            _O_HorizontalAngles = value
        End Set
    End Property

    ''' <summary>
    ''' Vertical angles in degrees, measured from the −Y direction in scene space. Only entries from
    ''' 0 to 180 start a drawn segment, cell or point; other entries are skipped.
    ''' </summary>
    Public Property O_VerticalAngles() As Double()
        Get
            Return _O_VerticalAngles
        End Get
        Set(ByVal value As Double())
            _O_VerticalAngles = value
        End Set
    End Property

    ''' <summary>
    ''' Each dimension must be at least as long as its angle array, because transformIntDistr reads
    ''' every (h, v) pair.
    ''' </summary>
    Public Property O_IntDistr() As Double(,)
        Get
            Return _O_IntDistr
        End Get
        Set(ByVal value As Double(,))
            _O_IntDistr = value
        End Set
    End Property

    ''' <summary>
    ''' Filled by transformIntDistr. The drawing loops index it with bounds taken from the angle
    ''' arrays, so it must be rebuilt whenever those arrays change size.
    ''' </summary>
    Public Property T_IntDistr() As Double(,)
        Get
            Return _T_IntDistr
        End Get
        Set(ByVal value As Double(,))
            _T_IntDistr = value
        End Set
    End Property

    Public Property showPositionOfMBCP As Boolean
        Get
            Return _showPositionOfMBCP
        End Get
        Set(value As Boolean)
            _showPositionOfMBCP = value
        End Set
    End Property

    ''' <summary>
    ''' Read as C = element 0 and gamma = element 1, in degrees, by drawArrowAtSpecifiedPosition.
    ''' </summary>
    Public Property anglePositionOfMBCP As Double()
        Get
            Return _anglePositionOfMBCP
        End Get
        Set(value As Double())
            _anglePositionOfMBCP = value
        End Set
    End Property

    Public Property showPositionOfCBCP As Boolean
        Get
            Return _showPositionOfCBCP
        End Get
        Set(value As Boolean)
            _showPositionOfCBCP = value
        End Set
    End Property


    ''' <summary>
    ''' Runs once the GL context exists, which LoadTexture needs. It sets the clear colour and
    ''' creates the label texture.
    ''' </summary>
    Private Sub GlControl1_Load(sender As Object, e As EventArgs) Handles GlControl1.Load
        GL.ClearColor(Me.diagram_color)
        Dim texturePath As String = "img/3d_polar_planes.png"

        texture = LoadTexture(texturePath)

        GL.Rotate(360 - NumericUpDown1.Value, 0.0F, 0.0F, 1.0F)
        GL.Rotate(90 - NumericUpDown2.Value, 0.0F, 1.0F, 0.0F)
    End Sub

    ''' <summary>
    ''' Rebuilds all GL state for every frame. Both matrices are reloaded from scratch, so rotations
    ''' never build up across paints.
    ''' </summary>
    Private Sub GlControl1_Paint(sender As Object, e As PaintEventArgs) Handles GlControl1.Paint
        GL.Clear(ClearBufferMask.ColorBufferBit)
        GL.Clear(ClearBufferMask.DepthBufferBit)

        ' Blending lets the transparent parts of the label texture show the scene behind them.
        GL.Enable(EnableCap.Blend)
        GL.BlendFunc(BlendingFactorSrc.SrcAlpha, BlendingFactorDest.OneMinusSrcAlpha)

        GL.Disable(EnableCap.Lighting)
        GL.ShadeModel(ShadingModel.Flat)

        GL.Enable(EnableCap.LineSmooth)

        GL.Enable(EnableCap.Normalize)
        GL.Enable(EnableCap.RescaleNormal)
        GL.Enable(EnableCap.DepthTest)

        ' Perspective projection from nud_fov in radians, with near plane 100 and far plane 10000.
        ' The aspect ratio uses VB's "/", which gives a Double (886 / 618 ≈ 1.43). With the eye at
        ' 300 on +X, the nearest point of the 100-unit circles is 200 away, beyond the near plane.
        Dim projection As Matrix4 = Matrix4.CreatePerspectiveFieldOfView(CSng(nud_fov.Value), GlControl1.Width / GlControl1.Height, 100, 10000)
        ' The eye is fixed at (300, 0, 0) with +Y up, and the target is (0, nud_CameraX_Pos,
        ' nud_CameraY_Pos). So the "X" field pans vertically and the "Y" field pans sideways, one
        ' scene unit per step.
        Dim lookat As Matrix4 = Matrix4.LookAt(300, 0, 0, 0, CSng(nud_CameraX_Pos.Value), CSng(nud_CameraY_Pos.Value), 0, 1, 0)

        GL.MatrixMode(MatrixMode.Projection)
        GL.LoadIdentity()
        GL.LoadMatrix(projection)

        GL.MatrixMode(MatrixMode.Modelview)
        GL.LoadIdentity()
        GL.LoadMatrix(lookat)

        ' The viewport is matched to the control size on every frame, so a resized window needs
        ' only a repaint.
        GL.Viewport(0, 0, GlControl1.Width, GlControl1.Height)

        GL.Enable(EnableCap.DepthTest)
        ' With Less, a fragment at exactly the depth already stored is discarded.
        GL.DepthFunc(DepthFunction.Less)


        ' Z rotation by 90 − NumericUpDown1, then Y rotation by 360 − NumericUpDown2. Because the
        ' Y rotation is issued last, it acts on the vertices first.
        GL.Rotate(90 - NumericUpDown1.Value, 0.0F, 0.0F, 1.0F)
        GL.Rotate(360 - NumericUpDown2.Value, 0.0F, 1.0F, 0.0F)

        ' The menu checks decide what is drawn, and Surface adds grid lines over the triangles.
        ' The designer checks none of them, so until the user picks one only axes, arrows and
        ' labels appear.
        If tsmi_ViewSurface.Checked Then
            draw_shape()
            draw_grid()
        End If
        If tsmi_ViewGrid.Checked Then draw_grid()
        If tsmi_ViewDots.Checked Then draw_dots()

        If tsmi_ViewFrame.Checked Then draw_frame()

        draw_axis()

        ' Both arrows use the same mapping as the data, so each points along its C and gamma
        ' direction at a fixed length of 95.
        If showPositionOfMBCP Then
            drawArrowAtSpecifiedPosition(anglePositionOfMBCP(0), anglePositionOfMBCP(1))
        End If

        If showPositionOfCBCP Then
            drawArrowAtSpecifiedPosition(anglePositionOfCBCP(0), anglePositionOfCBCP(1))
        End If


        ' Labels are drawn last, with texturing enabled only around them, so everything else is
        ' drawn untextured. Any exception here is shown in a message box and the frame is still
        ' swapped.
        Try
            GL.Enable(EnableCap.Texture2D)
            draw_texture()
            GL.Disable(EnableCap.Texture2D)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        ' A swap interval of −1 asks the driver for adaptive vsync where it is supported.
        GraphicsContext.CurrentContext.SwapInterval = -1
        GlControl1.SwapBuffers()

    End Sub

    ''' <summary>
    ''' One GL_LINES batch, in which every two vertices form one segment. It draws three 200-unit
    ''' axes, a semicircle in the XY plane over the +X side with ticks, and a full circle in the XZ
    ''' plane with ticks, all at radius 100.
    ''' </summary>
    Private Sub draw_axis()
        GL.Begin(PrimitiveType.Lines)

        GL.Color3(Axis_Color)
        GL.Vertex3(-100, 0, 0)
        GL.Vertex3(+100, 0, 0)

        GL.Color3(Axis_Color)
        GL.Vertex3(0, 0, -100)
        GL.Vertex3(0, 0, +100)

        GL.Color3(Axis_Color)
        GL.Vertex3(0, -100, 0)
        GL.Vertex3(0, +100, 0)
        Dim angle As Double = 0

        ' 180 one-degree chords from (0, 100, 0) round to (0, −100, 0). The first chord ends at
        ' (sin 1° · 100, cos 1° · 100) ≈ (1.75, 99.98).
        For i As Integer = 0 To 179
            angle = (i) * Math.PI / 180
            GL.Vertex3(Math.Sin(angle) * +100, Math.Cos(angle) * +100, 0)
            angle = (i + 1) * Math.PI / 180
            GL.Vertex3(Math.Sin(angle) * +100, Math.Cos(angle) * +100, 0)
        Next


        ' Thirteen ticks at 0, 15, …, 180 degrees, each running from radius 100 in to 95.
        For i As Integer = 0 To 180 Step 15
            angle = (i) * Math.PI / 180
            GL.Vertex3(Math.Sin(angle) * +100, Math.Cos(angle) * +100, 0)
            GL.Vertex3(Math.Sin(angle) * +95, Math.Cos(angle) * +95, 0)
        Next

        ' 360 one-degree chords closing a full circle in the XZ plane.
        For i As Integer = 0 To 359
            angle = (i) * Math.PI / 180
            GL.Vertex3(Math.Cos(angle) * +100, 0, Math.Sin(angle) * +100)
            angle = (i + 1) * Math.PI / 180
            GL.Vertex3(Math.Cos(angle) * +100, 0, Math.Sin(angle) * +100)
        Next

        ' The −90 offset puts the i = 0 tick at (0, 0, −100). Steps 0 and 360 land on the same
        ' spot, so 25 ticks are drawn at 24 positions.
        For i As Integer = 0 To 360 Step 15
            angle = (i - 90) * Math.PI / 180
            GL.Vertex3(Math.Cos(angle) * +100, 0, Math.Sin(angle) * +100)
            GL.Vertex3(Math.Cos(angle) * +95, 0, Math.Sin(angle) * +95)
        Next
        GL.End()

    End Sub

    ''' <summary>
    ''' Six label quads just outside the axis ends. Each quad shows one horizontal strip of the
    ''' texture, 0.166 high, so the image is read as six stacked labels from top to bottom.
    ''' </summary>
    Private Sub draw_texture()
        ' A gap of 5 beyond radius 100, a quad width of 25 and a quad height of 15. VB's "/"
        ' yields Doubles, so 15 / 2 is 7.5.
        Dim dist_Xdir As Integer = 5
        Dim dist_Ydir As Integer = 25
        Dim dist_Zdir As Integer = 15


        ' Color3 sends only RGB, and Transparent's RGB is white. Under the default modulate
        ' texture mode, the texels therefore keep their own colours.
        GL.Color3(Color.Transparent)
        GL.Begin(PrimitiveType.Quads)
        ' First quad on the x = 105 plane, spanning y −7.5..7.5 and z −12.5..12.5, using texture
        ' strip 0–0.166.
        GL.TexCoord2(1.0F, 0.166F)
        GL.Vertex3(+100 + dist_Xdir, -dist_Zdir / 2, -dist_Ydir / 2)

        GL.TexCoord2(1.0F, 0.0F)
        GL.Vertex3(+100 + dist_Xdir, +dist_Zdir / 2, -dist_Ydir / 2)

        GL.TexCoord2(0.0F, 0.0F)
        GL.Vertex3(+100 + dist_Xdir, +dist_Zdir / 2, +dist_Ydir / 2)

        GL.TexCoord2(0.0F, 0.166F)
        GL.Vertex3(+100 + dist_Xdir, -dist_Zdir / 2, +dist_Ydir / 2)


        ' Second quad on the z = −105 plane, using strip 0.166–0.332.
        GL.TexCoord2(0.0F, 0.166F)
        GL.Vertex3(+dist_Ydir / 2, +dist_Zdir / 2, -100 - dist_Xdir)
        GL.TexCoord2(1.0F, 0.166F)
        GL.Vertex3(-dist_Ydir / 2, +dist_Zdir / 2, -100 - dist_Xdir)
        GL.TexCoord2(1.0F, 0.332F)
        GL.Vertex3(-dist_Ydir / 2, -dist_Zdir / 2, -100 - dist_Xdir)
        GL.TexCoord2(0.0F, 0.332F)
        GL.Vertex3(+dist_Ydir / 2, -dist_Zdir / 2, -100 - dist_Xdir)

        ' Third quad on the x = −105 plane, using strip 0.332–0.498.
        GL.TexCoord2(0.0F, 0.332F)
        GL.Vertex3(-100 - dist_Xdir, +dist_Zdir / 2, -dist_Ydir / 2)
        GL.TexCoord2(0.0F, 0.498F)
        GL.Vertex3(-100 - dist_Xdir, -dist_Zdir / 2, -dist_Ydir / 2)
        GL.TexCoord2(1.0F, 0.498F)
        GL.Vertex3(-100 - dist_Xdir, -dist_Zdir / 2, +dist_Ydir / 2)
        GL.TexCoord2(1.0F, 0.332F)
        GL.Vertex3(-100 - dist_Xdir, +dist_Zdir / 2, +dist_Ydir / 2)

        ' Fourth quad on the z = 105 plane, using strip 0.498–0.664.
        GL.TexCoord2(0.0F, 0.498F)
        GL.Vertex3(-dist_Ydir / 2, +dist_Zdir / 2, +100 + dist_Xdir)
        GL.TexCoord2(1.0F, 0.498F)
        GL.Vertex3(+dist_Ydir / 2, +dist_Zdir / 2, +100 + dist_Xdir)
        GL.TexCoord2(1.0F, 0.664F)
        GL.Vertex3(+dist_Ydir / 2, -dist_Zdir / 2, +100 + dist_Xdir)
        GL.TexCoord2(0.0F, 0.664F)
        GL.Vertex3(-dist_Ydir / 2, -dist_Zdir / 2, +100 + dist_Xdir)
        ' Fifth quad below the −Y axis end: y runs from −100 + 7.5 − 15 + 5 = −102.5 down to −100
        ' − 7.5 − 15 + 5 = −117.5, using strip 0.664–0.83.
        GL.TexCoord2(0.0F, 0.664F)
        GL.Vertex3(-dist_Ydir / 2, -100 + dist_Zdir / 2 - dist_Zdir + dist_Xdir, 0)
        GL.TexCoord2(1.0F, 0.664F)
        GL.Vertex3(+dist_Ydir / 2, -100 + dist_Zdir / 2 - dist_Zdir + dist_Xdir, 0)
        GL.TexCoord2(1.0F, 0.83F)
        GL.Vertex3(+dist_Ydir / 2, -100 - dist_Zdir / 2 - dist_Zdir + dist_Xdir, 0)
        GL.TexCoord2(0.0F, 0.83F)
        GL.Vertex3(-dist_Ydir / 2, -100 - dist_Zdir / 2 - dist_Zdir + dist_Xdir, 0)


        ' Sixth quad above the +Y axis end: y runs from 100 + 15 − 5 + 7.5 = 117.5 down to 102.5,
        ' using strip 0.83–1.
        GL.TexCoord2(0.0F, 0.83F)
        GL.Vertex3(-dist_Ydir / 2, +100 + dist_Zdir - dist_Xdir + dist_Zdir / 2, 0)
        GL.TexCoord2(1.0F, 0.83F)
        GL.Vertex3(+dist_Ydir / 2, +100 + dist_Zdir - dist_Xdir + dist_Zdir / 2, 0)
        GL.TexCoord2(1.0F, 1.0F)
        GL.Vertex3(+dist_Ydir / 2, +100 + dist_Zdir - dist_Xdir - dist_Zdir / 2, 0)
        GL.TexCoord2(0.0F, 1.0F)
        GL.Vertex3(-dist_Ydir / 2, +100 + dist_Zdir - dist_Xdir - dist_Zdir / 2, 0)

        GL.End()
    End Sub

    ''' <summary>
    ''' Draws a shaft from the origin to radius 95 in direction (C, gamma), given in degrees, plus a
    ''' triangular outline as the head. It uses the same spherical mapping and the same (X, −Y, −Z)
    ''' flip as the data, so it points where that sample lies, whatever its intensity.
    ''' </summary>
    Private Sub drawArrowAtSpecifiedPosition(C As Double, gamma As Double)
        Dim D As Double                                                                                                 = 95

        Dim C_rad As Double                                                                                             = C / 180 * Math.PI
        Dim gamma_rad As Double                                                                                         = gamma / 180 * Math.PI

        ' X = r·cos C·sin γ, Y = r·cos γ, Z = r·sin C·sin γ. With C = 0 and γ = 90 the tip is (95,
        ' 0, 0).
        Dim arrowTop_X As Double                                                                                        = D * Math.Cos(C_rad) * Math.Sin(gamma_rad)
        Dim arrowTop_Y As Double                                                                                        = D * Math.Cos(gamma_rad)
        Dim arrowTop_Z As Double                                                                                        = D * Math.Sin(C_rad) * Math.Sin(gamma_rad)

        Dim coneSectionHeight As Double                                                                                 = 10
        Dim coneSectionWidth As Double                                                                                  = 2

        Dim coneSectionGamma_rad As Double

        Dim coneSectionRight_X As Double
        Dim coneSectionRight_Y As Double
        Dim coneSectionRight_Z As Double

        Dim coneSectionLeft_X As Double
        Dim coneSectionLeft_Y As Double
        Dim coneSectionLeft_Z As Double


        ' The two head corners sit at radius 85 and gamma ± 2°. For C = 0, γ = 90 they are drawn
        ' at about (84.95, −2.97, 0) and (84.95, 2.97, 0).
        coneSectionGamma_rad                                                                                            = (gamma - coneSectionWidth) / 180 * Math.PI

        coneSectionRight_X                                                                                              = (D - coneSectionHeight) * Math.Cos(C_rad) * Math.Sin(coneSectionGamma_rad)
        coneSectionRight_Y                                                                                              = (D - coneSectionHeight) * Math.Cos(coneSectionGamma_rad)
        coneSectionRight_Z                                                                                              = (D - coneSectionHeight) * Math.Sin(C_rad) * Math.Sin(coneSectionGamma_rad)

        coneSectionGamma_rad                                                                                            = (gamma + coneSectionWidth) / 180 * Math.PI

        coneSectionLeft_X                                                                                               = (D - coneSectionHeight) * Math.Cos(C_rad) * Math.Sin(coneSectionGamma_rad)
        coneSectionLeft_Y                                                                                               = (D - coneSectionHeight) * Math.Cos(coneSectionGamma_rad)
        coneSectionLeft_Z                                                                                               = (D - coneSectionHeight) * Math.Sin(C_rad) * Math.Sin(coneSectionGamma_rad)


        ' Eight vertices make four segments: the shaft, then the three sides of the head triangle.
        GL.Begin(PrimitiveType.Lines)

        GL.Color3(Axis_Color)

        GL.Vertex3(0, 0, 0)
        GL.Vertex3(arrowTop_X, -arrowTop_Y, -arrowTop_Z)

        GL.Vertex3(arrowTop_X, -arrowTop_Y, -arrowTop_Z)
        GL.Vertex3(coneSectionRight_X, -coneSectionRight_Y, -coneSectionRight_Z)
        GL.Vertex3(coneSectionRight_X, -coneSectionRight_Y, -coneSectionRight_Z)
        GL.Vertex3(coneSectionLeft_X, -coneSectionLeft_Y, -coneSectionLeft_Z)
        GL.Vertex3(coneSectionLeft_X, -coneSectionLeft_Y, -coneSectionLeft_Z)
        GL.Vertex3(arrowTop_X, -arrowTop_Y, -arrowTop_Z)

        GL.End()

    End Sub

    ''' <summary>
    ''' Uploads an image file as a 2D texture and returns its GL name. The texture is left bound,
    ''' which draw_texture relies on.
    ''' </summary>
    Private Function LoadTexture(filepath As String) As Integer
        ' The check only shows a warning; the load continues.
        If Not IO.File.Exists(filepath) Then
            MsgBox("hiba")
        End If
        Dim texture As Integer = GL.GenTexture()

        GL.BindTexture(TextureTarget.Texture2D, texture)

        Dim bmp As New Bitmap(filepath)
        ' Locking as 32bpp ARGB gives B, G, R, A byte order in memory on little-endian machines,
        ' which matches the Bgra upload below.
        Dim data As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadOnly, System.Drawing.Imaging.PixelFormat.Format32bppArgb)

        ' Only mip level 0 is uploaded, and TexImage2D copies the pixels, so the bits can be
        ' unlocked right after.
        GL.TexImage2D(TextureTarget.Texture2D, 0, PixelInternalFormat.Rgba, data.Width, data.Height, 0, OpenTK.Graphics.OpenGL.PixelFormat.Bgra, PixelType.UnsignedByte, data.Scan0)

        bmp.UnlockBits(data)
        bmp.Dispose()

        ' With Repeat wrapping, texture coordinates outside 0..1 wrap around rather than clamp.
        GL.TexParameter(TextureTarget.Texture2D, TextureParameterName.TextureWrapS, Convert.ToInt16(TextureWrapMode.Repeat))
        GL.TexParameter(TextureTarget.Texture2D, TextureParameterName.TextureWrapT, Convert.ToInt16(TextureWrapMode.Repeat))

        ' A linear minifying filter is needed because no mipmaps are uploaded. The default filter
        ' expects mipmaps, and the texture would count as incomplete without this.
        GL.TexParameter(TextureTarget.Texture2D, TextureParameterName.TextureMinFilter, CInt(TextureMinFilter.Linear))
        GL.TexParameter(TextureTarget.Texture2D, TextureParameterName.TextureMagFilter, CInt(TextureMagFilter.Linear))

        Return texture
    End Function

    ''' <summary>
    ''' Draws one curve per horizontal angle, joining consecutive vertical angles, with no lines
    ''' across horizontal angles. Unlike the grid, it includes the last horizontal angle.
    ''' </summary>
    Private Sub draw_frame()
        Dim Hor_Angle As Double         = 0
        Dim Vert_Angle As Double        = 0

        Dim X As Double
        Dim Y As Double
        Dim Z As Double

        ' Each horizontal angle gets its own Begin/End batch of line pairs.
        For Hor_Angle_Cnt As Integer = 0 To O_HorizontalAngles.Length - 1
            Hor_Angle = O_HorizontalAngles(Hor_Angle_Cnt) / 180 * Math.PI
            GL.Begin(PrimitiveType.Lines)

            For Vert_Angle_Cnt As Integer = 0 To O_VerticalAngles.Length - 2
                ' The 0–90 and 90–180 branches compute identical vertices, and an angle of exactly
                ' 90 takes the first. A start angle outside 0..180 emits neither vertex, so the
                ' vertices stay in pairs.
                If O_VerticalAngles(Vert_Angle_Cnt) >= 0 And O_VerticalAngles(Vert_Angle_Cnt) <= 90 Then
                    Vert_Angle = O_VerticalAngles(Vert_Angle_Cnt) / 180 * Math.PI

                    ' For r = 85: C = 0, γ = 0 gives (0, 85, 0), drawn at (0, −85, 0). C = 90, γ =
                    ' 90 gives Z = 85, drawn at (0, 0, −85).
                    X = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt) * Math.Cos(Hor_Angle) * Math.Sin(Vert_Angle)
                    Y = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt) * Math.Cos(Vert_Angle)
                    Z = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt) * Math.Sin(Hor_Angle) * Math.Sin(Vert_Angle)

                    GL.Color3(Grid_Color)
                    GL.Vertex3(X, -Y, -Z)

                    Vert_Angle = O_VerticalAngles(Vert_Angle_Cnt + 1) / 180 * Math.PI

                    X = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt + 1) * Math.Cos(Hor_Angle) * Math.Sin(Vert_Angle)
                    Y = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt + 1) * Math.Cos(Vert_Angle)
                    Z = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt + 1) * Math.Sin(Hor_Angle) * Math.Sin(Vert_Angle)

                    GL.Color3(Grid_Color)
                    GL.Vertex3(X, -Y, -Z)

                ElseIf O_VerticalAngles(Vert_Angle_Cnt) >= 90 And O_VerticalAngles(Vert_Angle_Cnt) <= 180 Then
                    Vert_Angle = O_VerticalAngles(Vert_Angle_Cnt) / 180 * Math.PI

                    X = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt) * Math.Cos(Hor_Angle) * Math.Sin(Vert_Angle)
                    Y = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt) * Math.Cos(Vert_Angle)
                    Z = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt) * Math.Sin(Hor_Angle) * Math.Sin(Vert_Angle)

                    GL.Color3(Grid_Color)
                    GL.Vertex3(X, -Y, -Z)

                    Vert_Angle = O_VerticalAngles(Vert_Angle_Cnt + 1) / 180 * Math.PI

                    X = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt + 1) * Math.Cos(Hor_Angle) * Math.Sin(Vert_Angle)
                    Y = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt + 1) * Math.Cos(Vert_Angle)
                    Z = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt + 1) * Math.Sin(Hor_Angle) * Math.Sin(Vert_Angle)

                    GL.Color3(Grid_Color)
                    GL.Vertex3(X, -Y, -Z)

                End If
            Next
            GL.End()
        Next

        Hor_Angle = 0.0
        Vert_Angle = 0.0

        X = 0.0
        Y = 0.0
        Z = 0.0

    End Sub

    ''' <summary>
    ''' Each cell from (h, v) to (h + 1, v + 1) adds three segments: corner 00 to 01 along the
    ''' vertical angle at h, 01 to 10 as a diagonal, and 10 to 11 along the vertical angle at h + 1.
    ''' Inner meridian segments are therefore drawn twice, and lines of constant vertical angle
    ''' appear only through the diagonals.
    ''' </summary>
    Private Sub draw_grid()
        Dim Hor_Angle_rad As Double = 0
        Dim Ver_Angle_rad As Double = 0
        Dim Hor_Angle_rad_Plus As Double = 0
        Dim Ver_Angle_rad_Plus As Double = 0

        Dim Value_00 As Double
        Dim Value_01 As Double
        Dim Value_10 As Double
        Dim Value_11 As Double

        Dim X As Double
        Dim Y As Double
        Dim Z As Double


        GL.Begin(PrimitiveType.Lines)

        ' Both loops stop one index short so that h + 1 and v + 1 stay inside the arrays.
        For Hor_Angle_Cnt As Integer = 0 To O_HorizontalAngles.Length - 2
            For Vert_Angle_Cnt As Integer = 0 To O_VerticalAngles.Length - 2
                If O_VerticalAngles(Vert_Angle_Cnt) >= 0 And O_VerticalAngles(Vert_Angle_Cnt) <= 90 Then
                    Hor_Angle_rad = O_HorizontalAngles(Hor_Angle_Cnt) / 180 * Math.PI
                    Ver_Angle_rad = O_VerticalAngles(Vert_Angle_Cnt) / 180 * Math.PI

                    Value_00 = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt)
                    Value_01 = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt + 1)
                    Value_10 = T_IntDistr(Hor_Angle_Cnt + 1, Vert_Angle_Cnt)
                    Value_11 = CDbl(T_IntDistr(Hor_Angle_Cnt + 1, Vert_Angle_Cnt + 1))

                    Hor_Angle_rad_Plus = O_HorizontalAngles(Hor_Angle_Cnt + 1) / 180 * Math.PI
                    Ver_Angle_rad_Plus = O_VerticalAngles(Vert_Angle_Cnt + 1) / 180 * Math.PI

                    X = Value_00 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad)
                    Y = Value_00 * Math.Cos(Ver_Angle_rad)
                    Z = Value_00 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad)

                    ' The colour set here stays current for every later vertex in the batch.
                    GL.Color3(Grid_Color)
                    GL.Vertex3(X, -Y, -Z)

                    X = Value_01 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)
                    Y = Value_01 * Math.Cos(Ver_Angle_rad_Plus)
                    Z = Value_01 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)

                    GL.Vertex3(X, -Y, -Z)

                    X = Value_10 * Math.Cos(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)
                    Y = Value_10 * Math.Cos(Ver_Angle_rad)
                    Z = Value_10 * Math.Sin(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)

                    GL.Vertex3(X, -Y, -Z)


                    ' Corners 01 and 10 are emitted again because GL_LINES shares no vertices
                    ' between segments.
                    X = Value_01 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)
                    Y = Value_01 * Math.Cos(Ver_Angle_rad_Plus)
                    Z = Value_01 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)

                    GL.Vertex3(X, -Y, -Z)

                    X = Value_10 * Math.Cos(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)
                    Y = Value_10 * Math.Cos(Ver_Angle_rad)
                    Z = Value_10 * Math.Sin(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)

                    GL.Vertex3(X, -Y, -Z)

                    X = Value_11 * Math.Cos(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad_Plus)
                    Y = Value_11 * Math.Cos(Ver_Angle_rad_Plus)
                    Z = Value_11 * Math.Sin(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad_Plus)

                    GL.Vertex3(X, -Y, -Z)

                ElseIf O_VerticalAngles(Vert_Angle_Cnt) >= 90 And O_VerticalAngles(Vert_Angle_Cnt) <= 180 Then
                    Hor_Angle_rad = O_HorizontalAngles(Hor_Angle_Cnt) / 180 * Math.PI
                    Ver_Angle_rad = O_VerticalAngles(Vert_Angle_Cnt) / 180 * Math.PI

                    Value_00 = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt)
                    Value_01 = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt + 1)
                    Value_10 = T_IntDistr(Hor_Angle_Cnt + 1, Vert_Angle_Cnt)
                    Value_11 = CDbl(T_IntDistr(Hor_Angle_Cnt + 1, Vert_Angle_Cnt + 1))

                    Hor_Angle_rad_Plus = O_HorizontalAngles(Hor_Angle_Cnt + 1) / 180 * Math.PI
                    Ver_Angle_rad_Plus = O_VerticalAngles(Vert_Angle_Cnt + 1) / 180 * Math.PI

                    X = Value_00 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad)
                    Y = Value_00 * Math.Cos(Ver_Angle_rad)
                    Z = Value_00 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad)

                    GL.Color3(Grid_Color)
                    GL.Vertex3(X, -Y, -Z)

                    X = Value_01 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)
                    Y = Value_01 * Math.Cos(Ver_Angle_rad_Plus)
                    Z = Value_01 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)

                    GL.Vertex3(X, -Y, -Z)

                    X = Value_10 * Math.Cos(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)
                    Y = Value_10 * Math.Cos(Ver_Angle_rad)
                    Z = Value_10 * Math.Sin(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)

                    GL.Vertex3(X, -Y, -Z)


                    X = Value_01 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)
                    Y = Value_01 * Math.Cos(Ver_Angle_rad_Plus)
                    Z = Value_01 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)

                    GL.Vertex3(X, -Y, -Z)

                    X = Value_10 * Math.Cos(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)
                    Y = Value_10 * Math.Cos(Ver_Angle_rad)
                    Z = Value_10 * Math.Sin(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)

                    GL.Vertex3(X, -Y, -Z)

                    X = Value_11 * Math.Cos(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad_Plus)
                    Y = Value_11 * Math.Cos(Ver_Angle_rad_Plus)
                    Z = Value_11 * Math.Sin(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad_Plus)

                    GL.Vertex3(X, -Y, -Z)

                End If
            Next
        Next
        GL.End()
    End Sub

    ''' <summary>
    ''' Fills each cell with two triangles, (00, 01, 10) and (01, 10, 11), which together cover the
    ''' quad. Neighbouring cells compute their shared corners with the same formula, so their edges
    ''' meet exactly.
    ''' </summary>
    Private Sub draw_shape()
        Dim Hor_Angle_rad As Double = 0
        Dim Ver_Angle_rad As Double = 0
        Dim Hor_Angle_rad_Plus As Double = 0
        Dim Ver_Angle_rad_Plus As Double = 0

        Dim Value_00 As Double
        Dim Value_01 As Double
        Dim Value_10 As Double
        Dim Value_11 As Double

        Dim X As Double
        Dim Y As Double
        Dim Z As Double


        ' A single Triangles batch in which every three vertices make one triangle, so each cell
        ' must emit exactly six.
        GL.Begin(PrimitiveType.Triangles)

        For Hor_Angle_Cnt As Integer = 0 To O_HorizontalAngles.Length - 2
            For Vert_Angle_Cnt As Integer = 0 To O_VerticalAngles.Length - 2
                If O_VerticalAngles(Vert_Angle_Cnt) >= 0 And O_VerticalAngles(Vert_Angle_Cnt) <= 90 Then
                    Hor_Angle_rad = O_HorizontalAngles(Hor_Angle_Cnt) / 180 * Math.PI
                    Ver_Angle_rad = O_VerticalAngles(Vert_Angle_Cnt) / 180 * Math.PI

                    Value_00 = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt)
                    Value_01 = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt + 1)
                    Value_10 = T_IntDistr(Hor_Angle_Cnt + 1, Vert_Angle_Cnt)
                    Value_11 = CDbl(T_IntDistr(Hor_Angle_Cnt + 1, Vert_Angle_Cnt + 1))

                    Hor_Angle_rad_Plus = O_HorizontalAngles(Hor_Angle_Cnt + 1) / 180 * Math.PI
                    Ver_Angle_rad_Plus = O_VerticalAngles(Vert_Angle_Cnt + 1) / 180 * Math.PI

                    X = Value_00 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad)
                    Y = Value_00 * Math.Cos(Ver_Angle_rad)
                    Z = Value_00 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad)

                    GL.Color3(Shape_Color)
                    GL.Vertex3(X, -Y, -Z)

                    X = Value_01 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)
                    Y = Value_01 * Math.Cos(Ver_Angle_rad_Plus)
                    Z = Value_01 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)

                    GL.Vertex3(X, -Y, -Z)

                    X = Value_10 * Math.Cos(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)
                    Y = Value_10 * Math.Cos(Ver_Angle_rad)
                    Z = Value_10 * Math.Sin(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)

                    GL.Vertex3(X, -Y, -Z)


                    ' The second triangle starts again from corners 01 and 10.
                    X = Value_01 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)
                    Y = Value_01 * Math.Cos(Ver_Angle_rad_Plus)
                    Z = Value_01 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)

                    GL.Vertex3(X, -Y, -Z)

                    X = Value_10 * Math.Cos(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)
                    Y = Value_10 * Math.Cos(Ver_Angle_rad)
                    Z = Value_10 * Math.Sin(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)

                    GL.Vertex3(X, -Y, -Z)

                    X = Value_11 * Math.Cos(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad_Plus)
                    Y = Value_11 * Math.Cos(Ver_Angle_rad_Plus)
                    Z = Value_11 * Math.Sin(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad_Plus)

                    GL.Vertex3(X, -Y, -Z)

                ElseIf O_VerticalAngles(Vert_Angle_Cnt) >= 90 And O_VerticalAngles(Vert_Angle_Cnt) <= 180 Then
                    Hor_Angle_rad = O_HorizontalAngles(Hor_Angle_Cnt) / 180 * Math.PI
                    Ver_Angle_rad = O_VerticalAngles(Vert_Angle_Cnt) / 180 * Math.PI

                    Value_00 = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt)
                    Value_01 = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt + 1)
                    Value_10 = T_IntDistr(Hor_Angle_Cnt + 1, Vert_Angle_Cnt)
                    Value_11 = T_IntDistr(Hor_Angle_Cnt + 1, Vert_Angle_Cnt + 1)

                    Hor_Angle_rad_Plus = O_HorizontalAngles(Hor_Angle_Cnt + 1) / 180 * Math.PI
                    Ver_Angle_rad_Plus = O_VerticalAngles(Vert_Angle_Cnt + 1) / 180 * Math.PI

                    X = Value_00 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad)
                    Y = Value_00 * Math.Cos(Ver_Angle_rad)
                    Z = Value_00 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad)

                    GL.Color3(Shape_Color)
                    GL.Vertex3(X, -Y, -Z)

                    X = Value_01 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)
                    Y = Value_01 * Math.Cos(Ver_Angle_rad_Plus)
                    Z = Value_01 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)

                    GL.Vertex3(X, -Y, -Z)

                    X = Value_10 * Math.Cos(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)
                    Y = Value_10 * Math.Cos(Ver_Angle_rad)
                    Z = Value_10 * Math.Sin(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)

                    GL.Vertex3(X, -Y, -Z)


                    X = Value_01 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)
                    Y = Value_01 * Math.Cos(Ver_Angle_rad_Plus)
                    Z = Value_01 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad_Plus)

                    GL.Vertex3(X, -Y, -Z)

                    X = Value_10 * Math.Cos(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)
                    Y = Value_10 * Math.Cos(Ver_Angle_rad)
                    Z = Value_10 * Math.Sin(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad)

                    GL.Vertex3(X, -Y, -Z)

                    X = Value_11 * Math.Cos(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad_Plus)
                    Y = Value_11 * Math.Cos(Ver_Angle_rad_Plus)
                    Z = Value_11 * Math.Sin(Hor_Angle_rad_Plus) * Math.Sin(Ver_Angle_rad_Plus)

                    GL.Vertex3(X, -Y, -Z)

                End If
            Next
        Next
        GL.End()

    End Sub

    ''' <summary>
    ''' Emits one point per sample (h, v) at its scaled radius, using GL's default point size.
    ''' </summary>
    Private Sub draw_dots()
        Dim Hor_Angle_rad As Double = 0
        Dim Ver_Angle_rad As Double = 0

        Dim Value_00 As Double

        Dim X As Double
        Dim Y As Double
        Dim Z As Double


        GL.Begin(PrimitiveType.Points)

        For Hor_Angle_Cnt As Integer = 0 To O_HorizontalAngles.Length - 1
            For Vert_Angle_Cnt As Integer = 0 To O_VerticalAngles.Length - 1
                If O_VerticalAngles(Vert_Angle_Cnt) >= 0 And O_VerticalAngles(Vert_Angle_Cnt) <= 90 Then
                    Hor_Angle_rad = O_HorizontalAngles(Hor_Angle_Cnt) / 180 * Math.PI
                    Ver_Angle_rad = O_VerticalAngles(Vert_Angle_Cnt) / 180 * Math.PI

                    Value_00 = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt)

                    X = Value_00 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad)
                    Y = Value_00 * Math.Cos(Ver_Angle_rad)
                    Z = Value_00 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad)

                    GL.Color3(Shape_Color)
                    GL.Vertex3(X, -Y, -Z)
                ElseIf O_VerticalAngles(Vert_Angle_Cnt) >= 90 And O_VerticalAngles(Vert_Angle_Cnt) <= 180 Then
                    Hor_Angle_rad = O_HorizontalAngles(Hor_Angle_Cnt) / 180 * Math.PI
                    Ver_Angle_rad = O_VerticalAngles(Vert_Angle_Cnt) / 180 * Math.PI

                    Value_00 = T_IntDistr(Hor_Angle_Cnt, Vert_Angle_Cnt)

                    X = Value_00 * Math.Cos(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad)
                    Y = Value_00 * Math.Cos(Ver_Angle_rad)
                    Z = Value_00 * Math.Sin(Hor_Angle_rad) * Math.Sin(Ver_Angle_rad)

                    GL.Color3(Shape_Color)
                    GL.Vertex3(X, -Y, -Z)
                End If
            Next
        Next
        GL.End()
    End Sub

#End Region

#Region "6.) OpenGL view properties ------------------------------------------------------------------------------------------------"


    ''' <summary>
    ''' Rotation about Z. Unlike NumericUpDown2 it does not wrap, so long drags move it toward its
    ''' ±10000 limits.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        GlControl1.Invalidate()
    End Sub

    ''' <summary>
    ''' Wraps the rotation about Y: a value above 359 becomes 0 and a value below 0 becomes 359. For
    ''' example 355 + 10 = 365 becomes 0, not 5. Assigning inside this handler raises ValueChanged
    ''' again, which then finds the value in range and only invalidates.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown2.ValueChanged
        If NumericUpDown2.Value > 359 Then
            NumericUpDown2.Value = 0
        ElseIf NumericUpDown2.Value < 0 Then
            NumericUpDown2.Value = 359
        End If

        GlControl1.Invalidate()
    End Sub

    ''' <summary>
    ''' Dragging with the left button rotates the plot. Moving 10 px left gives delta_X = +10, so
    ''' NumericUpDown2 rises by 10; moving 5 px up gives delta_Y = +5, so NumericUpDown1 falls by 5.
    ''' Control.MouseButtons reads the live button state.
    ''' </summary>
    Private Sub GlControl1_MouseMove(sender As Object, e As MouseEventArgs) Handles GlControl1.MouseMove
        Dim delta_X = 0
        Dim delta_Y = 0

        If Control.MouseButtons.HasFlag(MouseButtons.Left) Then
            delta_X = current_X - e.X
            delta_Y = current_Y - e.Y

            NumericUpDown2.Value += delta_X
            NumericUpDown1.Value = Math.Max(NumericUpDown1.Minimum, Math.Min(NumericUpDown1.Maximum, NumericUpDown1.Value - delta_Y))
        End If

        ' Updated on every move, with or without a button held, so a drag's first delta is
        ' measured from where the pointer was just before the press.
        current_X = e.Location.X
        current_Y = e.Location.Y

        GlControl1.Invalidate()
    End Sub

#End Region

#Region "8.) Transformation of intensity distribution -----------------------------------------------------------------------------"

    ''' <summary>
    ''' Scales every sample to scene units: T = O / O_MBCP × 85, so 500 cd with a peak of 1000 cd
    ''' becomes 42.5. It must run after the O_ properties are set and before data is drawn.
    ''' </summary>
    Public Sub transformIntDistr()
        Dim T As Double(,) = New Double(O_HorizontalAngles.Length, O_VerticalAngles.Length) {}

        For h_Cnt As Integer = 0 To O_HorizontalAngles.Length - 1
            For v_Cnt As Integer = 0 To O_VerticalAngles.Length - 1
                ' Negative, zero or NaN results go straight into the radii; nothing here clamps
                ' them.
                T(h_Cnt, v_Cnt) = (O_IntDistr(h_Cnt, v_Cnt) / O_MBCP) * IntDistrTransformScaleInPercent
            Next
        Next

        ' Replaces the reference, so the next paint draws the new grid.
        T_IntDistr = T
    End Sub

#End Region

#Region "9.) Event Handlers [Numeric Up Down fields, zoom, camera x,y position] ----------------------------------------------------"

    ''' <summary>
    ''' Paint reads these fields directly, so every change only needs a repaint.
    ''' </summary>
    Private Sub nud_fov_ValueChanged(sender As Object, e As EventArgs) Handles nud_fov.ValueChanged
        GlControl1.Invalidate()
    End Sub
    Private Sub nud_CameraY_Pos_ValueChanged(sender As Object, e As EventArgs) Handles nud_CameraY_Pos.ValueChanged
        GlControl1.Invalidate()
    End Sub

    Private Sub nud_CameraX_Pos_ValueChanged(sender As Object, e As EventArgs) Handles nud_CameraX_Pos.ValueChanged
        GlControl1.Invalidate()
    End Sub
#End Region


#Region "10.) Event Handlers [Camera movement] ------------------------------------------------------------------------------------"

    ''' <summary>
    ''' A Windows Forms timer ticks on the UI thread, so its handler can change controls directly.
    ''' dir is shared by the Click, MouseDown and Tick handlers.
    ''' </summary>
    Private WithEvents cam_Timer As New System.Windows.Forms.Timer
    ''' <summary>
    ''' 50 ms gives up to 20 steps per second, each moving the camera target by one unit.
    ''' </summary>
    Private cam_TimerInterval As Integer = 50
    ''' <summary>
    ''' Selects the move made on each tick; an empty or unknown value makes the tick do nothing.
    ''' </summary>
    Private dir As String = String.Empty

#Region "Single click event handlers"
    ''' <summary>
    ''' Click adds one step of its own, so a quick press still moves the camera once. A longer press
    ''' moves once per tick and then once more on Click.
    ''' </summary>
    Private Sub btn_CameraUp_Click(sender As Object, e As EventArgs) Handles btn_CameraUp.Click
        dir = "Up"
        cam_MoveUp()
    End Sub

    Private Sub btn_CameraDown_Click(sender As Object, e As EventArgs) Handles btn_CameraDown.Click
        dir = "Down"
        cam_MoveDown()
    End Sub

    Private Sub btn_CameraLeft_Click(sender As Object, e As EventArgs) Handles btn_CameraLeft.Click
        dir = "Left"
        cam_MoveLeft()
    End Sub

    Private Sub btn_CameraRight_Click(sender As Object, e As EventArgs) Handles btn_CameraRight.Click
        dir = "Right"
        cam_MoveRight()
    End Sub

    Private Sub btn_CameraUpLeft_Click(sender As Object, e As EventArgs) Handles btn_CameraUpLeft.Click
        dir = "UpLeft"
        cam_MoveUpLeft()
    End Sub

    Private Sub btn_CameraUpRight_Click(sender As Object, e As EventArgs) Handles btn_CameraUpRight.Click
        dir = "UpRight"
        cam_MoveUpRight()
    End Sub

    Private Sub btn_CameraDownLeft_Click(sender As Object, e As EventArgs) Handles btn_CameraDownLeft.Click
        dir = "DownLeft"
        cam_MoveDownLeft()
    End Sub

    Private Sub btn_CameraDownRight_Click(sender As Object, e As EventArgs) Handles btn_CameraDownRight.Click
        dir = "DownRight"
        cam_MoveDownRight()
    End Sub
#End Region

#Region "On mouse down event handlers"
    ''' <summary>
    ''' MouseDown starts the repeat, and the timer keeps running until MouseUp on one of the camera
    ''' buttons stops it.
    ''' </summary>
    Private Sub btn_CameraUp_MouseDown(sender As Object, e As EventArgs) Handles btn_CameraUp.MouseDown
        dir = "Up"
        cam_Timer.Interval = cam_TimerInterval
        cam_Timer.Start()
    End Sub

    Private Sub btn_CameraDown_MouseDown(sender As Object, e As EventArgs) Handles btn_CameraDown.MouseDown
        dir = "Down"
        cam_Timer.Interval = cam_TimerInterval
        cam_Timer.Start()
    End Sub

    Private Sub btn_CameraLeft_MouseDown(sender As Object, e As EventArgs) Handles btn_CameraLeft.MouseDown
        dir = "Left"
        cam_Timer.Interval = cam_TimerInterval
        cam_Timer.Start()
    End Sub

    Private Sub btn_CameraRight_MouseDown(sender As Object, e As EventArgs) Handles btn_CameraRight.MouseDown
        dir = "Right"
        cam_Timer.Interval = cam_TimerInterval
        cam_Timer.Start()
    End Sub

    Private Sub btn_CameraUpLeft_MouseDown(sender As Object, e As EventArgs) Handles btn_CameraUpLeft.MouseDown
        dir = "UpLeft"
        cam_Timer.Interval = cam_TimerInterval
        cam_Timer.Start()
    End Sub

    Private Sub btn_CameraUpRight_MouseDown(sender As Object, e As EventArgs) Handles btn_CameraUpRight.MouseDown
        dir = "UpRight"
        cam_Timer.Interval = cam_TimerInterval
        cam_Timer.Start()
    End Sub

    Private Sub btn_CameraDownLeft_MouseDown(sender As Object, e As EventArgs) Handles btn_CameraDownLeft.MouseDown
        dir = "DownLeft"
        cam_Timer.Interval = cam_TimerInterval
        cam_Timer.Start()
    End Sub

    Private Sub btn_CameraDownRight_MouseDown(sender As Object, e As EventArgs) Handles btn_CameraDownRight.MouseDown
        dir = "DownRight"
        cam_Timer.Interval = cam_TimerInterval
        cam_Timer.Start()
    End Sub
#End Region

    ''' <summary>
    ''' Dispatches on the shared dir string, so the last button pressed decides the direction.
    ''' </summary>
    Private Sub cam_Timer_Tick(sender As Object, e As EventArgs) Handles cam_Timer.Tick
        Select Case dir
            Case "Up"
                cam_MoveUp()
            Case "Down"
                cam_MoveDown()
            Case "Right"
                cam_MoveRight()
            Case "Left"
                cam_MoveLeft()
            Case "UpLeft"
                cam_MoveUpLeft()
            Case "UpRight"
                cam_MoveUpRight()
            Case "DownLeft"
                cam_MoveDownLeft()
            Case "DownRight"
                cam_MoveDownRight()
        End Select
    End Sub

#Region "On mouse up event handler"
    ''' <summary>
    ''' Every move button stops the same shared timer on MouseUp.
    ''' </summary>
    Private Sub btn_CameraUp_MouseUp(sender As Object, e As EventArgs) Handles btn_CameraUp.MouseUp
        cam_Timer.Stop()
    End Sub

    Private Sub btn_CameraDown_MouseUp(sender As Object, e As EventArgs) Handles btn_CameraDown.MouseUp
        cam_Timer.Stop()
    End Sub

    Private Sub btn_CameraLeft_MouseUp(sender As Object, e As EventArgs) Handles btn_CameraLeft.MouseUp
        cam_Timer.Stop()
    End Sub

    Private Sub btn_CameraDownRight_MouseUp(sender As Object, e As EventArgs) Handles btn_CameraDownRight.MouseUp
        cam_Timer.Stop()
    End Sub

    Private Sub btn_CameraDownLeft_MouseUp(sender As Object, e As EventArgs) Handles btn_CameraDownLeft.MouseUp
        cam_Timer.Stop()
    End Sub

    Private Sub btn_CameraUpRight_MouseUp(sender As Object, e As EventArgs) Handles btn_CameraUpRight.MouseUp
        cam_Timer.Stop()
    End Sub

    Private Sub btn_CameraUpLeft_MouseUp(sender As Object, e As EventArgs) Handles btn_CameraUpLeft.MouseUp
        cam_Timer.Stop()
    End Sub
    Private Sub btn_CameraRight_MouseUp(sender As Object, e As EventArgs) Handles btn_CameraRight.MouseUp
        cam_Timer.Stop()
    End Sub
#End Region

#Region "Camera movement calculations"
    ''' <summary>
    ''' Up lowers the aim point, so the plot rises on the screen.
    ''' </summary>
    Private Sub cam_MoveUp()
        nud_CameraX_Pos.Value -= 1
        GlControl1.Invalidate()
    End Sub

    Private Sub cam_MoveDown()
        nud_CameraX_Pos.Value += 1
        GlControl1.Invalidate()
    End Sub

    ''' <summary>
    ''' Right moves the aim toward +Z, which is the screen's left for an eye on +X looking at the
    ''' origin, so the plot moves right.
    ''' </summary>
    Private Sub cam_MoveRight()
        nud_CameraY_Pos.Value += 1
        GlControl1.Invalidate()
    End Sub

    Private Sub cam_MoveLeft()
        nud_CameraY_Pos.Value -= 1
        GlControl1.Invalidate()
    End Sub

    ''' <summary>
    ''' Diagonal moves combine one vertical and one sideways step before a single repaint.
    ''' </summary>
    Private Sub cam_MoveUpLeft()
        nud_CameraY_Pos.Value -= 1
        nud_CameraX_Pos.Value -= 1
        GlControl1.Invalidate()
    End Sub

    Private Sub cam_MoveUpRight()
        nud_CameraY_Pos.Value += 1
        nud_CameraX_Pos.Value -= 1
        GlControl1.Invalidate()
    End Sub

    Private Sub cam_MoveDownLeft()
        nud_CameraY_Pos.Value -= 1
        nud_CameraX_Pos.Value += 1
        GlControl1.Invalidate()
    End Sub

    Private Sub cam_MoveDownRight()
        nud_CameraY_Pos.Value += 1
        nud_CameraX_Pos.Value += 1
        GlControl1.Invalidate()
    End Sub

    ''' <summary>
    ''' Re-aims at the origin; rotation and zoom are unchanged.
    ''' </summary>
    Private Sub btn_CameraReset_Click(sender As Object, e As EventArgs) Handles btn_CameraReset.Click
        nud_CameraY_Pos.Value = 0
        nud_CameraX_Pos.Value = 0
        GlControl1.Invalidate()
    End Sub
#End Region

#End Region

#Region "11.) Event Handlers [Zoom In, Zoom Out] ----------------------------------------------------------------------------------"

    ''' <summary>
    ''' A smaller field of view enlarges the plot: 0.86 becomes 0.85 rad. Each click changes it by
    ''' 0.01 rad.
    ''' </summary>
    Private Sub btn_ZoomIn_Click(sender As Object, e As EventArgs) Handles btn_ZoomIn.Click
        If nud_fov.Value > 0.01D Then nud_fov.Value -= +0.01
        GlControl1.Invalidate()
    End Sub

    Private Sub btn_ZoomOut_Click(sender As Object, e As EventArgs) Handles btn_ZoomOut.Click
        If nud_fov.Value + 0.01D <= CDec(Math.PI) Then nud_fov.Value += +0.01
        GlControl1.Invalidate()
    End Sub

#End Region

#Region "12.) Camera position [TOP, BOTTOM, LEFT, RIGHT] --------------------------------------------------------------------------"

    ''' <summary>
    ''' Presets set both rotation fields. Paint turns them into a Z rotation of 90 − v1 and a Y
    ''' rotation of 360 − v2, so Bottom (0, 0) gives +90° about Z.
    ''' </summary>
    Private Sub tsmi_BottomCam_Click(sender As Object, e As EventArgs) Handles tsmi_BottomCam.Click
        NumericUpDown1.Value = 0
        NumericUpDown2.Value = 0
        GlControl1.Invalidate()
    End Sub

    ''' <summary>
    ''' Top (180, 0) gives −90° about Z, the opposite of Bottom.
    ''' </summary>
    Private Sub tsmi_TopCam_Click(sender As Object, e As EventArgs) Handles tsmi_TopCam.Click
        NumericUpDown1.Value = +180
        NumericUpDown2.Value = 0

        GlControl1.Invalidate()
    End Sub

    ''' <summary>
    ''' Front (90, 0) gives 0° about Z and 360° about Y, so the data is seen as built, from +X.
    ''' </summary>
    Private Sub tsmi_FrontCam_Click(sender As Object, e As EventArgs) Handles tsmi_FrontCam.Click
        NumericUpDown1.Value = +90
        NumericUpDown2.Value = 0

        GlControl1.Invalidate()
    End Sub

    ''' <summary>
    ''' Back (90, 180) gives 180° about Y.
    ''' </summary>
    Private Sub tsmi_BackCam_Click(sender As Object, e As EventArgs) Handles tsmi_BackCam.Click
        NumericUpDown1.Value = +90
        NumericUpDown2.Value = +180

        GlControl1.Invalidate()
    End Sub

    ''' <summary>
    ''' Right (90, 90) gives 270° about Y.
    ''' </summary>
    Private Sub tsmi_RightCam_Click(sender As Object, e As EventArgs) Handles tsmi_RightCam.Click
        NumericUpDown1.Value = +90
        NumericUpDown2.Value = +90

        GlControl1.Invalidate()
    End Sub

    ''' <summary>
    ''' Left (−270, 270) gives 360° about Z and 90° about Y, which is the same as a plain 90° turn
    ''' about Y.
    ''' </summary>
    Private Sub tsmi_LeftCam_Click(sender As Object, e As EventArgs) Handles tsmi_LeftCam.Click
        NumericUpDown1.Value = -270
        NumericUpDown2.Value = +270

        GlControl1.Invalidate()
    End Sub
#End Region

#Region "13.) Camera representation [Surface, Grid, Dot, Frame] ------------------------------------------------------------------"

    ''' <summary>
    ''' The representation items behave like radio buttons: each click leaves exactly one checked,
    ''' and Paint reads the checks directly.
    ''' </summary>
    Private Sub tsmi_ViewSurface_Click(sender As Object, e As EventArgs) Handles tsmi_ViewSurface.Click
        tsmi_ViewSurface.Checked = True
        tsmi_ViewGrid.Checked = False
        tsmi_ViewFrame.Checked = False
        tsmi_ViewDots.Checked = False

        GlControl1.Invalidate()
    End Sub

    Private Sub tsmi_ViewGrid_Click(sender As Object, e As EventArgs) Handles tsmi_ViewGrid.Click
        tsmi_ViewSurface.Checked = False
        tsmi_ViewGrid.Checked = True
        tsmi_ViewFrame.Checked = False
        tsmi_ViewDots.Checked = False

        GlControl1.Invalidate()
    End Sub

    Private Sub tsmi_ViewDots_Click(sender As Object, e As EventArgs) Handles tsmi_ViewDots.Click
        tsmi_ViewSurface.Checked = False
        tsmi_ViewGrid.Checked = False
        tsmi_ViewFrame.Checked = False
        tsmi_ViewDots.Checked = True

        GlControl1.Invalidate()
    End Sub

    Private Sub tsmi_ViewFrame_Click(sender As Object, e As EventArgs) Handles tsmi_ViewFrame.Click
        tsmi_ViewSurface.Checked = False
        tsmi_ViewGrid.Checked = False
        tsmi_ViewFrame.Checked = True
        tsmi_ViewDots.Checked = False

        GlControl1.Invalidate()
    End Sub

#End Region

#Region "14.) 2DPlotter - Planes [camera position top, bottom, left, right] -------------------------------------------------------"

    ''' <summary>
    ''' These buttons set the same values as the matching camera-position menu items.
    ''' </summary>
    Private Sub btn_TopView_Click(sender As Object, e As EventArgs) Handles btn_TopView.Click
        NumericUpDown1.Value = +180
        NumericUpDown2.Value = 0

        GlControl1.Invalidate()
    End Sub

    Private Sub btn_BottomView_Click(sender As Object, e As EventArgs) Handles btn_BottomView.Click
        NumericUpDown1.Value = 0
        NumericUpDown2.Value = 0
        GlControl1.Invalidate()
    End Sub

    Private Sub btn_LeftView_Click(sender As Object, e As EventArgs) Handles btn_LeftView.Click
        NumericUpDown1.Value = -270
        NumericUpDown2.Value = +270
        GlControl1.Invalidate()
    End Sub

    Private Sub btn_RightView_Click(sender As Object, e As EventArgs) Handles btn_RightView.Click
        NumericUpDown1.Value = +90
        NumericUpDown2.Value = +90
        GlControl1.Invalidate()
    End Sub

    Private Sub btn_FrontView_Click(sender As Object, e As EventArgs) Handles btn_FrontView.Click
        NumericUpDown1.Value = +90
        NumericUpDown2.Value = 0
        GlControl1.Invalidate()
    End Sub

    Private Sub btn_BackView_Click(sender As Object, e As EventArgs) Handles btn_BackView.Click
        NumericUpDown1.Value = +90
        NumericUpDown2.Value = +180
        GlControl1.Invalidate()
    End Sub

#End Region

#Region "15.) Position of MBCP "
    ''' <summary>
    ''' Flips only the check mark and the flag. The arrow angles must already be set, because Paint
    ''' reads them whenever the flag is true.
    ''' </summary>
    Private Sub PositionOfMBCPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PositionOfMBCPToolStripMenuItem.Click
        If PositionOfMBCPToolStripMenuItem.Checked = True Then
            PositionOfMBCPToolStripMenuItem.Checked = False
            showPositionOfMBCP = False
        Else
            PositionOfMBCPToolStripMenuItem.Checked = True
            showPositionOfMBCP = True
        End If

        GlControl1.Invalidate()
    End Sub

    ''' <summary>
    ''' Same toggle for the CBCP arrow; anglePositionOfCBCP must hold C and gamma before it is
    ''' switched on.
    ''' </summary>
    Private Sub PositionOfCBCPToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PositionOfCBCPToolStripMenuItem.Click
        If PositionOfCBCPToolStripMenuItem.Checked = True Then
            PositionOfCBCPToolStripMenuItem.Checked = False
            showPositionOfCBCP = False
        Else
            PositionOfCBCPToolStripMenuItem.Checked = True
            showPositionOfCBCP = True
        End If

        GlControl1.Invalidate()
    End Sub
#End Region

    Private Sub _3DPlotter_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
        If maximazePanel.BackgroundImage IsNot Nothing Then maximazePanel.BackgroundImage.Dispose()
    End Sub

End Class
