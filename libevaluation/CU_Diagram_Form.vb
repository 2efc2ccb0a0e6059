Imports System.Runtime.InteropServices


Public Class CU_Diagram_FORM
    ''' <summary>
    ''' Resolved against the current working directory when the form is constructed, before Load
    ''' runs; Load assigns it as the window icon.
    ''' </summary>
    Dim Form_Icon As Icon = New Icon("img/32_x_32.ico")

    ''' <summary>
    ''' ReleaseCapture and SendMessage are used only by MoveForm, to hand a caption drag over to
    ''' Windows.
    ''' </summary>
    Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Hover colours for the close and minimize panels; callers set them before showing the form,
    ''' otherwise they keep the default empty colour.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As System.Drawing.Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As System.Drawing.Color

    ''' <summary>
    ''' Load passes these paths to Image.FromFile, so they must name readable image files before the
    ''' form is shown.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""

    ''' <summary>
    ''' The header colour paints the caption panel and is restored on the control panels when the
    ''' pointer leaves; the border colour paints the four edge panels.
    ''' </summary>
    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color

    ''' <summary>
    ''' Width in pixels of the edge band that Form1_MouseMove treats as a resize zone.
    ''' </summary>
    Private Const BorderWidth As Integer = 6

    ''' <summary>
    ''' The Win32 non-client left-button-down message; sent with HTCAPTION, it makes Windows run its
    ''' normal title-bar drag loop.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = 161
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    Dim _resizeDir As ResizeDirection = ResizeDirection.None

    ''' <summary>
    ''' Every assignment resets the cursor to Default, so setting a direction records it but never
    ''' shows a resize cursor.
    ''' </summary>
    Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal newVal As ResizeDirection)
            _resizeDir = newVal
            Me.Cursor = Cursors.Default
        End Set
    End Property

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        ' Restoring the header colour makes the panel blend back into the caption bar.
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
    ''' The mouse-down on the caption captured the mouse, so capture is released first; then the
    ''' faked caption click lets Windows move the borderless window until the button is released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' Dragging is skipped while maximized, so the window cannot be pulled out of its maximized
        ' position.
        If e.Button = MouseButtons.Left And WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' Left and right are tested before top and bottom, so corners count as side edges. Example:
    ''' Width 1578, BorderWidth 6, pointer at X 1575, Y 2 gives Right, because 1575 &gt; 1572. The
    ''' event fires only where no child control covers the form.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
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
    ''' Runs once when the form first loads; the colour and icon properties must already be set.
    ''' </summary>
    Private Sub CU_Table_Evolution_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)
        Set_Window_Borders()
        Me.Icon = Form_Icon
    End Sub

    Private Sub CU_Diagram_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

    ''' <summary>
    ''' Adds four 1-pixel panels sized from the form's size at this moment; the anchors keep them on
    ''' the edges when the form is resized.
    ''' </summary>
    Private Sub Set_Window_Borders()
        Dim borderTop As New Panel
        Dim borderBottom As New Panel
        Dim borderRight As New Panel
        Dim borderLeft As New Panel

        Dim thickness As Integer = 1

        With borderBottom
            .Size = New Size(Me.Size.Width, thickness)
            .Location = New Point(0, Me.Size.Height - thickness)
            .BackColor = WindowForm_BorderColor
            .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        End With
        Controls.Add(borderBottom)
        ' BringToFront puts each border above the designer controls, including the caption panel,
        ' so it stays visible.
        borderBottom.BringToFront()

        With borderTop
            .Size = New Size(Me.Size.Width, thickness)
            .Location = New Point(0, 0)
            .BackColor = WindowForm_BorderColor
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        End With
        Controls.Add(borderTop)
        borderTop.BringToFront()

        With borderLeft
            .Size = New Size(thickness, Me.Size.Height)
            .Location = New Point(0, 0)
            .BackColor = WindowForm_BorderColor
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        End With
        Controls.Add(borderLeft)
        borderLeft.BringToFront()

        With borderRight
            .Size = New Size(thickness, Me.Size.Height)
            .Location = New Point(Me.Size.Width - thickness, 0)
            .BackColor = WindowForm_BorderColor
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        End With
        Controls.Add(borderRight)
        borderRight.BringToFront()
    End Sub

    ''' <summary>
    ''' Same effect as clicking the caption's close panel.
    ''' </summary>
    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        Close()
    End Sub
End Class
