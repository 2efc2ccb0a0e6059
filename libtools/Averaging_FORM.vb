Imports System.Runtime.InteropServices

Public Class Averaging_FORM

#Region "Properties"
    ''' <summary>
    ''' The icon is read from a path relative to the working directory when the form is constructed,
    ''' so a missing file fails before Load runs.
    ''' </summary>
    Dim Form_Icon As New Icon("img/32_x_32.ico")
    ''' <summary>
    ''' These colour and icon-path properties must be set by the caller before the form loads,
    ''' because the Load handler and the hover handlers read them and nothing else assigns them.
    ''' </summary>
    Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
    Property ControlPanel_ClosePanel_Icon As String = ""
    Property ControlPanel_MinimizePanel_Icon As String = ""
    Property WindowForm_BorderColor As Color
    Property WindowForm_HeaderColor As Color
    ''' <summary>
    ''' Width in pixels of the edge strip that Form1_MouseMove treats as a resize zone.
    ''' </summary>
    Const BorderWidth As Integer = 6

    Enum ResizeDirection
        None
        Left
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    Dim _resizeDir As ResizeDirection = ResizeDirection.None

    ''' <summary>
    ''' Every assignment resets the cursor to the default arrow, whatever direction is stored.
    ''' </summary>
    Property resizeDir As ResizeDirection
        Set(value As ResizeDirection)
            _resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
        Get
            Return _resizeDir
        End Get
    End Property

#End Region

#Region "methods"

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub
    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        ' Leaving restores the header colour, which matches the caption background only because
        ' Load paints pnlCaption with the same property.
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
    ''' <summary>
    ''' Only minimizing is offered; the form is never maximized in this code.
    ''' </summary>
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region

#Region "move window"
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTCAPTION As Integer = 2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12

    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(
               ByVal hWnd As IntPtr, ByVal Msg As Integer,
               ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function




    ''' <summary>
    ''' Releasing the mouse capture and then posting a non-client button-down on the caption makes
    ''' Windows run its own drag loop, as if the user had pressed a real title bar. The literals
    ''' passed are the values of WM_NCLBUTTONDOWN and HTCAPTION.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(MyBase.Handle, &HA1, 2, 0)
    End Sub


    ''' <summary>
    ''' Both the caption panel and the title label start a drag, so the label does not block
    ''' dragging. Only the left button starts a drag, and never while the window is maximized.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        If (e.Button = Windows.Forms.MouseButtons.Left) And (Me.WindowState <> FormWindowState.Maximized) Then

            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove


        ' Over the caption, the resize state is cleared.
        resizeDir = ResizeDirection.None

    End Sub

    ''' <summary>
    ''' The form receives this event only when the pointer is over its own surface, not over child
    ''' controls. Left and right are tested before top and bottom, so corners resolve horizontally.
    ''' For the 656 by 301 designer size, X of 3 and Y of 2 gives Left, and X of 652 gives Right,
    ''' because 652 is greater than 656 minus 6.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove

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

#End Region

#Region "Window style configuration"

    ''' <summary>
    ''' Sets the header and borders of the form to their respective colors.
    ''' Loads the close and minimize icons in the header
    ''' </summary>
    Private Sub Averaging_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = Bitmap.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Bitmap.FromFile(ControlPanel_MinimizePanel_Icon)
        ' Borders are built after the caption is coloured and are sized from the form's size at
        ' load.
        set_window_borders()

        InformationLabel.Visible = False

        Me.Icon = Form_Icon

    End Sub


    ''' <summary>
    ''' Defines borders with an according Form border color.
    ''' </summary>
    Private Sub set_window_borders()

        ' Four one-pixel panels form the outline, anchored so they stretch on resize and brought
        ' to front so they draw over the caption. For a height of 301, the bottom strip sits at Y
        ' equal to 300.
        Dim topBorder As New Panel, bottomBorder As New Panel, LeftBorder As New Panel, RightBorder As New Panel

        bottomBorder.Size = New Size(Me.Size.Width, 1)
        bottomBorder.Location = New Point(0, Me.Size.Height - 1)
        bottomBorder.BackColor = WindowForm_BorderColor
        bottomBorder.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        Me.Controls.Add(bottomBorder)
        bottomBorder.BringToFront()

        topBorder.Size = New Size(Me.Size.Width, 1)
        topBorder.Location = New Point(0, 0)
        topBorder.BackColor = WindowForm_BorderColor
        topBorder.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        Me.Controls.Add(topBorder)
        topBorder.BringToFront()

        LeftBorder.Size = New Size(1, Me.Size.Height)
        LeftBorder.Location = New Point(0, 0)
        LeftBorder.BackColor = WindowForm_BorderColor
        LeftBorder.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Top
        Me.Controls.Add(LeftBorder)
        LeftBorder.BringToFront()

        RightBorder.Size = New Size(1, Me.Size.Height)
        RightBorder.Location = New Point(Me.Size.Width - 1, 0)
        RightBorder.BackColor = WindowForm_BorderColor
        RightBorder.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right Or AnchorStyles.Top
        Me.Controls.Add(RightBorder)
        RightBorder.BringToFront()
    End Sub

#End Region

    Private Sub Averaging_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
