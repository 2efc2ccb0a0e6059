Imports System.Runtime.InteropServices
''' <summary>
''' Borderless form that draws its own caption bar, close and minimize buttons and one-pixel edges
''' in code. The colour and icon-path properties are read in Load, so the caller must set them
''' before the form is shown.
''' </summary>
Public Class ConeLumenCalculator_Form
    Public Sub New()
        InitializeComponent()
    End Sub
    ' Form Parameters
    Dim Form_Icon As Icon = New Icon("img/32_x_32.ico")
    'Control Panel Parameters
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color
    ''' <summary>
    ''' Paths to image files that Load passes to Image.FromFile as the close and minimize button
    ''' backgrounds.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""

    'Window Form Parameters
    Public Property WindowForm_BorderColor As Color
    ''' <summary>
    ''' Paints the caption panel on load and is the colour the close and minimize panels return to
    ''' on mouse leave, so they blend back into the caption.
    ''' </summary>
    Public Property WindowForm_HeaderColor As Color

#Region "CURSOR DECLARES"
    ''' <summary>
    ''' Releases the mouse capture the control took on mouse down, so Windows can take over the drag
    ''' that SendMessage starts below.
    ''' </summary>
    <DllImport("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll")>
    Public Shared Function SendMessage(
        hWnd As IntPtr,
        Msg As Integer,
        wParam As Integer,
        lParam As Integer
    ) As Integer
    End Function

    ''' <summary>
    ''' WM_NCLBUTTONDOWN with HTCAPTION tells Windows the left button went down on a title bar,
    ''' which starts the system's own window-move loop.
    ''' </summary>
    Const WM_NCLBUTTONDOWN = 161
    Const HTBORDER = 18
    Const HTBOTTOM = 15
    Const HTCAPTION = 2
    Const HTLEFT = 10
    Const HTRIGHT = 11
    Const HTTOP = 12

#End Region

#Region "CONTROL PANEL BUTTON EVENTS"
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNorm_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub


    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        WindowState = FormWindowState.Minimized
    End Sub

#End Region


#Region "WINDOW EVENTS"
    Private Sub MoveForm()
        'moving the form when click and drug on a panel
        ReleaseCapture()
        ' Faking a caption click makes Windows move this borderless window as if its title bar
        ' were dragged.
        SendMessage(Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ''' <summary>
    ''' Also wired to the title label, so dragging on the text moves the window too. A maximized
    ''' window is not moved.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lblTitle.MouseDown
        'moving the form
        If e.Button = MouseButtons.Left And (WindowState <> FormWindowState.Maximized) Then
            MoveForm()
        End If

    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lblTitle.MouseMove
        ' A move over the caption always clears the edge direction, which also resets the cursor.
        resizeDir = ResizeDirection.None
    End Sub


    ''' <summary>
    ''' Width in pixels of the edge strip in which the form's MouseMove sets a resize direction.
    ''' </summary>
    Const BorderWidth = 6

    Enum ResizeDirection As Integer
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value
            ' Every assignment resets the cursor to the default, whatever direction is set.
            Me.Cursor = Cursors.Default
        End Set
    End Property

    Dim _resizeDir As ResizeDirection = ResizeDirection.None

    ''' <summary>
    ''' Fires only where no child control covers the form. Edges are tested left, right, top,
    ''' bottom, so a corner resolves to a side. For example, with Width 620, a point at X=617, Y=2
    ''' gives Right, because 617 &gt; 614 is checked before Y &lt; 6.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        ' resizing the form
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

#Region "WINDOW BORDER AND FORM LOAD"

    Private Sub ConeLumenCalculator_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pnlCaption.BackColor = WindowForm_HeaderColor
        ' Icons are read from disk at load time, and Image.FromFile throws if a path does not name
        ' a readable image.
        closePanel.BackgroundImage = Image.FromFile(_ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(_ControlPanel_MinimizePanel_Icon)

        ' Borders are added after the designer's controls and brought to front, so they draw above
        ' the caption panel.
        set_window_borders()
        Icon = Form_Icon
    End Sub


    Private Sub set_window_borders()
        Dim TopBorderPanel As New Panel()
        Dim BottomBorderPanel As New Panel()
        Dim LeftBorderPanel As New Panel()
        Dim RightBorderPanel As New Panel()

        ' Each edge is a one-pixel panel placed from the form's current size and anchored to three
        ' sides, so it stretches with the form. For a 620x298 form the bottom panel sits at Y=297
        ' and is 620 wide.
        BottomBorderPanel.Size = New Size(Size.Width, 1)
        BottomBorderPanel.Location = New Point(0, Size.Height - 1)
        BottomBorderPanel.BackColor = WindowForm_BorderColor
        BottomBorderPanel.Anchor = (AnchorStyles.Left Or AnchorStyles.Bottom) Or AnchorStyles.Right
        Controls.Add(BottomBorderPanel)
        BottomBorderPanel.BringToFront()

        TopBorderPanel.Size = New Size(Size.Width, 1)
        TopBorderPanel.Location = New Point(0, 0)
        TopBorderPanel.BackColor = WindowForm_BorderColor
        TopBorderPanel.Anchor = (AnchorStyles.Left Or AnchorStyles.Top) Or AnchorStyles.Right
        Controls.Add(TopBorderPanel)
        TopBorderPanel.BringToFront()

        LeftBorderPanel.Size = New Size(1, Size.Height)
        LeftBorderPanel.Location = New Point(0, 0)
        LeftBorderPanel.BackColor = WindowForm_BorderColor
        LeftBorderPanel.Anchor = (AnchorStyles.Left Or AnchorStyles.Top) Or AnchorStyles.Bottom
        Controls.Add(LeftBorderPanel)
        LeftBorderPanel.BringToFront()

        RightBorderPanel.Size = New Size(1, Size.Height)
        RightBorderPanel.Location = New Point(Size.Width - 1, 0)
        RightBorderPanel.BackColor = WindowForm_BorderColor
        RightBorderPanel.Anchor = (AnchorStyles.Right Or AnchorStyles.Top) Or AnchorStyles.Bottom
        Controls.Add(RightBorderPanel)
        RightBorderPanel.BringToFront()
    End Sub

#End Region

    Private Sub ConeLumenCalculator_Form_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
