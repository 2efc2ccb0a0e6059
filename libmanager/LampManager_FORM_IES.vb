Imports System.Runtime.InteropServices

Partial Public Class LampManager_FORM_IES

    ''' <summary>
    ''' Win32 import that ends mouse capture, so a later WM_NCLBUTTONDOWN can start the system's own
    ''' drag loop for the borderless window.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" (
    ByVal hWnd As IntPtr, ByVal Msg As Integer,
    ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Loaded when the form is constructed, from a path relative to the process's working
    ''' directory, so a missing file makes construction fail before Load runs.
    ''' </summary>
    Dim Form_Icon As Drawing.Icon = New Drawing.Icon("img/32_x_32.ico")

#Region "color and icon settings"
    ''' <summary>
    ''' Holds an image file path. Load passes it to Image.FromFile, so the caller must assign a real
    ''' path before the form is shown.
    ''' </summary>
    Private _ControlPanel_ClosePanel_Icon As String = ""

    ''' <summary>
    ''' Hover colours for the two caption buttons. On mouse leave, each button goes back to
    ''' WindowForm_HeaderColor.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color

    Public Property ControlPanel_ClosePanel_Icon As String
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get
        Set(value As String)
            _ControlPanel_ClosePanel_Icon = value
        End Set
    End Property

    Private _ControlPanel_MinimizePanel_Icon As String = ""


    Public Property ControlPanel_MinimizePanel_Icon As String
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get
        Set(value As String)
            _ControlPanel_MinimizePanel_Icon = value
        End Set
    End Property

    ''' <summary>
    ''' The caller is expected to set both colours before Show, because Load and set_window_borders
    ''' read them once at that point.
    ''' </summary>
    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color


    ''' <summary>
    ''' Order matters: the header colour and both icons are applied first, then the borders are
    ''' measured from the form's size as it is at Load time.
    ''' </summary>
    Private Sub Miscellaneous_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pnlCaption.BackColor = WindowForm_HeaderColor

        closePanel.BackgroundImage =
                System.Drawing.Image.FromFile(ControlPanel_ClosePanel_Icon)

        minimizePanel.BackgroundImage =
                System.Drawing.Image.FromFile(ControlPanel_MinimizePanel_Icon)


        ' Needed because FormBorderStyle is None, so the form would otherwise have no visible
        ' edge.
        set_window_borders()
        Me.Icon = Form_Icon

    End Sub

    ''' <summary>
    ''' Builds four 1-pixel panels on the form's edges. For a 600x421 form, the bottom panel sits at
    ''' (0,420) with size 600x1 and the right panel at (599,0) with size 1x421. Their anchors
    ''' stretch them when the form resizes.
    ''' </summary>
    Private Sub set_window_borders()
        Dim TopBorderPanel As New Panel
        Dim BottomBorderPanel As New Panel
        Dim RightBorderPanel As New Panel
        Dim LeftBorderPanel As New Panel

        BottomBorderPanel.Size = New Size(Me.Size.Width, 1)
        BottomBorderPanel.Location = New Point(0, Me.Size.Height - 1)
        BottomBorderPanel.BackColor = WindowForm_BorderColor
        BottomBorderPanel.Anchor = AnchorStyles.Left + AnchorStyles.Right + AnchorStyles.Bottom

        Me.Controls.Add(BottomBorderPanel)
        ' BringToFront keeps the line above children that reach the edge, such as pnlCaption at
        ' (0,0), which would otherwise hide the top border.
        BottomBorderPanel.BringToFront()


        TopBorderPanel.Size = New Size(Me.Size.Width, 1)
        TopBorderPanel.Location = New Point(0, 0)
        TopBorderPanel.BackColor = WindowForm_BorderColor
        TopBorderPanel.Anchor = AnchorStyles.Left + AnchorStyles.Right + AnchorStyles.Top

        Me.Controls.Add(TopBorderPanel)
        TopBorderPanel.BringToFront()

        LeftBorderPanel.Size = New Size(1, Me.Size.Height)
        LeftBorderPanel.Location = New Point(0, 0)
        LeftBorderPanel.BackColor = WindowForm_BorderColor
        LeftBorderPanel.Anchor = AnchorStyles.Left + AnchorStyles.Bottom + AnchorStyles.Top

        Me.Controls.Add(LeftBorderPanel)
        LeftBorderPanel.BringToFront()


        RightBorderPanel.Size = New Size(1, Me.Size.Height)
        RightBorderPanel.Location = New Point(Me.Size.Width - 1, 0)
        RightBorderPanel.BackColor = WindowForm_BorderColor
        RightBorderPanel.Anchor = AnchorStyles.Right + AnchorStyles.Bottom + AnchorStyles.Top

        Me.Controls.Add(RightBorderPanel)
        RightBorderPanel.BringToFront()
    End Sub

#End Region

#Region "control panel control"

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        ' Restoring the header colour makes the button blend back into the caption bar.
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub


    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNorm_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region

#Region "form move and resize"

    ''' <summary>
    ''' Width in pixels of the edge zone that Form1_MouseMove checks.
    ''' </summary>
    Private Const BorderWidth As Integer = 6
    Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum
    Private _resizeDir As ResizeDirection = ResizeDirection.None


    ''' <summary>
    ''' The setter stores the direction and always resets the cursor to Default, whatever direction
    ''' is assigned.
    ''' </summary>
    Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
    End Property

    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    ''' <summary>
    ''' The control under the mouse holds capture after MouseDown, so capture is released first.
    ''' Sending WM_NCLBUTTONDOWN with HTCAPTION then makes Windows treat the press as a press on a
    ''' real title bar and move the window.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ''' <summary>
    ''' Wired to both the caption panel and the title label, so a drag that starts on the text also
    ''' moves the window. A maximized window is never moved.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) _
            Handles pnlCaption.MouseDown, lbl_Title.MouseDown

        If e.Button = MouseButtons.Left And
                Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub


    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) _
            Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' Fires only where no child control covers the form. X is tested before Y, so corners resolve
    ''' to Left or Right. With width 600, X=597 exceeds 594 and gives Right.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) _
            Handles Me.MouseMove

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
    ''' The handler runs only when the check state changes. LumenPerLampNUD therefore keeps its
    ''' designer default (editable) until the box is first toggled. After that, unchecked makes it
    ''' read-only.
    ''' </summary>
    Private Sub Miscellaneous_AbsolutePhotometry_CheckedChanged(sender As Object, e As EventArgs) Handles RelativePhotometry_CBX.CheckedChanged
        If RelativePhotometry_CBX.Checked = True Then
            LumenPerLampNUD.ReadOnly = False
        Else
            LumenPerLampNUD.ReadOnly = True
        End If
    End Sub

#End Region

End Class
