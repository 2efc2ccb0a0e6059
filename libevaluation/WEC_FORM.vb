Imports System.Drawing.Image
Imports System.Runtime.InteropServices

''' <summary>
''' Gives a borderless window its own caption behaviour: hover colours and click actions on the
''' close and minimize panels, dragging by the caption, and one-pixel coloured borders. The public
''' colour and icon-path properties must be set before the form is shown, because the Load handler
''' reads them once to paint the header, load both panel images and build the borders. Dragging
''' hands the move to Windows by releasing mouse capture and sending a non-client button-down
''' message as if the caption were pressed. Mouse moves over the form record a resize direction in a
''' property whose setter resets the cursor.
''' </summary>
Public Class WEC_FORM

#Region "Const Win32Api Moving Form"
    ''' <summary>
    ''' Windows message and hit-test codes; MoveForm passes the same values, 0xA1 and 2, as
    ''' literals.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    ''' <summary>
    ''' Releasing capture first lets Windows take over the mouse for its own move loop instead of
    ''' the pressed control keeping it.
    ''' </summary>
    Public Declare Auto Function ReleaseCapture Lib "user32.dll" () As Boolean
    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr,
           ByVal Msg As Integer,
           ByVal wParam As Integer,
           ByVal lParam As Integer) As Integer
#End Region

    ''' <summary>
    ''' Loaded from a relative path when the form is constructed, so a missing file makes
    ''' construction throw rather than Load.
    ''' </summary>
    Private Form_Icon As Icon = New Icon("img/32_x_32.ico")
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
    ''' <summary>
    ''' Both paths must name readable image files before Load, since Image.FromFile is called on
    ''' them there.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color


    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = Me.ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        ' Restores the header colour, not the panel's earlier colour, so the panel blends back
        ' into the caption.
        closePanel.BackColor = Me.WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = Me.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = Me.WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

#Region "Moving Form"
    Private Const BorderWidth As Integer = 6

    Private Sub MoveForm()
        ReleaseCapture()
        ' WM_NCLBUTTONDOWN with HTCAPTION makes Windows treat the press as a caption click and
        ' move the window until the button is released.
        SendMessage(Me.Handle, &HA1, 2, 0)
    End Sub
    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ' The value that reflects the direction
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    Public Overloads Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal Value As ResizeDirection)
            _resizeDir = Value

            ' Every assignment resets the cursor, so each mouse move over the form or caption sets
            ' it back to the default.
            Me.Cursor = Cursors.Default
        End Set
    End Property

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' A maximized window is not dragged.
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        ' Clearing the direction here keeps the caption area from ever counting as a border.
        resizeDir = ResizeDirection.None
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        ' Checks run in order, so corners resolve to Left or Right first; with Width 1547, X below
        ' 6 is Left and X above 1541 is Right. The form has no border, so client coordinates and
        ' outer size line up.
        If e.Location.X < BorderWidth Then
            resizeDir = ResizeDirection.Left
        ElseIf e.Location.X > Width - BorderWidth Then
            resizeDir = ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.Top
        ElseIf e.Location.Y > Height - BorderWidth Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If
    End Sub

#End Region

    Private Sub tsmi_close_Click(sender As Object, e As EventArgs) Handles tsmi_close.Click
        Me.Close()
    End Sub

    Private Sub WEC_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

    Private Sub WEC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pnlCaption.BackColor = Me.WindowForm_HeaderColor
        closePanel.BackgroundImage = FromFile(Me.ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = FromFile(Me.ControlPanel_MinimizePanel_Icon)
        Me.Icon = Me.Form_Icon
        lbl_ValueInfo.Visible = False
        ' Borders are built after the form has its designed size, because each panel is sized from
        ' it.
        Me.set_window_borders()
    End Sub

    Private Sub set_window_borders()

        'Do everything in code as simple as possible
        Dim pnlBottom As New Panel
        Dim pnlTop As New Panel
        Dim pnlRight As New Panel
        Dim pnlLeft As New Panel

        'BOTTOM
        pnlBottom.Size = New Size(Me.Size.Width, 1)
        ' The last pixel row; for a height of 655 the panel sits at y 654.
        pnlBottom.Location = New Point(0, Me.Size.Height - 1)
        pnlBottom.BackColor = Me.WindowForm_BorderColor
        pnlBottom.Anchor = AnchorStyles.Right Or AnchorStyles.Left Or AnchorStyles.Bottom
        Me.Controls.Add(pnlBottom)
        ' BringToFront keeps each border above the caption and grid that share those edge pixels,
        ' and the anchors stretch it when the form resizes.
        pnlBottom.BringToFront()

        'TOP
        pnlTop.Size = New Size(Me.Size.Width, 1)
        pnlTop.Location = New Point(0, 0)
        pnlTop.BackColor = Me.WindowForm_BorderColor
        pnlTop.Anchor = AnchorStyles.Right Or AnchorStyles.Left Or AnchorStyles.Top
        Me.Controls.Add(pnlTop)
        pnlTop.BringToFront()

        'LEFT
        pnlLeft.Size = New Size(1, Me.Size.Height)
        pnlLeft.Location = New Point(0, 0)
        pnlLeft.BackColor = Me.WindowForm_BorderColor
        pnlLeft.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom
        Me.Controls.Add(pnlLeft)
        pnlLeft.BringToFront()

        'RIGHT
        pnlRight.Size = New Size(1, Me.Size.Height)
        pnlRight.Location = New Point(Me.Size.Width - 1, 0)
        pnlRight.BackColor = Me.WindowForm_BorderColor
        pnlRight.Anchor = AnchorStyles.Top Or AnchorStyles.Right Or AnchorStyles.Bottom
        Me.Controls.Add(pnlRight)
        pnlRight.BringToFront()

    End Sub

End Class
