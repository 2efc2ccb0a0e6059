Imports System.Runtime.InteropServices

Public Class Tilting_FORM
    ''' <summary>
    ''' The icon file is read when the form is constructed, from a path relative to the process's
    ''' current directory, so a missing file stops the form from being created; Load then assigns it
    ''' to the window.
    ''' </summary>
    Private Form_Icon As New System.Drawing.Icon("img/32_x_32.ico")
    ''' <summary>
    ''' The hover colours are read on every MouseEnter, so a change takes effect at the next hover,
    ''' while MouseLeave always restores WindowForm_HeaderColor rather than the designer colour.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
    ''' <summary>
    ''' Load passes both icon paths to Image.FromFile, so they must name readable image files before
    ''' the form is shown.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    Public Property WindowForm_BorderColor As Color
    ''' <summary>
    ''' Load copies the header colour into pnlCaption only once, so it must be set before the form
    ''' is shown; the border colour is likewise read only when the edge panels are built.
    ''' </summary>
    Public Property WindowForm_HeaderColor As Color

    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    ''' <summary>
    ''' HTCAPTION is the hit-test code that makes Windows treat a press as one on a real title bar.
    ''' </summary>
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(hWnd As IntPtr, Msg As Integer, wParam As Integer, lParam As Integer) As Integer
    End Function

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub MoveForm()
        ' Releasing the panel's mouse capture first lets the faked caption press start Windows'
        ' own move loop, which follows the mouse until the button is released.
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HTCAPTION, Nothing)
    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' Only a left press starts a drag, and never while maximized, so a maximized window is not
        ' pulled out of place.
        If e.Button = Windows.Forms.MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then MoveForm()
    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        ' The edges are tested in order left, right, top, bottom, so a corner reports its
        ' horizontal side; for example, (3, 3) gives Left, and on a 585-pixel-wide form any X
        ' above 579 gives Right.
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

    Private Sub Tilting_FORM_Load(sender As Object, e As EventArgs) Handles Me.Load
        pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)
        ' The borders are sized from the form's size at Load time, so they must be built after the
        ' form has its final size.
        set_window_borders()
        Me.Icon = Me.Form_Icon
    End Sub

    Private Sub Tilting_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
        Form_Icon.Dispose()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub set_window_borders()
        Dim tp As New Panel
        Dim bp As New Panel
        Dim lp As New Panel
        Dim rp As New Panel
        ' Each edge is a one-pixel panel; for a 585 by 332 form the bottom one sits at Y 331, and
        ' its anchors keep it stretched along that edge when the form is resized.
        bp.Size = New Size(Me.Size.Width, 1)
        bp.Location = New Point(0, Me.Size.Height - 1)
        bp.BackColor = WindowForm_BorderColor
        bp.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        Me.Controls.Add(bp)
        ' BringToFront keeps each edge line above the caption panel and other controls that
        ' overlap the form's edges.
        bp.BringToFront()

        tp.Size = New Size(Me.Size.Width, 1)
        tp.Location = New Point(0, 0)
        tp.BackColor = WindowForm_BorderColor
        tp.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        Me.Controls.Add(tp)
        tp.BringToFront()
        lp.Size = New Size(1, Me.Size.Height)
        lp.Location = New Point(0, 0)
        lp.BackColor = WindowForm_BorderColor
        lp.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(lp)
        lp.BringToFront()
        rp.Size = New Size(1, Me.Size.Height)
        rp.Location = New Point(Me.Size.Width - 1, 0)
        rp.BackColor = WindowForm_BorderColor
        rp.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(rp)
        rp.BringToFront()
    End Sub

    Private _resizeDir As ResizeDirection = ResizeDirection.None

    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value
            ' Each assignment also resets the form's cursor to the default arrow.
            Me.Cursor = Cursors.Default
        End Set
    End Property

    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ''' <summary>
    ''' This is the width in pixels of the band inside each edge that Form1_MouseMove checks.
    ''' </summary>
    Private Const BorderWidth As Integer = 6
End Class
