Imports System.Runtime.InteropServices

Public Class FluxConverter_FORM
    ''' <summary>
    ''' Loaded when the form is constructed, from a path relative to the process working directory,
    ''' and assigned as the window icon during Load.
    ''' </summary>
    Private Form_Icon As Icon = New Icon("img/32_x_32.ico")
    ''' <summary>
    ''' Paths of the image files that Load passes to Bitmap.FromFile, so the two icon properties
    ''' must be set before the form is first shown.
    ''' </summary>
    Dim _ControlPanel_ClosePanel_Icon As String = ""
    Dim _ControlPanel_MinimizePanel_Icon As String = ""
    
    ''' <summary>
    ''' Backing fields for the colour properties; the hover and header colours are read on every
    ''' mouse enter or leave, so later changes show up on the next hover.
    ''' </summary>
    Dim _ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Dim _ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color
    Dim _WindowForm_BorderColor As Color
    Dim _WindowForm_HeaderColor As Color
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover() As Color
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
        Set(ByVal value As Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = value
        End Set
    End Property
    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover() As Color
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNorm_Hover
        End Get
        Set(ByVal value As Color)
            _ControlPanel_BackgroundColor_MinMaxNorm_Hover = value
        End Set
    End Property
    Public Property ControlPanel_ClosePanel_Icon() As String
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_ClosePanel_Icon = value
        End Set
    End Property
    Public Property ControlPanel_MinimizePanel_Icon() As String
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_MinimizePanel_Icon = value
        End Set
    End Property
    Public Property WindowForm_BorderColor() As Color
        Get
            Return _WindowForm_BorderColor
        End Get
        Set(ByVal value As Color)
            _WindowForm_BorderColor = value
        End Set
    End Property
    Public Property WindowForm_HeaderColor() As Color
        Get
            Return _WindowForm_HeaderColor
        End Get
        Set(ByVal value As Color)
            _WindowForm_HeaderColor = value
        End Set
    End Property
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        ' The caption colour is restored on leave, so the button only stands out while the pointer
        ' is over it.
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        ' Load gives pnlCaption this same colour, which makes the button blend back into the title
        ' bar.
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
        ' The form has no system caption, so this panel provides minimizing.
        Me.WindowState = FormWindowState.Minimized
    End Sub
    
    
    ''' <summary>
    ''' Width in pixels of the edge band that Form1_MouseMove treats as a border.
    ''' </summary>
    Private Const BorderWidth As Integer = 6
    Private _resizeDir As ResizeDirection = ResizeDirection.None

    ''' <summary>
    ''' Standard Win32 values: WM_NCLBUTTONDOWN is the non-client left-button-down message, and
    ''' HTCAPTION tells Windows the press was on a title bar.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = 161
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Every assignment also resets the form cursor to the default arrow.
    ''' </summary>
    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            _resizeDir = value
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
    ''' The mouse press captured the mouse for the control; releasing it first and then sending a
    ''' caption press hands the drag to Windows' own window-move loop, which runs until the button
    ''' is released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub pnlCaption_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' Dragging is skipped while maximized, so a maximized window cannot be pulled off its
        ' position.
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' With FormBorderStyle.None the client and outer sizes match, so e.Location can be compared
    ''' with Width and Height directly; left and right are tested first and win in corners, e.g. at
    ''' X=3, Y=3 the result is Left, and on a 670-wide form X=665 gives Right.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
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

    Private Sub Normalize_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Must be applied before the hover handlers run, since they restore this colour on mouse
        ' leave.
        pnlCaption.BackColor = Me.WindowForm_HeaderColor
        closePanel.BackgroundImage = Bitmap.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Bitmap.FromFile(ControlPanel_MinimizePanel_Icon)
        ' Called after the designer layout exists, so Size holds the final 670 by 305 form size
        ' the border strips are measured from.
        set_window_borders()
        Me.Icon = Form_Icon
        ' Hidden at start so the status strip only appears once code shows it.
        InformationLabel.Visible = False
    End Sub

    ''' <summary>
    ''' Draws a one-pixel outline from four panels in WindowForm_BorderColor; their anchors keep
    ''' them on the edges when the form resizes.
    ''' </summary>
    Private Sub set_window_borders()
        Dim border_top As New Panel()
        Dim border_bottom As New Panel()
        Dim border_left As New Panel()
        Dim border_right As New Panel()

        'bottom
        border_bottom.Size = New Size(Size.Width, 1)
        ' For the 305-pixel-high form this puts the strip at Y=304, the last visible row.
        border_bottom.Location = New Point(0, Size.Height - 1)
        border_bottom.BackColor = WindowForm_BorderColor
        border_bottom.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(border_bottom)
        ' Brought to the front so the line is drawn above pnlCaption and the other controls that
        ' share the edge.
        border_bottom.BringToFront()

        'top
        border_top.Size = New Size(Size.Width, 1)
        border_top.Location = New Point(0, 0)
        border_top.BackColor = WindowForm_BorderColor
        border_top.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(border_top)
        border_top.BringToFront()

        'left
        border_right.Size = New Size(1, Size.Height)
        border_right.Location = New Point(0, 0)
        border_right.BackColor = WindowForm_BorderColor
        border_right.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(border_right)
        border_right.BringToFront()


        'right
        border_left.Size = New Size(1, Size.Height)
        ' For the 670-wide form this places the strip at X=669, the rightmost column.
        border_left.Location = New Point(Size.Width - 1, 0)
        border_left.BackColor = WindowForm_BorderColor
        border_left.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(border_left)
        border_left.BringToFront()
    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()
    End Sub

    Private Sub tsmi_Close_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub FluxConverter_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
