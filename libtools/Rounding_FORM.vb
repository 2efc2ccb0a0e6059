''' <summary>
''' Borderless rounding dialog. The caller sets the icon paths and colours through the properties
''' below before showing the form, because Load reads them once to build the caption bar and border
''' lines.
''' </summary>
Public Class Rounding_FORM
 
    ' _______________________________________________________________________________________________________________________________  
    ' (1) PRIVATE ATTRIBUTES __________________________________________________________________________________________________________
    Private Form_Icon As New System.Drawing.Icon("img/32_x_32.ico")


    ' _____________________________________________________________________________________________________________________________
    ' (2) PROPERTIES _______________________________________________________________________________________________________________
    'CONTROL PANEL
    Private _ControlPanel_ClosePanel_Icon As String = ""
    ''' <summary>
    ''' File path of the close button's image. Load passes it to Image.FromFile, so it must name a
    ''' readable image file when the form loads.
    ''' </summary>
    Property ControlPanel_ClosePanel_Icon As String
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get
        Set(value As String)
            _ControlPanel_ClosePanel_Icon = value
        End Set
    End Property

    Private _ControlPanel_MinimizePanel_Icon As String = ""
    ''' <summary>
    ''' File path of the minimize button's image. Load reads it with Image.FromFile, just like the
    ''' close icon.
    ''' </summary>
    Property ControlPanel_MinimizePanel_Icon As String
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get
        Set(value As String)
            _ControlPanel_MinimizePanel_Icon = value
        End Set
    End Property

    ''' <summary>
    ''' Fill colour of the close panel while the mouse is over it. MouseLeave restores
    ''' WindowForm_HeaderColor.
    ''' </summary>
    Private _ControlPanel_BackgroundColor_ClosePanel_Hover As System.Drawing.Color
    Property ControlPanel_BackgroundColor_ClosePanel_Hover As System.Drawing.Color
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
        Set(value As System.Drawing.Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = value
        End Set
    End Property

    ''' <summary>
    ''' Hover fill colour of the minimize panel. It is restored to WindowForm_HeaderColor when the
    ''' mouse leaves.
    ''' </summary>
    Private _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As System.Drawing.Color
    Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As System.Drawing.Color
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        End Get
        Set(value As System.Drawing.Color)
            _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = value
        End Set
    End Property

    'WINDOW FORM
    Private _WindowForm_BorderColor As System.Drawing.Color
    ''' <summary>
    ''' Colour of the four 1-pixel border panels that set_window_borders adds at load.
    ''' </summary>
    Property WindowForm_BorderColor As System.Drawing.Color
        Get
            Return _WindowForm_BorderColor
        End Get
        Set(value As System.Drawing.Color)
            _WindowForm_BorderColor = value
        End Set
    End Property

    Private _WindowForm_HeaderColor As System.Drawing.Color
    ''' <summary>
    ''' Caption bar colour applied in Load. It is also the colour both caption buttons return to
    ''' after a hover, so the caption bar and the buttons stay one colour.
    ''' </summary>
    Property WindowForm_HeaderColor As System.Drawing.Color
        Get
            Return _WindowForm_HeaderColor
        End Get
        Set(value As System.Drawing.Color)
            _WindowForm_HeaderColor = value
        End Set
    End Property


    '_____________________________________________________________________________________________________________________________________________________________
    '(3) WIN API PINVOKE ________________________________________________________________________________________________________________________________________
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' lParam is declared as Integer, and MoveForm always passes 0 for it.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer


    '_____________________________________________________________________________________________________________________________________________________________
    '(4) RESIZE WINDOW FORM  ________________________________________________________________________________________________________________________________________
    Const BorderWidth As Integer = 6
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' Every assignment, including None, resets the form cursor to Default, so each mouse move over
    ''' the form or caption leaves the arrow cursor showing.
    ''' </summary>
    Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get

        Set(ByVal Value As ResizeDirection)
            _resizeDir = Value
            Me.Cursor = Cursors.Default

        End Set
    End Property
    Enum ResizeDirection As Integer
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ''' <summary>
    ''' Windows message and hit-test codes. MoveForm sends the values of WM_NCLBUTTONDOWN and
    ''' HTCAPTION as literals.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = 161
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12

    '_____________________________________________________________________________________________________________________________________________________________
    '(5) SUB ROUTINES ________________________________________________________________________________________________________________________________________
    'CONTROL PANEL
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        ' Hover feedback only. The click itself is handled by closePanel_Click.
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover

    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor

    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        ' Closing is the same as btn_Close. Both go through Me.Close, so FormClosing handlers run
        ' either way.
        Me.Close()

    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover

    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor

    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        ' The form has no system border, so this panel is the only minimize control the dialog
        ' provides.
        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub MoveForm()
        ' The mouse-down captured the mouse to the caption control. Releasing it lets Windows take
        ' over the drag.
        Call ReleaseCapture()
        ' &HA1 is 161, the value of WM_NCLBUTTONDOWN, and 2 matches HTCAPTION. Windows therefore
        ' treats the press as a title-bar click and runs its own move loop until the button is
        ' released.
        Call SendMessage(Me.Handle, &HA1, 2, 0)

    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' Only a left press on a form that is not maximized starts a drag. A maximized window is
        ' left in place.
        If e.Button = MouseButtons.Left And Not Me.WindowState = FormWindowState.Maximized Then
            MoveForm()

        End If

    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None

    End Sub

    'WINDOW FORM
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        ' Edges are tested in order left, right, top, bottom, so a corner resolves to the
        ' horizontal edge. For example, with Width 586 and BorderWidth 6, X = 583 exceeds 580 and
        ' gives Right, while (2, 2) gives Left rather than Top.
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

    Private Sub Rounding_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'CONTROL PANEL
        pnlCaption.BackColor = WindowForm_HeaderColor
        ' Image.FromFile opens the path directly, so both icon properties must be set before Show.
        ' Otherwise loading fails here.
        closePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_MinimizePanel_Icon)

        'WINDOW FORM
        set_window_borders()
        ' The status label starts hidden. It stays hidden until other code makes it visible.
        InformationLabel.Visible = False
        ' Form_Icon was loaded when the form was constructed, from a path relative to the working
        ' directory.
        Me.Icon = Form_Icon

    End Sub

    Private Sub Rounding_FORM_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        closePanel.BackgroundImage = Nothing
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
        minimizePanel.BackgroundImage = Nothing

    End Sub
    ''' <summary>
    ''' Builds four 1-pixel panels along the edges from the form's size at load time. Their anchors
    ''' stretch them as the form resizes, giving a visible outline to the borderless window.
    ''' </summary>
    Private Sub set_window_borders()
        Dim pnl_top As New Panel
        Dim pnl_bot As New Panel
        Dim pnl_left As New Panel
        Dim pnl_right As New Panel

        pnl_bot.Size = New Size(Me.Size.Width, 1)
        pnl_bot.Location = New Point(0, Me.Size.Height - 1)
        pnl_bot.BackColor = WindowForm_BorderColor
        ' Anchoring left, right and bottom keeps this line on the bottom edge and full width after
        ' any resize.
        pnl_bot.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(pnl_bot)
        ' BringToFront draws the line above pnlCaption and the other controls, so none of them
        ' covers it.
        pnl_bot.BringToFront()

        pnl_top.Size = New Size(Me.Size.Width, 1)
        pnl_top.Location = New Point(0, 0)
        pnl_top.BackColor = WindowForm_BorderColor
        pnl_top.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
        Me.Controls.Add(pnl_top)
        pnl_top.BringToFront()

        ' Full-height 1-pixel column at X = 0. Its top and bottom anchors make it grow with the
        ' form's height.
        pnl_right.Size = New Size(1, Me.Size.Height)
        pnl_right.Location = New Point(0, 0)
        pnl_right.BackColor = WindowForm_BorderColor
        pnl_right.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Top
        Me.Controls.Add(pnl_right)
        pnl_right.BringToFront()

        pnl_left.Size = New Size(1, Me.Size.Height)
        ' Placed at Width - 1. For the 586-pixel form that is X = 585, the last pixel column, and
        ' the right anchor keeps it there.
        pnl_left.Location = New Point(Me.Size.Width - 1, 0)
        pnl_left.BackColor = WindowForm_BorderColor
        pnl_left.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom Or AnchorStyles.Top
        Me.Controls.Add(pnl_left)
        pnl_left.BringToFront()

    End Sub

    ''' <summary>
    ''' Handles btn_Close. It closes the form exactly like the caption's close panel.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_Close.Click
        Me.Close()

    End Sub


End Class
