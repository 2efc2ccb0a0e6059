Imports libcore
Imports System.Windows.Forms
Imports System.Drawing

''' <summary>
''' Borderless form that supplies its own moving, edge resizing and minimize/maximize/close. A mouse
''' move over the bare form surface records an edge or corner in resizeDir. A later left press hands
''' the drag to Windows by posting a fake non-client click with the matching hit-test code. The
''' caption does the same with the caption code, so Windows runs its own move loop.
''' </summary>
Public Class ZonalLumensTable

    '---------------------------------------------------------------BORDER RESIZE Variables---------------------------------------------------------------
    Const BorderWidth As Integer = 6
    ''' <summary>
    ''' Edge or corner under the pointer, where None means the inner area. ResizeForm turns every
    ''' value except None into a Win32 hit-test code.
    ''' </summary>
    Public Enum ResizeDirection
        None = 0
        Left = 1
        TopLeft = 2
        Top = 3
        TopRight = 4
        Right = 5
        BottomRight = 6
        Bottom = 7
        BottomLeft = 8
    End Enum
    ''' <summary>
    ''' Written by Form1_MouseMove and read by Form1_MouseDown, always through the resizeDir
    ''' property so the cursor shape follows the value.
    ''' </summary>
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' Restore size used by SetWindowStyle at load and by Normalize_WindowForm, which also centers
    ''' the window with it.
    ''' </summary>
    Private WindowSize_Width As Integer = 1156
    Private WindowSize_Height As Integer = 770
    'nicht wirklich schön, aber WindowsMessaging Konstanten müssen hier mal an den VB.Net Form angepasst weden -> ist jedem selbst überlassen, ob VB.Net Form oder WinAPI verwendet wird
    Const WM_NCLBUTTONDOWN As Integer = &HA1&
    ''' <summary>
    ''' Win32 hit-test codes passed as wParam with WM_NCLBUTTONDOWN. Windows then behaves as if the
    ''' button went down on that part of a standard frame and starts its own size or move loop.
    ''' </summary>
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
    '---------------------------------------------------------------BORDER RESIZE Variables---------------------------------------------------------------

    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Synchronous send to the window procedure. MoveForm and ResizeForm call ReleaseCapture just
    ''' before it.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Runs the texts first, then the style. The style sets the window size before it builds the
    ''' border lines from it.
    ''' </summary>
    Private Sub ZonalLumensTableForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetWindowLanguage()
        SetWindowStyle()
    End Sub

    ''' <summary>
    ''' Overwrites the designer placeholder texts of the window, title and menu items.
    ''' </summary>
    Private Sub SetWindowLanguage()
        Text = ""

        lblTitle.Text = ""

        tsmiFile.Text = ""
        tsmiExport.Text = ""
        tsmiToClipboard.Text = ""
        tsmiToCSV.Text = ""
        tsmiToTXT.Text = ""
        tsmiClose.Text = ""
        tsmiView.Text = ""
        tsmiAdvancedTable.Text = ""
        tsmiDefaultTable.Text = ""
        tsmiProperties.Text = ""
    End Sub

    ''' <summary>
    ''' The size must be applied first because each border line takes its length and position from
    ''' Size. The anchors then keep the lines on their edges through later resizes and the
    ''' maximize/restore code.
    ''' </summary>
    Private Sub SetWindowStyle()

        '========================================================================================WINDOW SIZE
        Me.Width = Me.WindowSize_Width
        Me.Height = Me.WindowSize_Height
        '========================================================================================WINDOW SIZE

        '========================================================================================WINDOW BORDER
        Dim TopPanel As New Panel
        Dim BottomPanel As New Panel
        Dim RightPanel As New Panel
        Dim LeftPanel As New Panel

        ' One-pixel line on the last row, for example y = 769 at height 770. BringToFront keeps it
        ' above the grid and the caption.
        BottomPanel.Size = New Size(Size.Width, 1)
        BottomPanel.Location = New Point(0, Size.Height - 1)
        BottomPanel.BackColor = GlobalVariables.WindowBorderColor
        BottomPanel.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        Controls.Add(BottomPanel)
        BottomPanel.BringToFront()

        TopPanel.Size = New Size(Size.Width, 1)
        TopPanel.Location = New Point(0, 0)
        TopPanel.BackColor = GlobalVariables.WindowBorderColor
        TopPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Controls.Add(TopPanel)
        TopPanel.BringToFront()

        LeftPanel.Size = New Size(1, Size.Height)
        LeftPanel.Location = New Point(0, 0)
        LeftPanel.BackColor = GlobalVariables.WindowBorderColor
        LeftPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Controls.Add(LeftPanel)
        LeftPanel.BringToFront()

        RightPanel.Size = New Size(1, Size.Height)
        RightPanel.Location = New Point(Size.Width - 1, 0)
        RightPanel.BackColor = GlobalVariables.WindowBorderColor
        RightPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Controls.Add(RightPanel)
        RightPanel.BringToFront()
        '========================================================================================WINDOW BORDER

        '========================================================================================ICON AND HEADER
        pnlCaption.BackColor = GlobalVariables.WindowHeaderColor
        ' Image.FromFile throws if a configured path does not exist, and the Load handler would
        ' then stop here.
        closePanel.BackgroundImage = Image.FromFile(GlobalVariables.ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(GlobalVariables.ControlPanel_MinimizePanel_Icon)
        maximazePanel.BackgroundImage = Image.FromFile(GlobalVariables.ControlPanel_MaximazePanel_Icon)
        Me.Icon = GlobalVariables.AppIcon
        '========================================================================================ICON AND HEADER
    End Sub

    '---------------------------------------------------------------BORDER RESIZE Functions---------------------------------------------------------------
    Public Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            ' Setting the direction also sets the form cursor, so the user sees which resize a
            ' press would start. None falls to the default arrow.
            _resizeDir = value
            Select Case value
                Case ResizeDirection.Left, ResizeDirection.Right
                    Cursor = Cursors.SizeWE
                Case ResizeDirection.Top, ResizeDirection.Bottom
                    Cursor = Cursors.SizeNS
                Case ResizeDirection.TopRight, ResizeDirection.BottomLeft
                    Cursor = Cursors.SizeNESW
                Case ResizeDirection.BottomRight, ResizeDirection.TopLeft
                    Cursor = Cursors.SizeNWSE
                Case Else
                    Cursor = Cursors.Default
            End Select
        End Set
    End Property

    '--------------------------------------------------------------------------CLOSEPanel
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = GlobalVariables.WindowHeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub
    '--------------------------------------------------------------------------CLOSEPanel

    '------------------------------------------------------------------------MAXIMAZEPANEL
    Private Sub maximazePanelPanel_MouseEnter(sender As Object, e As EventArgs) Handles maximazePanel.MouseEnter
        maximazePanel.BackColor = GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub
    Private Sub maximazePanel_MouseLeave(sender As Object, e As EventArgs) Handles maximazePanel.MouseLeave
        maximazePanel.BackColor = GlobalVariables.WindowHeaderColor
    End Sub

    ''' <summary>
    ''' "Maximized" here means the size equals the primary screen's working area, because
    ''' WindowState is never changed. At that size, the window maximizes again when Top or Left
    ''' is nonzero, which snaps it back to the origin; at 0,0 it is restored. Any other size maximizes.
    ''' </summary>
    Private Sub maximazePanel_Click(sender As Object, e As EventArgs) Handles maximazePanel.Click
        If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
            If Me.Top <> 0 Or Me.Left <> 0 Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, GlobalVariables.ControlPanel_NormalizePanel_Icon)
                Maximize_WindowForm()
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, GlobalVariables.ControlPanel_MaximazePanel_Icon)
                Normalize_WindowForm()
            End If
        Else
            libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, GlobalVariables.ControlPanel_NormalizePanel_Icon)
            Maximize_WindowForm()
        End If
    End Sub

    ''' <summary>
    ''' Centers the restore size on the primary working area. For a 1920x1040 area: Top = 520 - 385
    ''' = 135 and Left = 960 - 578 = 382.
    ''' </summary>
    Private Sub Normalize_WindowForm()
        Me.Height = WindowSize_Height
        Me.Width = WindowSize_Width
        Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height / 2) - (WindowSize_Height / 2))
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width / 2) - (WindowSize_Width / 2))

        ' The caption and menu are resized by hand as well as anchored, so they match the width
        ' exactly.
        pnlCaption.Width = WindowSize_Width

        MenuStrip1.Width = WindowSize_Width

        ' Caption buttons sit 45 px apart, measured from the right edge at y = 1. At width 1156:
        ' close at 1111, maximize at 1066, minimize at 1021.
        closePanel.Location = New Point(Me.Width - 45, 1)
        maximazePanel.Location = New Point(closePanel.Location.X - 45, 1)
        minimizePanel.Location = New Point(maximazePanel.Location.X - 45, 1)
    End Sub
    ''' <summary>
    ''' Fills the working area by setting size and position only, so WindowState stays Normal and
    ''' the move and resize handlers keep working.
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
        minimizePanel.BackColor = GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = GlobalVariables.WindowHeaderColor
    End Sub

    ''' <summary>
    ''' Unlike maximize, this uses the real WindowState, so Windows restores the window from the
    ''' taskbar.
    ''' </summary>
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Must run from a MouseDown while the button is still held. ReleaseCapture drops the capture
    ''' the control took on the press, so Windows accepts the caption click and keeps dragging until
    ''' release.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        ' Das ganze Formular zum Ziehen des Mauszeigers freigeben
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
        ' Klick-Bereich übermitteln (Titelleiste)
    End Sub

    ''' <summary>
    ''' -1 marks None, so a press on the inner area sends nothing.
    ''' </summary>
    Private Sub ResizeForm(ByVal direction As ResizeDirection)
        Dim d As Integer = -1
        Select Case direction
            Case ResizeDirection.Left : d = HTLEFT
            Case ResizeDirection.TopLeft : d = HTTOPLEFT
            Case ResizeDirection.Top : d = HTTOP
            Case ResizeDirection.TopRight : d = HTTOPRIGHT
            Case ResizeDirection.Right : d = HTRIGHT
            Case ResizeDirection.BottomRight : d = HTBOTTOMRIGHT
            Case ResizeDirection.Bottom : d = HTBOTTOM
            Case ResizeDirection.BottomLeft : d = HTBOTTOMLEFT
        End Select
        If d <> -1 Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, d, 0)
        End If
    End Sub

    ''' <summary>
    ''' Only a left press starts a move. The title label is wired in too, so dragging by the text
    ''' also moves the window.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lblTitle.MouseDown
        If e.Button() = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, GlobalVariables.ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, GlobalVariables.ControlPanel_MaximazePanel_Icon)
            End If
            MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' The form's own MouseMove does not fire over child controls, and the caption inherits the
    ''' form cursor. Resetting here clears an edge cursor left over from the top border.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lblTitle.MouseMove
        resizeDir = ResizeDirection.None
    End Sub
    ''' <summary>
    ''' Acts on the direction stored by the last MouseMove. With None, ResizeForm does nothing, so a
    ''' press on the inner area is harmless.
    ''' </summary>
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button() = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, GlobalVariables.ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, GlobalVariables.ControlPanel_MaximazePanel_Icon)
            End If
            ResizeForm(resizeDir)
        End If
    End Sub

    ''' <summary>
    ''' With no border style, client coordinates and Width/Height cover the same area, so the band
    ''' is the outer 6 px. Corners are tested before edges, so a point near two edges counts as a
    ''' corner. For example, at width 1156, X = 1152 and Y = 3 gives TopRight.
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

    Private Sub ZonalLumensTable_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
        If maximazePanel.BackgroundImage IsNot Nothing Then maximazePanel.BackgroundImage.Dispose()
    End Sub

End Class
