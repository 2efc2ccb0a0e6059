''' <summary>
''' Borderless form that draws its own caption, hover buttons and one-pixel frame; callers set the
''' colour and icon properties before showing it, since Load reads them once.
''' </summary>
Public Class CoeffUtilization

    '================================== IMPORTS ==================================
#Region "IMPORTS"
    ''' <summary>
    ''' Native calls used by MoveForm to hand a mouse press over to Windows so it can drag the
    ''' window.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (
      ByVal hWnd As IntPtr, ByVal Msg As Int32,
      ByVal wParam As Int32, ByVal lParam As Int32) As Int32
#End Region


    '================================== PROPERTIES ==================================
#Region "PROPERTIES"

    ''' <summary>
    ''' Field initializer, so the icon is read from a path relative to the working directory when
    ''' the form is constructed; a missing file makes construction fail.
    ''' </summary>
    Dim Form_Icon As System.Drawing.Icon = New System.Drawing.Icon("img/32_x_32.ico")

    ''' <summary>
    ''' Both icon paths must name readable image files before the form loads, because Load passes
    ''' them straight to Image.FromFile.
    ''' </summary>
    Private _ControlPanel_ClosePanel_Icon As String = ""
    Private _ControlPanel_MinimizePanel_Icon As String = ""

    ''' <summary>
    ''' Hover colours and header colour stay at the Color default unless a caller sets them; the
    ''' panels then show that default on hover or leave.
    ''' </summary>
    Private _ControlPanel_BackgroundColor_ClosePanel_Hover As System.Drawing.Color

    Private _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As System.Drawing.Color

    Private _WindowForm_BorderColor As System.Drawing.Color
    Private _WindowForm_HeaderColor As System.Drawing.Color

    ''' <summary>
    ''' Current edge under the cursor; written through the resizeDir property so every change also
    ''' resets the cursor.
    ''' </summary>
    Private _resizeDir As ResizeDirection = ResizeDirection.None

#End Region

    '================================== CONSTANTS ==================================
#Region "CONSTANTS"
    ''' <summary>
    ''' Width in pixels of the band along each edge that Form1_MouseMove treats as a border.
    ''' </summary>
    Const BorderWidth As Integer = 6

    ''' <summary>
    ''' Standard Windows message and hit-test codes; MoveForm sends WM_NCLBUTTONDOWN with HTCAPTION
    ''' so a press looks like one on a native title bar.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTCAPTION As Integer = 2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12
#End Region

    '================================== ENUMS ==================================
#Region "ENUMS"
    ''' <summary>
    ''' Edge the cursor is on, as chosen by Form1_MouseMove.
    ''' </summary>
    Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum
#End Region

    'Sets properties for custom control -------------------
