Option Explicit On

Imports System.Runtime.InteropServices

''' <summary>
''' A borderless form whose own caption panel, hover-coloured close and minimize panels and
''' one-pixel edge panels replace the standard window frame. Dragging the caption or title hands a
''' native title-bar move to Windows through ReleaseCapture and SendMessage. The colour and
''' icon-path properties are read in the Load handler, so the caller must set them before the form
''' is shown. Mouse movement near the form edges records a resize direction in resizeDir, and each
''' assignment resets the cursor.
''' </summary>
Public Class Merge_FORM

    ''' <summary>
    ''' The values are None 0, Left 1, Top 3, Right 5 and Bottom 7, so each direction stays
    ''' distinct.
    ''' </summary>
    Public Enum ResizeDirection
        None = 0
        Left = 1
        Top = 2 + 1
        Right = 4 + 1
        Bottom = 6 + 1
    End Enum

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Loaded when the form is constructed, from a path relative to the working directory, so a
    ''' missing file throws before Load runs.
    ''' </summary>
    Dim Form_Icon As Icon = New Icon("img/32_x_32.ico")

    ''' <summary>
    ''' The mouse-leave handlers restore WindowForm_HeaderColor, which Load also gives the caption
    ''' panel, so an unhovered button blends into the header.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color

    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""

    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color

    ''' <summary>
    ''' Width in pixels of the edge zone that Form1_MouseMove tests.
    ''' </summary>
    Const BorderWidth = 6

    Dim _resizeDir As ResizeDirection = ResizeDirection.None
    Public Property resizeDir As ResizeDirection 'enum value to save current resize direction of the form on mousedown and the mousedown drag and drop move
        Set(value As ResizeDirection)
            ' Every assignment resets the cursor to Default, whatever the direction.
            _resizeDir = value
            Cursor = Cursors.Default
        End Set
        Get
            Return _resizeDir
        End Get
    End Property

    ''' <summary>
    ''' A WM_NCLBUTTONDOWN sent with HTCAPTION makes Windows act as if the title bar were pressed
    ''' and start its own move loop.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTCAPTION As Integer = 2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12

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
        ' The control that got the MouseDown holds mouse capture, which must be released before
        ' Windows can run the move loop.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' A maximized window is not dragged.
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then MoveForm()
    End Sub

    ''' <summary>
    ''' This also runs on a title MouseDown, clearing any edge direction.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' With a width of 1400, X below 6 is Left and X above 1394 is Right. X is tested first, so
    ''' corners count as Left or Right. This only fires where no child control covers the form.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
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
    ''' ControlPanel_ClosePanel_Icon and ControlPanel_MinimizePanel_Icon must name existing image
    ''' files here, or Image.FromFile throws.
    ''' </summary>
    Private Sub Merge_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.pnlCaption.BackColor = WindowForm_HeaderColor 'set the header color

        ' ### draw the panel elements on the upper right ###
        Me.closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon) 'import the close icon and set it as background image
        Me.minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon) 'import the minimize icon and set it as background image

        Me.set_window_borders() 'adds the window borders as custome window borders are used -- uses the color of the window border

        'hide some information label
        Me.InformationLabel.Visible = False

        '# draw the form icon
        Me.Icon = Form_Icon
    End Sub

    ''' <summary>
    ''' Sizes come from Me.Size at call time, and anchors keep the panels on the edges as the form
    ''' resizes. BringToFront draws them over the caption and group box. Each call adds four more
    ''' panels.
    ''' </summary>
    Private Sub set_window_borders() 'sets the window borders as costume window border is used as windowstyle
        ' #### Variables ####
        Dim topBorder As New Panel
        Dim bottomBorder As New Panel
        Dim leftBorder As New Panel
        Dim rightBorder As New Panel

        ' #### bottom ####
        bottomBorder.Size = New System.Drawing.Size(Me.Size.Width, 1)
        ' For a 1400x700 form this puts the line at y 699; the right line likewise lands at x
        ' 1399.
        bottomBorder.Location = New System.Drawing.Point(0, Me.Size.Height - 1)
        bottomBorder.BackColor = WindowForm_BorderColor
        bottomBorder.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(bottomBorder)
        bottomBorder.BringToFront()

        ' #### top ####
        topBorder.Size = New System.Drawing.Size(Me.Size.Width, 1)
        topBorder.Location = New System.Drawing.Point(0, 0)
        topBorder.BackColor = WindowForm_BorderColor
        topBorder.Anchor = AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Left
        Me.Controls.Add(topBorder)
        topBorder.BringToFront()

        ' #### left ####
        leftBorder.Size = New System.Drawing.Size(1, Me.Size.Height)
        leftBorder.Location = New System.Drawing.Point(0, 0)
        leftBorder.BackColor = WindowForm_BorderColor
        leftBorder.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top Or AnchorStyles.Left
        Me.Controls.Add(leftBorder)
        leftBorder.BringToFront()

        ' #### right ####
        rightBorder.Size = New System.Drawing.Size(1, Me.Size.Height)
        rightBorder.Location = New System.Drawing.Point(Me.Size.Width - 1, 0)
        rightBorder.BackColor = WindowForm_BorderColor
        rightBorder.Anchor = AnchorStyles.Bottom Or AnchorStyles.Top Or AnchorStyles.Right
        Me.Controls.Add(rightBorder)
        rightBorder.BringToFront()
    End Sub


    Private Sub Merge_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
