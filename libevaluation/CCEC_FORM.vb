Imports System.Drawing.Image
Imports System.Runtime.InteropServices

Public Class CCEC_FORM
    ''' <summary>
    ''' Loaded once per instance when the form is constructed; the relative path is resolved against
    ''' the process's current directory, not the executable's folder.
    ''' </summary>
    Private Form_Icon As Drawing.Icon = New Icon("img/32_x_32.ico")

    ''' <summary>
    ''' Both icon paths must be set by the caller before the form loads, because CCEC_Load passes
    ''' them straight to Image.FromFile.
    ''' </summary>
    Private _ControlPanel_ClosePanel_Icon As String = ""
    Private _ControlPanel_MinimizePanel_Icon As String = ""

    ''' <summary>
    ''' Hover colours are applied on MouseEnter; if they are never set, the buttons show the
    ''' colour's default value while hovered.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color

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
    ''' <summary>
    ''' Used for the caption panel and as the colour the close and minimize buttons return to on
    ''' MouseLeave, so the buttons blend back into the caption bar.
    ''' </summary>
    Public Property WindowForm_HeaderColor As Color


    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        ' Restores the header colour rather than any earlier BackColor, so a BackColor set
        ' elsewhere on closePanel is lost after the first hover.
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        WindowState = FormWindowState.Minimized
    End Sub


    ''' <summary>
    ''' ReleaseCapture frees the mouse capture that the pressed control took on MouseDown, so
    ''' Windows can take over the drag.
    ''' </summary>
    <DllImport("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12


    ''' <summary>
    ''' Sends WM_NCLBUTTONDOWN with HTCAPTION, so Windows treats the press as a click on a native
    ''' caption and runs its own move loop until the button is released. Capture must be released
    ''' first, or the message has no effect on the drag.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Handle, &HA1, &H2, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' Dragging is refused while maximized, so a maximized window cannot be pulled off its
        ' full-screen position.
        If e.Button = Windows.Forms.MouseButtons.Left And Not WindowState = FormWindowState.Maximized Then

            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' Only the edges are named; there are no corner values.
    ''' </summary>
    Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ' Border width
    Const BorderWidth As Integer = 6


    Dim _resizeDir As ResizeDirection = ResizeDirection.None

    ''' <summary>
    ''' Every assignment resets the cursor to Default, whatever direction is stored.
    ''' </summary>
    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value
            Cursor = Cursors.Default
        End Set
    End Property


    ''' <summary>
    ''' Coordinates are relative to the form and arrive only while the pointer is over uncovered
    ''' form surface. The X tests come before the Y tests, so a corner point such as (2, 2) counts
    ''' as Left. With Width 1547 and BorderWidth 6, X = 1543 is greater than 1541 and gives Right.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove

        If (e.Location.X < BorderWidth) Then resizeDir = ResizeDirection.Left Else If (e.Location.X > Width - BorderWidth) Then resizeDir = ResizeDirection.Right Else If (e.Location.Y < BorderWidth) Then resizeDir = ResizeDirection.Top Else If (e.Location.Y > Height - BorderWidth) Then resizeDir = ResizeDirection.Bottom Else resizeDir = ResizeDirection.None
    End Sub

    Private Sub tsmi_close_Click(sender As Object, e As EventArgs) Handles tsmi_close.Click
        Close()
    End Sub

    Private Sub CCEC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The colours and icon paths come from properties, so they must be assigned after
        ' construction and before Show.
        pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = FromFile(ControlPanel_MinimizePanel_Icon)
        Icon = Form_Icon

        'Start-Einstellungen 
        '------------------------------
        '=> Informationen unsichtbar machen
        lbl_ValueInfo.Visible = False


        'Fensterumrandung 
        '------------------------------
        set_window_borders()
    End Sub

    ''' <summary>
    ''' Draws a one-pixel frame from four panels, because a borderless form has no frame of its own.
    ''' Each panel is sized from the form's size at load time and anchored to its edges so it
    ''' stretches when the form resizes. BringToFront keeps each line above the caption bar and the
    ''' grid. Every call adds four more panels, and only Load calls it.
    ''' </summary>
    Private Sub set_window_borders()

        Dim border_top As Panel = New Panel()
        Dim border_bottom As Panel = New Panel()
        Dim border_right As Panel = New Panel()
        Dim border_left As Panel = New Panel()

        ' Setzt Breite, Höhe, BackColor und Anchor für Border Bottom 
        '------------------------------------------------------------------------------------------------------
        border_bottom.Size = New Size(Me.Size.Width, 1)
        ' Height - 1 puts the line on the last pixel row; with Height 655 it sits at Y = 654.
        border_bottom.Location = New Point(0, Me.Size.Height - 1)
        border_bottom.BackColor = WindowForm_BorderColor  ' Farbe 
        border_bottom.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(border_bottom)
        border_bottom.BringToFront()


        ' Setzt Breite, Höhe, BackColor und Anchor für Border Top
        '-----------------------------------------------------------------------------------------------------------
        border_top.Size = New Size(Me.Size.Width, 1)
        border_top.Location = New Point(0, 0)
        border_top.BackColor = WindowForm_BorderColor   ' Farbe 
        border_top.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(border_top)
        border_top.BringToFront()


        ' Setzt Breite, Höhe, BackColor und Anchor für Border Left 
        '----------------------------------------------------------------------------------------------------------
        border_left.Size = New Size(1, Me.Size.Height)
        border_left.Location = New Point(0, 0)
        border_left.BackColor = WindowForm_BorderColor   ' Farbe 
        border_left.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(border_left)
        border_left.BringToFront()


        ' Setzt Breite, Höhe, BackColor und Anchor für Border Right 
        '------------------------------------------------------------------------------------------------------------
        border_right.Size = New Size(1, Me.Size.Height)
        ' Width - 1 likewise puts the right line on the last pixel column, X = 1546 for Width
        ' 1547.
        border_right.Location = New Point(Me.Size.Width - 1, 0)
        border_right.BackColor = WindowForm_BorderColor   ' Farbe 
        border_right.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(border_right)
        border_right.BringToFront()


    End Sub

    Private Sub CCEC_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
