Imports System.Runtime.InteropServices

''' <summary>
''' Borderless window with its own caption bar, drag-to-move and edge resizing. Before the form
''' loads, callers must set the header, border and hover colours and the three caption-button icon
''' paths, because Load reads them straight away.
''' </summary>
Public Class IsoluxDiagram_FORM

#Region "Window_Configuration"
    ' import icons
    Private Form_Icon As New Icon("img/32_x_32.ico")

    '-- RESIZE WINDOW START
    Private Const BorderWidth As Integer = 6
    ''' <summary>
    ''' Names the edge or corner that the pointer is over; None (0) means no resize. ResizeForm
    ''' turns each value into a Win32 hit-test code.
    ''' </summary>
    Public Enum ResizeDirection As Integer
        None = 0
        [Left] = 1
        TopLeft = 2
        [Top] = 3
        TopRight = 4
        [Right] = 5
        BottomRight = 6
        Bottom = 7
        BottomLeft = 8
    End Enum

    ''' <summary>
    ''' Holds the last zone that Form1_MouseMove found. Form1_MouseDown reads it to choose which
    ''' resize to start.
    ''' </summary>
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' Matches the designer's client size of 625 x 714. Load and Normalize_WindowForm use it to
    ''' restore the normal size.
    ''' </summary>
    Private Const WindowSize_Width As Integer = 625
    Private Const WindowSize_Height As Integer = 714

    ''' <summary>
    ''' Both hover colours are Color.Empty until a caller sets them. The caption buttons then show
    ''' that colour on hover.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color

    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color

    ''' <summary>
    ''' These four paths go straight to Image.FromFile, so each must name a readable image before
    ''' the form loads.
    ''' </summary>
    Private _ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_ClosePanel_Icon As String
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_ClosePanel_Icon = value
        End Set
    End Property

    Private _ControlPanel_MinimizePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_MinimizePanel_Icon = value
        End Set
    End Property

    Private _ControlPanel_MaximazePanel_Icon As String = ""
    Public Property ControlPanel_MaximazePanel_Icon As String
        Get
            Return _ControlPanel_MaximazePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_MaximazePanel_Icon = value
        End Set
    End Property

    Private _ControlPanel_NormalizePanel_Icon As String = ""
    Public Property ControlPanel_NormalizePanel_Icon As String
        Get
            Return _ControlPanel_NormalizePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_NormalizePanel_Icon = value
        End Set
    End Property

    ''' <summary>
    ''' WindowForm_HeaderColor is also the colour the caption buttons go back to on mouse leave, so
    ''' they blend with the caption bar again.
    ''' </summary>
    Public Property WindowForm_BorderColor As Color

    Public Property WindowForm_HeaderColor As Color

    ''' <summary>
    ''' Setting the value also sets the cursor to match: horizontal arrows for the side edges,
    ''' vertical for top and bottom, and diagonals for corners. Any other value restores the default
    ''' cursor.
    ''' </summary>
    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            _resizeDir = value
            Select Case value
                Case ResizeDirection.Left
                    Me.Cursor = Cursors.SizeWE
                Case ResizeDirection.Right
                    Me.Cursor = Cursors.SizeWE
                Case ResizeDirection.Top
                    Me.Cursor = Cursors.SizeNS
                Case ResizeDirection.Bottom
                    Me.Cursor = Cursors.SizeNS
                Case ResizeDirection.BottomLeft
                    Me.Cursor = Cursors.SizeNESW
                Case ResizeDirection.TopRight
                    Me.Cursor = Cursors.SizeNESW
                Case ResizeDirection.BottomRight
                    Me.Cursor = Cursors.SizeNWSE
                Case ResizeDirection.TopLeft
                    Me.Cursor = Cursors.SizeNWSE
                Case Else
                    Me.Cursor = Cursors.Default
            End Select
        End Set
    End Property
#End Region

#Region "ControlPanel"

    '----- CONTROL-PANEL BUTTONS START
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    ''' <summary>
    ''' Close goes through the normal FormClosing/FormClosed sequence, just like a system close
    ''' button.
    ''' </summary>
    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Close()
    End Sub

    Private Sub maximazePanelPanel_MouseEnter(sender As Object, e As EventArgs) Handles maximazePanel.MouseEnter
        maximazePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub maximazePanel_MouseLeave(sender As Object, e As EventArgs) Handles maximazePanel.MouseLeave
        maximazePanel.BackColor = WindowForm_HeaderColor
    End Sub

    ''' <summary>
    ''' Maximising here means resizing to the primary working area, so WindowState stays Normal. The
    ''' current state is therefore judged by size. At working-area size and placed at (0,0), the
    ''' window is normalised. If either Top or Left is non-zero, for example after dragging a
    ''' full-size window to (100, 50), it is maximised again so it snaps back.
    ''' </summary>
    Private Sub maximazePanel_Click(sender As Object, e As EventArgs) Handles maximazePanel.Click
        If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And
            Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
            If Me.Top <> 0 Or Me.Left <> 0 Then
                ' The icon is swapped before the resize so that it shows the action the next click
                ' will take.
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
                Maximize_WindowForm()
                Exit Sub
            End If
            libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
            Normalize_WindowForm()
            Exit Sub
        End If
        libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
        Maximize_WindowForm()
    End Sub

    ''' <summary>
    ''' Restores the designer size and centres the window on the primary working area. 357 and 312.5
    ''' are half of 714 and 625, so on a 1080-pixel-high working area Top becomes 540 - 357 = 183.
    ''' </summary>
    Private Sub Normalize_WindowForm()
        Me.Height = WindowSize_Height
        Me.Width = WindowSize_Width
        Me.Top = CInt(Screen.PrimaryScreen.WorkingArea.Height / 2 - 357)
        Me.Left = CInt(Screen.PrimaryScreen.WorkingArea.Width / 2 - 312.5)
        ' The caption panel and menu are widened by hand. The caption buttons are laid out from
        ' the right edge at 45-pixel steps, so at width 625 they sit at X = 580, 535 and 490.
        pnlCaption.Width = WindowSize_Width
        MenuStrip1.Width = WindowSize_Width
        closePanel.Location = New Point(Me.Width - 45, 1)
        maximazePanel.Location = New Point(closePanel.Location.X - 45, 1)
        minimizePanel.Location = New Point(maximazePanel.Location.X - 45, 1)
    End Sub

    ''' <summary>
    ''' Fills the primary working area instead of using FormWindowState.Maximized, so the taskbar
    ''' stays visible. Later code has to compare sizes to tell whether the window is maximised.
    ''' </summary>
    Private Sub Maximize_WindowForm()
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width
        Me.Top = 0
        Me.Left = 0
        pnlCaption.Width = Me.Width
        MenuStrip1.Width = Me.Width
        closePanel.Location = New Point(Me.Width - 45, 1)
        maximazePanel.Location = New Point(closePanel.Location.X - 45, 1)
        minimizePanel.Location = New Point(maximazePanel.Location.X - 45, 1)
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        ' Minimising is the one caption action that uses WindowState. Restoring from the taskbar
        ' brings back the previous size and position.
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region

#Region "windows_functionality"
    <DllImport("user32.DLL")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.DLL")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    ''' <summary>
    ''' After a mouse-down the control holds mouse capture. Releasing it and then posting a
    ''' non-client left-button-down with HTCAPTION makes Windows run its own move loop, as if the
    ''' real title bar had been grabbed.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ''' <summary>
    ''' Maps the direction to the matching HT border code. The -1 sentinel means None sends nothing,
    ''' so a click away from the edges does not start a resize.
    ''' </summary>
    Private Sub ResizeForm(direction As ResizeDirection)
        Dim resizeDir = -1
        Select Case direction
            Case ResizeDirection.Left : resizeDir = HTLEFT
            Case ResizeDirection.TopLeft : resizeDir = HTTOPLEFT
            Case ResizeDirection.Top : resizeDir = HTTOP
            Case ResizeDirection.TopRight : resizeDir = HTTOPRIGHT
            Case ResizeDirection.Right : resizeDir = HTRIGHT
            Case ResizeDirection.BottomRight : resizeDir = HTBOTTOMRIGHT
            Case ResizeDirection.Bottom : resizeDir = HTBOTTOM
            Case ResizeDirection.BottomLeft : resizeDir = HTBOTTOMLEFT
        End Select
        If resizeDir <> -1 Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, resizeDir, 0)
        End If
    End Sub

    ''' <summary>
    ''' Handles both the caption panel and the title label, so dragging on the title text also moves
    ''' the window. Only a left button starts the move.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
            End If
            MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' Sets the direction back to None, which restores the default cursor when the pointer is over
    ''' the caption.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        Me.resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' MouseDown on the form itself starts a native resize in whatever direction the last MouseMove
    ''' recorded. Presses on child controls never reach this handler.
    ''' </summary>
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And
                Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
            End If
            ' When resizeDir is None, ResizeForm does nothing, so a plain click on the form
            ' background only refreshes the maximise icon.
            ResizeForm(resizeDir)
        End If
    End Sub

    ''' <summary>
    ''' Hit-tests the pointer against a BorderWidth-wide band along each edge. Corners are checked
    ''' before sides, so they take priority. With width 625, a point at X = 622, Y = 3 passes X &gt;
    ''' 619 and Y &lt; 6 and becomes TopRight. MouseMove only fires while the pointer is over the
    ''' form surface, not over its child controls.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If e.Location.X < BorderWidth And e.Location.Y < BorderWidth Then
            Me.resizeDir = ResizeDirection.TopLeft
        ElseIf e.Location.X < BorderWidth And e.Location.Y > Me.Height - BorderWidth Then
            Me.resizeDir = ResizeDirection.BottomLeft
        ElseIf e.Location.X > Me.Width - BorderWidth And e.Location.Y > Me.Height - BorderWidth Then
            Me.resizeDir = ResizeDirection.BottomRight
        ElseIf e.Location.X > Me.Width - BorderWidth And e.Location.Y < BorderWidth Then
            Me.resizeDir = ResizeDirection.TopRight
        ElseIf e.Location.X < BorderWidth Then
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
    ''' <summary>
    ''' WM_NCLBUTTONDOWN and the HT values are standard Win32 non-client hit-test codes. Passing one
    ''' as wParam tells Windows which part of the frame was pressed.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTBOTTOMLEFT As Integer = 16
    Private Const HTBOTTOMRIGHT As Integer = 17
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12
    Private Const HTTOPLEFT As Integer = 13
    Private Const HTTOPRIGHT As Integer = 14

    Private Sub tsmi_Close_Click(sender As Object, e As EventArgs) Handles tsmi_Close.Click
        Close()
        MyBase.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Runs once before the form is first shown. Any icon path that is unset or unreadable makes
    ''' Image.FromFile throw here.
    ''' </summary>
    Private Sub IsoluxDiagram_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Width = WindowSize_Width
        Me.Height = WindowSize_Height
        pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)
        maximazePanel.BackgroundImage = Image.FromFile(ControlPanel_MaximazePanel_Icon)
        set_window_borders()
        Icon = Form_Icon
    End Sub

    ''' <summary>
    ''' Draws a 1-pixel frame in WindowForm_BorderColor from four panels, because the form has no
    ''' native border. Each panel is anchored to its edge so it stretches when the form resizes.
    ''' BringToFront keeps each panel above the caption panel and menu strip. Each call adds a new
    ''' set of panels.
    ''' </summary>
    Private Sub set_window_borders()
        Dim Panel_Top As Panel = New Panel
        Dim Panel_Buttom As Panel = New Panel
        Dim Panel_Right As Panel = New Panel
        Dim Panel_Left As Panel = New Panel

        '------------------------------------------ Bottom-Panel - START ------------------------------------------
        Panel_Buttom.Size = New Size(Me.Size.Width, 1)
        ' Placed at Height - 1 so the strip covers the last pixel row. On the 714-high form that
        ' is row 713.
        Panel_Buttom.Location = New System.Drawing.Point(0, Me.Size.Height - 1)

        Panel_Buttom.BackColor = WindowForm_BorderColor

        Panel_Buttom.Anchor = (AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom)
        Me.Controls.Add(Panel_Buttom)
        Panel_Buttom.BringToFront()
        '------------------------------------------ Bottom-Panel - END ------------------------------------------

        '------------------------------------------ Top-Panel - START ------------------------------------------
        Panel_Top.Size = New Size(Me.Size.Width, 1)
        Panel_Top.Location = New System.Drawing.Point(0, 0)

        Panel_Top.BackColor = WindowForm_BorderColor

        Panel_Top.Anchor = (AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top)
        Me.Controls.Add(Panel_Top)
        Panel_Top.BringToFront()
        '------------------------------------------ Top-Panel - END ------------------------------------------

        Panel_Left.Size = New Size(1, Me.Size.Height)
        Panel_Left.Location = New System.Drawing.Point(0, 0)

        Panel_Left.BackColor = WindowForm_BorderColor

        Panel_Left.Anchor = (AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left)
        Me.Controls.Add(Panel_Left)
        Panel_Left.BringToFront()

        Panel_Right.Size = (New Size(1, Me.Size.Height))
        ' Placed at Width - 1, which is column 624 on the 625-wide form.
        Panel_Right.Location = (New System.Drawing.Point(Me.Size.Width - 1, 0))

        Panel_Right.BackColor = WindowForm_BorderColor

        Panel_Right.Anchor = (AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right)
        Me.Controls.Add(Panel_Right)
        Panel_Right.BringToFront()

    End Sub

    Private Sub IsoluxDiagram_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If maximazePanel.BackgroundImage IsNot Nothing Then maximazePanel.BackgroundImage.Dispose()
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