#Region "CONTROL_PROPERTIES"

    'CLOSE PANEL - BACKGROUND COLOR ON HOVER
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As System.Drawing.Color
        Set(value As System.Drawing.Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = value
        End Set
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
    End Property

    'MINIMIZE / NORMALIZE PANEL - BACKGROUND COLOR ON HOVER
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As System.Drawing.Color
        Set(value As System.Drawing.Color)
            _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = value
        End Set
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        End Get
    End Property

    'CLOSE PANEL - ICON
    Public Property ControlPanel_ClosePanel_Icon As String
        Set(value As String)
            _ControlPanel_ClosePanel_Icon = value
        End Set
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get
    End Property

    'MIN- / MAXIMIZE PANEL - ICON
    Public Property ControlPanel_MinimizePanel_Icon As String
        Set(value As String)
            _ControlPanel_MinimizePanel_Icon = value
        End Set
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get
    End Property


    'WINDOR BORDERCOLOR
    Public Property WindowForm_BorderColor As System.Drawing.Color
        Set(value As System.Drawing.Color)
            _WindowForm_BorderColor = value
        End Set
        Get
            Return _WindowForm_BorderColor
        End Get
    End Property

    'WINDOW CTRLPANEL COLOR
    Public Property WindowForm_HeaderColor As System.Drawing.Color
        Set(value As System.Drawing.Color)
            _WindowForm_HeaderColor = value
        End Set
        Get
            Return _WindowForm_HeaderColor
        End Get
    End Property


    'MOUSE COURSOR
    Public Property resizeDir As ResizeDirection
        Set(value As ResizeDirection)
            ' Every assignment, whatever the direction, sets the form's cursor back to Default.
            _resizeDir = value
            Cursor = System.Windows.Forms.Cursors.Default
        End Set
        Get
            Return _resizeDir
        End Get
    End Property
#End Region

    '================================== MINIMIZE / MAXIMIZEE PANELS ACTIONS ==================================
#Region "MINIMIZE_MAXIMIZE_CLOSE_PANELS"
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        ' Leaving restores WindowForm_HeaderColor, the same colour Load gives the caption, so the
        ' panel blends back into it.
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    ''' <summary>
    ''' Same effect as the Close menu entry.
    ''' </summary>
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
    ''' Minimizes only; the panel offers no restore or maximize.
    ''' </summary>
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        'MINIMIZE FORM
        Me.WindowState = FormWindowState.Minimized
    End Sub
#End Region

    '================================== MOVE / DRAG FORM WINDOW ==================================
#Region "FORM_MOVE"

    ''' <summary>
    ''' Capture must be released first, otherwise the control that got the press keeps the mouse and
    ''' Windows never starts the caption drag.
    ''' </summary>
    Private Sub MoveForm()
        Call ReleaseCapture()
        Call SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ''' <summary>
    ''' Also wired to the title label so a press on the text drags the window too; skipped when
    ''' maximized so a maximized form cannot be pulled off its position.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl_Title.MouseDown, pnlCaption.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And WindowState <> FormWindowState.Maximized Then
            Call MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' Clears any edge direction while the cursor is over the caption.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbl_Title.MouseMove, pnlCaption.MouseMove
        'RESIZE - Direction
        resizeDir = ResizeDirection.None
    End Sub


#End Region

    '================================== ON MOUSE ACTION ==================================
#Region "ON_MOUSE_MOVE"
    ''' <summary>
    ''' Runs only while the cursor is over the form's own surface, not over child controls.
    ''' Horizontal edges are tested first, so a corner counts as Left or Right. With Width 1547 and
    ''' Height 655: X=3 gives Left, X=1545 (above 1541) gives Right, X=700 with Y=2 gives Top, Y=652
    ''' (above 649) gives Bottom.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        'IF CURSOR IS ON EDGE
        If (e.Location.X < BorderWidth) Then
            resizeDir = ResizeDirection.Left
        ElseIf (e.Location.X > Width - BorderWidth) Then
            resizeDir = ResizeDirection.Right
        ElseIf (e.Location.Y < BorderWidth) Then
            resizeDir = ResizeDirection.Top
        ElseIf (e.Location.Y > Height - BorderWidth) Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If
    End Sub

#End Region

    '================================== ON CLOSE_FORM_FROM_INSIDE ACTIONS ==================================
#Region "CLOSE_FORM_INSIDE"
    ''' <summary>
    ''' Closes the form exactly as the caption's close panel does.
    ''' </summary>
    Private Sub tsmi_close_Click(sender As Object, e As EventArgs) Handles tsmi_close.Click
        Me.Close()
    End Sub

#End Region

    '================================== SETS DESIGN FORM ==================================
#Region "FORM_DESIGN"
    ''' <summary>
    ''' Colours and icons are applied here, not in the designer, so values set by the caller after
    ''' construction still take effect. Image.FromFile raises an exception out of Load if an icon
    ''' path does not point to a readable image.
    ''' </summary>
    Private Sub CoeffUtilization_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'SET FORM DESIGN
        pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)
        Me.Icon = Form_Icon

        'INFO LABEL
        lbl_ValueInfo.Visible = False

        'DECORATE WINDOW BORDER
        Call set_window_borders()

    End Sub

    ''' <summary>
    ''' Draws the frame as four one-pixel panels sized from the form's size at load time; calling it
    ''' again adds another set on top.
    ''' </summary>
    Private Sub set_window_borders()
        'Sets border of the window
        'Left Top - Right - Bottom
        Dim left_panel As New System.Windows.Forms.Panel
        Dim top_panel As New System.Windows.Forms.Panel
        Dim right_panel As New System.Windows.Forms.Panel
        Dim bottom_panel As New System.Windows.Forms.Panel

        'BOTTOM 
        bottom_panel.Size = New Size(Me.Size.Width, 1)
        ' For a height of 655 the bottom line sits at y=654, the last visible row.
        bottom_panel.Location = New Point(0, Me.Size.Height - 1)

        bottom_panel.BackColor = WindowForm_BorderColor
        ' Anchored to Left and Right so the line stretches with the form's width and stays on the
        ' bottom edge.
        bottom_panel.Anchor = (((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right))

        Me.Controls.Add(bottom_panel)
        ' Brought to front so the caption panel and grid cannot cover the frame.
        bottom_panel.BringToFront()

        'TOP
        top_panel.Size = New Size(Me.Size.Width, 1)
        top_panel.Location = New Point(0, 0)

        top_panel.BackColor = WindowForm_BorderColor

        top_panel.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right))

        Me.Controls.Add(top_panel)
        top_panel.BringToFront()

        'LEFT
        left_panel.Size = New Size(1, Me.Size.Height)
        left_panel.Location = New Point(0, 0)

        left_panel.BackColor = WindowForm_BorderColor

        left_panel.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left))

        Me.Controls.Add(left_panel)
        left_panel.BringToFront()

        'RIGHT
        right_panel.Size = New Size(1, Me.Size.Height)
        ' For a width of 1547 the right line sits at x=1546, the last visible column.
        right_panel.Location = New Point(Me.Size.Width - 1, 0)

        right_panel.BackColor = WindowForm_BorderColor

        right_panel.Anchor = (((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right))

        Me.Controls.Add(right_panel)
        right_panel.BringToFront()
    End Sub
#End Region

    Private Sub CoeffUtilization_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
