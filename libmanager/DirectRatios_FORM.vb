Imports System.Runtime.InteropServices
''' <summary>
''' Hosts the utilization-factor editor in a borderless window and adds what the designer layout
''' lacks: a draggable caption, hover-coloured close and minimize panels, one-pixel border lines and
''' a resize direction that follows the form edges. A caller sets the colour and icon-path
''' properties before showing the form, because the Load handler reads them once to paint the
''' caption, load the panel images and build the borders. Mouse-enter handlers swap a panel to its
''' hover colour and mouse-leave handlers restore the header colour, so the panels blend back into
''' the caption. Dragging works by handing a caption press to Windows as a title-bar press.
''' </summary>
Public Class DirectRatios_FORM

    'change the resizeable borderwidth here
    Const BorderWidth = 6

    'Form icon
    Private Form_Icon As Icon = New Icon("img/32_x_32.ico")

    'Define the controlpanel utilities image icons properties
    Private _ControlPanel_ClosePanel_Icon As String = ""
    ''' <summary>
    ''' Both icon fields hold file paths that Load passes to Image.FromFile, so they must name image
    ''' files by the time the form loads.
    ''' </summary>
    Private _ControlPanel_MinimizePanel_Icon As String = ""

    'Define the color of the highlighted control panels
    Private _ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    ''' <summary>
    ''' The minimize panel uses this colour on hover; the close panel has its own hover colour.
    ''' </summary>
    Private _ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color

    ''' <summary>
    ''' Colour of the four one-pixel lines built by set_window_borders; it is read only during Load,
    ''' so changing it later does not recolour existing lines.
    ''' </summary>
    Private _WindowForm_BorderColor As Color
    ''' <summary>
    ''' Painted on the caption in Load and put back on both control panels on mouse leave.
    ''' </summary>
    Private _WindowForm_HeaderColor As Color

    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
        Set(value As Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = value
        End Set
    End Property

    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNorm_Hover
        End Get
        Set(value As Color)
            _ControlPanel_BackgroundColor_MinMaxNorm_Hover = value
        End Set
    End Property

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
        Get
            Return _WindowForm_BorderColor
        End Get
        Set(value As Color)
            _WindowForm_BorderColor = value
        End Set
    End Property

    Public Property WindowForm_HeaderColor As Color
        Get
            Return _WindowForm_HeaderColor
        End Get
        Set(value As Color)
            _WindowForm_HeaderColor = value
        End Set
    End Property


    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter

        'change background color on mouseenter

        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover

    End Sub

    ''' <summary>
    ''' Restores the header colour, not whatever colour the panel had before the hover.
    ''' </summary>
    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        'change background color on mouseleave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        'Close the form when the closepanel box was pressed
        Me.Close()
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        'change background color on mouseenter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNorm_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        'change background color on mouseleave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    ''' <summary>
    ''' Only minimizes; no maximize or restore panel exists on this form.
    ''' </summary>
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        'change form state to minimizes when click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    'define the enumeration of directions for the borders to be resized
    Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ''' <summary>
    ''' Starts at None; only the mouse-move handlers change it.
    ''' </summary>
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value
            ' Every assignment resets the cursor to the default arrow, including the repeated
            ' assignments made on each mouse move.
            Me.Cursor = Cursors.Default
        End Set
    End Property


    'move screen when cursor was pressed on header section
    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' WM_NCLBUTTONDOWN with hit-test HTCAPTION tells Windows the left button went down on the
    ''' title bar, so the system's own move loop drags the window.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12
    Private Sub MoveForm()
        ' The caption control holds mouse capture after its mouse-down; releasing it first lets
        ' the sent message start the system drag.
        Call ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub
    ''' <summary>
    ''' Also wired to the title label so a press on the caption text drags too; a maximized window
    ''' is left in place.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        'move form when mouse was clicked and held on header
        If e.Button = MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' The form's own MouseMove does not fire over child controls, so moving from an edge onto the
    ''' caption would keep a stale direction without this reset.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        'reset resize borders
        resizeDir = DirectRatios_FORM.ResizeDirection.None
    End Sub


    ''' <summary>
    ''' X is tested before Y, so a corner point resolves to Left or Right. With BorderWidth 6 and a
    ''' 1058-pixel-wide form, (3, 300) gives Left and (1053, 300) gives Right because 1053 &gt;
    ''' 1052; only uncovered form surface raises this event.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        'check where the mouse is in the form and set resize borders
        If e.Location.X < BorderWidth Then
            resizeDir = DirectRatios_FORM.ResizeDirection.Left
        ElseIf e.Location.X > Me.Width - BorderWidth Then
            resizeDir = DirectRatios_FORM.ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then
            resizeDir = DirectRatios_FORM.ResizeDirection.Top
        ElseIf e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = DirectRatios_FORM.ResizeDirection.Bottom
        Else
            resizeDir = DirectRatios_FORM.ResizeDirection.None
        End If
    End Sub


    ''' <summary>
    ''' The colour and icon properties must be set before this runs. SelectedIndex 0 picks "1.00",
    ''' the first listed ratio.
    ''' </summary>
    Private Sub DirectRatios_FORM_Load(sender As Object, e As EventArgs) Handles Me.Load
        'populate form with parameters
        pnlCaption.BackColor = Me.WindowForm_HeaderColor

        'set icons for ControlPanel_Min_max_Close_Panels
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        ' Image.FromFile throws when the path does not name a readable image, and the remaining
        ' Load steps are then skipped.
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)

        'create border for window form
        set_window_borders()

        'set form icon
        Me.Icon = Form_Icon

        'Hide information label
        InformationLabel.Visible = False

        'set default spacing to height ratio
        cbx_SHR.SelectedIndex = 0


    End Sub

    Private Sub btn_Close_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        'On 'Close' button click close the windows form
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each call adds four new panels, one pixel thick, placed along the edges of the current size
    ''' and anchored so they stretch when the form resizes.
    ''' </summary>
    Private Sub set_window_borders()

        Dim window_TOP As Panel = New Panel
        Dim window_BOTTOM As Panel = New Panel
        Dim window_RIGHT As Panel = New Panel
        Dim window_LEFT As Panel = New Panel

        'Window form border (bottom)
        window_BOTTOM.Size = New Size(Me.Size.Width, 1)
        ' With a height of 519 the bottom line sits at y 518, the last pixel row.
        window_BOTTOM.Location = New Point(0, Me.Size.Height - 1)
        window_BOTTOM.BackColor = WindowForm_BorderColor
        window_BOTTOM.Anchor = AnchorStyles.Bottom + AnchorStyles.Left + AnchorStyles.Right
        Me.Controls.Add(window_BOTTOM)
        ' BringToFront keeps each line above pnlCaption and any other control that starts at the
        ' window edge.
        window_BOTTOM.BringToFront()

        'window form border (top)
        window_TOP.Size = New Size(Me.Size.Width, 1)
        window_TOP.Location = New Point(0, 0)
        window_TOP.BackColor = WindowForm_BorderColor
        window_TOP.Anchor = AnchorStyles.Top + AnchorStyles.Left + AnchorStyles.Right
        Me.Controls.Add(window_TOP)
        window_TOP.BringToFront()

        'window form border (left)
        window_LEFT.Size = New Size(1, Me.Size.Height)
        window_LEFT.Location = New Point(0, 0)
        window_LEFT.BackColor = WindowForm_BorderColor
        window_LEFT.Anchor = AnchorStyles.Top + AnchorStyles.Bottom + AnchorStyles.Left
        Me.Controls.Add(window_LEFT)
        window_LEFT.BringToFront()

        'window form border right
        window_RIGHT.Size = New Size(1, Me.Size.Height)
        ' With a width of 1058 the right line sits at x 1057, the last pixel column.
        window_RIGHT.Location = New Point(Me.Size.Width - 1, 0)
        window_RIGHT.BackColor = WindowForm_BorderColor
        window_RIGHT.Anchor = AnchorStyles.Top + AnchorStyles.Bottom + AnchorStyles.Right
        Me.Controls.Add(window_RIGHT)
        window_RIGHT.BringToFront()

    End Sub

    Private Sub DirectRatios_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
