Imports System.Runtime.InteropServices

''' <summary>
''' Shows a borderless window whose look comes from colour and icon-path properties the caller sets
''' before showing it; set_windows_design applies them once on Load. Dragging the caption panel or
''' title label hands the move to Windows through ReleaseCapture and SendMessage. The close and
''' minimize panels act as caption buttons with hover colours. Mouse moves near the form's edges are
''' sorted into resizeDir, and every grid click clears that grid's selection.
''' </summary>
Public Class EN13201_FORM
    ''' <summary>
    ''' Loaded when the form is constructed, from a path relative to the working directory; a
    ''' missing file makes construction throw before Load runs.
    ''' </summary>
    Private Form_Icon As New Drawing.Icon("img/32_x_32.ico")
    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As System.IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function
    ''' <summary>
    ''' Hover colours are read on every MouseEnter, so a change takes effect at the next hover; on
    ''' MouseLeave the panels return to WindowForm_HeaderColor.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As System.Drawing.Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As System.Drawing.Color
    ''' <summary>
    ''' Both icon paths go to Image.FromFile during Load, so they must name readable image files
    ''' before the form is shown.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    Public Property WindowForm_BorderColor As System.Drawing.Color
    Public Property WindowForm_HeaderColor As System.Drawing.Color

    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum


    ''' <summary>
    ''' Width in pixels of the edge zone that Form1_MouseMove tests against.
    ''' </summary>
    Private Const BorderWidth As Integer = 6
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' Win32 non-client left-button-down message; sent with HTCAPTION, Windows handles the click as
    ''' if it were on a title bar.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTBORDER As Integer = &H12
    Private Const HTBOTTOM As Integer = &HF
    Private Const HTCAPTION As Integer = &H2
    Private Const HTLEFT As Integer = &HA
    Private Const HTRIGHT As Integer = &HB
    Private Const HTTOP As Integer = &HC
    Public Property resizeDir As ResizeDirection
        Get
            Return Me._resizeDir

        End Get
        Set(ByVal value As ResizeDirection)
            Me._resizeDir = value
            ' Every assignment, including the edge directions, resets the cursor to the default
            ' arrow.
            Me.Cursor = Cursors.Default
        End Set
    End Property
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        Me.closePanel.BackColor = Me.ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub
    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        Me.closePanel.BackColor = Me.WindowForm_HeaderColor
    End Sub
    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub
    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        Me.minimizePanel.BackColor = Me.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub
    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        Me.minimizePanel.BackColor = Me.WindowForm_HeaderColor
    End Sub
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub MoveForm()
        ' Releasing the mouse capture the panel took on mouse down lets the next message start the
        ' system's own drag loop, which moves the window until the button is released.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' Dragging is skipped while the window is maximized.
        If (e.Button = MouseButtons.Left) And (Me.WindowState <> FormWindowState.Maximized) Then
            Call MoveForm()
        End If
    End Sub
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        Me.resizeDir = ResizeDirection.None
    End Sub
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Fires only over the form's bare surface, not over child controls. X is tested before Y,
        ' so a corner counts as Left or Right: with Width 900 and BorderWidth 6, X = 897 exceeds
        ' 894 and gives Right even when Y = 2.
        If (e.Location.X < BorderWidth) Then
            Me.resizeDir = ResizeDirection.Left
        ElseIf (e.Location.X > (Me.Width - BorderWidth)) Then
            Me.resizeDir = ResizeDirection.Right
        ElseIf (e.Location.Y < BorderWidth) Then
            Me.resizeDir = ResizeDirection.Top
        ElseIf (e.Location.Y > (Me.Height - BorderWidth)) Then
            Me.resizeDir = ResizeDirection.Bottom
        Else
            Me.resizeDir = ResizeDirection.None
        End If
    End Sub
    Private Sub EN13201_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shrinks the form from its designer size of 1350 by 934. This runs before
        ' set_windows_design, so the border panels are sized to the new bounds.
        Me.Size = New Point(900, 607)
        ' Clears the cell each grid selects when it first appears, so no cell starts highlighted.
        dgv_header_IntClass.ClearSelection()
        dgv_data_IntClass.ClearSelection()
        dgv_GlareClass.ClearSelection()
        Me.set_windows_design()

    End Sub
    Private Sub set_windows_design()

        Me.pnlCaption.BackColor = Me.WindowForm_HeaderColor
        Me.closePanel.BackgroundImage = Drawing.Image.FromFile(Me.ControlPanel_ClosePanel_Icon)
        Me.minimizePanel.BackgroundImage = Drawing.Image.FromFile(Me.ControlPanel_MinimizePanel_Icon)
        Call set_window_borders()
        Me.Icon = Form_Icon
    End Sub
    Private Sub set_window_borders()
        ' Four one-pixel panels draw the frame that the borderless form lacks; their anchors keep
        ' them on the edges when the form is resized.
        Dim topBorderPanel = New Panel()
        Dim bottomBorderPanel = New Panel()
        Dim leftBorderPanel = New Panel()
        Dim rightBorderPanel = New Panel()
        bottomBorderPanel.Size = New System.Drawing.Size(Me.Size.Width, 1)
        bottomBorderPanel.Location = New Point(0, Me.Size.Height - 1)
        bottomBorderPanel.BackColor = Me.WindowForm_BorderColor
        bottomBorderPanel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(bottomBorderPanel)
        ' BringToFront keeps each border above the caption panel, which also starts at the form's
        ' top-left corner.
        bottomBorderPanel.BringToFront()
        topBorderPanel.Size = New System.Drawing.Size(Me.Size.Width, 1)
        topBorderPanel.Location = New Point(0, 0)
        topBorderPanel.BackColor = Me.WindowForm_BorderColor
        topBorderPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(topBorderPanel)
        topBorderPanel.BringToFront()
        leftBorderPanel.Size = New System.Drawing.Size(1, Me.Size.Height)
        leftBorderPanel.Location = New Point(0, 0)
        leftBorderPanel.BackColor = Me.WindowForm_BorderColor
        leftBorderPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(leftBorderPanel)
        leftBorderPanel.BringToFront()
        rightBorderPanel.Size = New System.Drawing.Size(1, Me.Size.Height)
        rightBorderPanel.Location = New Point(Me.Size.Width - 1, 0)
        rightBorderPanel.BackColor = Me.WindowForm_BorderColor
        rightBorderPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(rightBorderPanel)
        rightBorderPanel.BringToFront()

    End Sub

    Private Sub dgv_header_IntClass_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_header_IntClass.CellClick
        ' Clearing after every click stops any cell in this display-only grid from staying
        ' highlighted.
        Me.dgv_header_IntClass.ClearSelection()
    End Sub
    Private Sub dgv_data_IntClass_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_data_IntClass.CellClick
        Me.dgv_data_IntClass.ClearSelection()
    End Sub
    Private Sub dgv_GlareClass_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_GlareClass.CellClick
        Me.dgv_GlareClass.ClearSelection()
    End Sub

    Private Sub tsmi_close_Click(sender As Object, e As EventArgs) Handles tsmi_close.Click
        Me.Close()
    End Sub

    Private Sub EN13201_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
