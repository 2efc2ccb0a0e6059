''' <summary>
''' Gives the borderless window its own move, resize, minimise, maximise and close behaviour, plus
''' header colours, button icons and one-pixel borders that are applied at load. Mouse moves over
''' the strip along the form's edges set resizeDir, which also picks the cursor. A later left-button
''' press releases mouse capture and sends Windows a non-client button-down message with the
''' matching hit-test code, so Windows runs its own drag. Presses on the caption or title send the
''' caption code instead, which moves the window. The maximised state is judged by comparing size
''' and position with the primary screen's working area. The icon path properties must hold image
''' files before Load runs.
''' </summary>
Public Class PolarDiagram
    ''' <summary>
    ''' Loaded when the form is constructed; the relative path resolves against the process's
    ''' current directory, and Load assigns this icon to the form.
    ''' </summary>
    Dim Form_Icon As New Icon("img/32_x_32.ico")

    ''' <summary>
    ''' Width in pixels of the edge strip in which Form1_MouseMove reports a resize direction; with
    ''' Width 1200, an X of 1195 is greater than 1194 and counts as Right.
    ''' </summary>
    Const BorderWidth As Integer = 6
    ''' <summary>
    ''' Each member except None maps to a cursor in the resizeDir setter and to a hit-test code in
    ''' ResizeForm.
    ''' </summary>
    Enum ResizeDirection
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
    ''' Holds the direction found by the last mouse move; None makes a press do nothing in
    ''' ResizeForm.
    ''' </summary>
    Private _resizeDir As ResizeDirection = ResizeDirection.None

    ''' <summary>
    ''' The normal window size, used by Load and by Normalize_WindowForm to restore and centre the
    ''' window.
    ''' </summary>
    Const WindowSize_Width As Integer = 1200
    Const WindowSize_Height As Integer = 900

    ''' <summary>
    ''' Hover colours for the caption buttons; MouseLeave sets them back to WindowForm_HeaderColor,
    ''' which Load also gives the caption, so the buttons blend back into it.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
    ''' <summary>
    ''' Image file paths read with Image.FromFile. The Normalize image is shown while the window
    ''' fills the working area, and the Maximaze image is shown otherwise.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    Public Property ControlPanel_NormalizePanel_Icon As String = ""

    Public Property ControlPanel_MaximazePanel_Icon As String = ""
    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color

    'Funktionen um Programm verschieben und größenändern zu können
    Public Declare Auto Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' Used only to send WM_NCLBUTTONDOWN, so that Windows treats a press in the client area as a
    ''' press on the title bar or a frame edge.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Standard Win32 message and hit-test values; sending a hit-test code with WM_NCLBUTTONDOWN
    ''' starts the matching system move or size loop.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTBOTTOMLEFT As Integer = 16
    Const HTBOTTOMRIGHT As Integer = 17
    Const HTCAPTION As Integer = 2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12
    Const HTTOPLEFT As Integer = 13
    Const HTTOPRIGHT As Integer = 14

    ''' <summary>
    ''' Setting the direction also sets the cursor. Opposite edges share a cursor: Left and Right
    ''' use SizeWE, Top and Bottom use SizeNS, BottomLeft and TopRight use SizeNESW, and TopLeft and
    ''' BottomRight use SizeNWSE.
    ''' </summary>
    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get

        Set(value As ResizeDirection)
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

                ' None restores the arrow cursor when the pointer leaves the edge strip.
                Case Else
                    Me.Cursor = Cursors.Default
            End Select
        End Set
    End Property

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles pnl_CloseWindow.MouseEnter
        pnl_CloseWindow.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles pnl_CloseWindow.MouseLeave
        pnl_CloseWindow.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles pnl_CloseWindow.Click
        Close()
    End Sub

    Private Sub maximazePanelPanel_MouseEnter(sender As Object, e As EventArgs) Handles pnl_MaximazeWindow.MouseEnter
        pnl_MaximazeWindow.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub maximazePanel_MouseLeave(sender As Object, e As EventArgs) Handles pnl_MaximazeWindow.MouseLeave
        pnl_MaximazeWindow.BackColor = WindowForm_HeaderColor
    End Sub

    ''' <summary>
    ''' The window counts as maximised when its size equals the working area. In that case, a window
    ''' at Top 0 and Left 0 is normalised. A full-size window that has moved away from either axis is
    ''' snapped back to fill the screen. Any other size is maximised.
    ''' </summary>
    Private Sub maximazePanel_Click(sender As Object, e As EventArgs) Handles pnl_MaximazeWindow.Click

        If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And
           Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then

            If Me.Top <> 0 Or Me.Left <> 0 Then
                libcore.GlobalFunctions.replaceBackgroundImage(pnl_MaximazeWindow, ControlPanel_NormalizePanel_Icon)
                Maximize_WindowForm()

            Else
                libcore.GlobalFunctions.replaceBackgroundImage(pnl_MaximazeWindow, ControlPanel_MaximazePanel_Icon)
                Normalize_WindowForm()
            End If

        Else
            libcore.GlobalFunctions.replaceBackgroundImage(pnl_MaximazeWindow, ControlPanel_NormalizePanel_Icon)
            Maximize_WindowForm()
        End If

    End Sub

    ''' <summary>
    ''' Centres the fixed size in the working area. For a 1920×1040 area, Top is 520 − 450 = 70 and
    ''' Left is 960 − 600 = 360. The caption buttons are then placed 45 px apart from the right
    ''' edge, at X values of 1155, 1110 and 1065.
    ''' </summary>
    Private Sub Normalize_WindowForm()
        Me.Height = WindowSize_Height
        Me.Width = WindowSize_Width
        Me.Top = Screen.PrimaryScreen.WorkingArea.Height / 2 - WindowSize_Height / 2
        Me.Left = Screen.PrimaryScreen.WorkingArea.Width / 2 - WindowSize_Width / 2
        pnlCaption.Width = WindowSize_Width
        MenuStrip1.Width = WindowSize_Width

        pnl_CloseWindow.Location = New Drawing.Point(Me.Width - 45, 1)
        pnl_MaximazeWindow.Location = New Drawing.Point(pnl_CloseWindow.Location.X - 45, 1)
        pnl_MinimazeWindow.Location = New Drawing.Point(pnl_MaximazeWindow.Location.X - 45, 1)
    End Sub

    ''' <summary>
    ''' Fills the working area instead of setting WindowState, so the mouse handlers, which skip
    ''' FormWindowState.Maximized, still allow dragging and resizing from this state.
    ''' </summary>
    Private Sub Maximize_WindowForm()
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width
        Me.Top = 0
        Me.Left = 0
        pnlCaption.Width = Me.Width
        MenuStrip1.Width = Me.Width

        pnl_CloseWindow.Location = New Drawing.Point(Me.Width - 45, 1)
        pnl_MaximazeWindow.Location = New Drawing.Point(pnl_CloseWindow.Location.X - 45, 1)
        pnl_MinimazeWindow.Location = New Drawing.Point(pnl_MaximazeWindow.Location.X - 45, 1)
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles pnl_MinimazeWindow.MouseEnter
        pnl_MinimazeWindow.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles pnl_MinimazeWindow.MouseLeave
        pnl_MinimazeWindow.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles pnl_MinimazeWindow.Click
        ' Uses WindowState so that Windows restores the form from the taskbar.
        WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' The pressed control holds mouse capture. Releasing it first lets the system move loop,
    ''' started by HTCAPTION, take over the mouse.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ''' <summary>
    ''' Translates the direction into a hit-test code. The value -1 stands for None, in which case
    ''' no message is sent and the press stays an ordinary click.
    ''' </summary>
    Private Sub ResizeForm(direction As ResizeDirection)
        Dim flag As Integer = -1

        Select Case direction
            Case ResizeDirection.Left
                flag = HTLEFT

            Case ResizeDirection.TopLeft
                flag = HTTOPLEFT

            Case ResizeDirection.Top
                flag = HTTOP

            Case ResizeDirection.TopRight
                flag = HTTOPRIGHT

            Case ResizeDirection.Right
                flag = HTRIGHT

            Case ResizeDirection.BottomRight
                flag = HTBOTTOMRIGHT

            Case ResizeDirection.Bottom
                flag = HTBOTTOM

            Case ResizeDirection.BottomLeft
                flag = HTBOTTOMLEFT
        End Select

        If flag = -1 Then
        Else
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, flag, 0)
        End If

    End Sub

    ''' <summary>
    ''' Runs only for the left button and only when WindowState is not Maximized. The title label
    ''' shares this handler, so dragging the title also moves the window.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        If e.Button = MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And
           Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(pnl_MaximazeWindow, ControlPanel_NormalizePanel_Icon)

            Else
                libcore.GlobalFunctions.replaceBackgroundImage(pnl_MaximazeWindow, ControlPanel_MaximazePanel_Icon)
            End If

            MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' The caption covers the form's top edge strip, so moves over it never reach Form1_MouseMove.
    ''' Clearing the direction here keeps a stale edge cursor and direction from staying active.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' The form itself receives presses only in areas no child control covers. The press uses the
    ''' direction that the last MouseMove stored.
    ''' </summary>
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And
           Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(pnl_MaximazeWindow, ControlPanel_NormalizePanel_Icon)

            Else
                libcore.GlobalFunctions.replaceBackgroundImage(pnl_MaximazeWindow, ControlPanel_MaximazePanel_Icon)
            End If
            ResizeForm(resizeDir)
        End If
    End Sub

    ''' <summary>
    ''' Corners are tested before plain edges, so a point near two edges gets the diagonal. With
    ''' Height 900, a point at X 3, Y 895 passes 3 &lt; 6 and 895 &gt; 894, giving BottomLeft.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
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

    ''' <summary>
    ''' Leaves the menu 2 px narrower than the form. Starting at X 1, it then ends one pixel before
    ''' the right edge, where the border panel sits.
    ''' </summary>
    Private Sub PolarDiagram_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Width = WindowSize_Width
        Me.Height = WindowSize_Height

        MenuStrip1.Width = Me.Width - 2

        pnlCaption.BackColor = WindowForm_HeaderColor

        pnl_CloseWindow.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        pnl_MinimazeWindow.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)
        pnl_MaximazeWindow.BackgroundImage = Image.FromFile(ControlPanel_MaximazePanel_Icon)

        ' Must run after the size is set, because the border panels take their lengths and
        ' positions from Me.Size.
        setFormBorders()

        Me.Icon = Form_Icon
    End Sub

    ''' <summary>
    ''' Adds four 1-px panels in the border colour along the edges. Their anchors stretch them with
    ''' every resize, and BringToFront keeps them above the caption, menu and diagram.
    ''' </summary>
    Private Sub setFormBorders()
        Dim topBorder As New Panel
        Dim bottomBorder As New Panel
        Dim rightBorder As New Panel
        Dim leftBorder As New Panel

        bottomBorder.Size = New Size(Me.Size.Width, 1)
        bottomBorder.Location = New Point(0, Me.Size.Height - 1)
        bottomBorder.BackColor = WindowForm_BorderColor
        bottomBorder.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(bottomBorder)
        bottomBorder.BringToFront()

        topBorder.Size = New Size(Me.Size.Width, 1)
        topBorder.Location = New Point(0, 0)
        topBorder.BackColor = WindowForm_BorderColor
        topBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(topBorder)
        topBorder.BringToFront()

        leftBorder.Size = New Size(1, Me.Size.Height)
        leftBorder.Location = New Point(0, 0)
        leftBorder.BackColor = WindowForm_BorderColor
        leftBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(leftBorder)
        leftBorder.BringToFront()

        rightBorder.Size = New Size(1, Me.Size.Height)
        rightBorder.Location = New Point(Me.Size.Width - 1, 0)
        rightBorder.BackColor = WindowForm_BorderColor
        rightBorder.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(rightBorder)
        rightBorder.BringToFront()
    End Sub

    Private Sub PolarDiagram_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If pnl_MaximazeWindow.BackgroundImage IsNot Nothing Then pnl_MaximazeWindow.BackgroundImage.Dispose()
        If pnl_CloseWindow.BackgroundImage IsNot Nothing Then pnl_CloseWindow.BackgroundImage.Dispose()
        If pnl_MinimazeWindow.BackgroundImage IsNot Nothing Then pnl_MinimazeWindow.BackgroundImage.Dispose()
    End Sub

End Class
