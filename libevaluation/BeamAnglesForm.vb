Public Class BeamAnglesForm

    '##################################################################################################################################################
    '   REDIMENSIONNEMENT DE LA FENETRE
    '##################################################################################################################################################
    ' GESTION DU REDIMENSIONNEMENT DE LA FENETRE
    Public Enum ResizeDirection
        ''' <summary>
        ''' Each member except None maps to one Windows hit-test code in ResizeForm; None means the
        ''' pointer is not on a resize band, so a mouse press starts no resize.
        ''' </summary>
        None
        Left
        TopLeft
        Top
        TopRight
        Right
        BottomRight
        Bottom
        BottomLeft
    End Enum

    ' DEPLACEMENT DE FENÊTRE
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' Declared with Integer wParam and lParam, which holds the small message and hit-test codes
    ''' passed in this class.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer


    '##################################################################################################################################################
    '   ICON DE LA FENETRE
    '##################################################################################################################################################
    Dim Form_Icon As Icon = New Icon("img/32_x_32.ico")

    '##################################################################################################################################################
    '   GESTION DES BORDURES DE FENETRE
    '##################################################################################################################################################
    Private Const BorderWidth As Integer = 6

    ' GESTION DU DIMENSIONNEMENT DE LA FENETRE
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' Restored size used by Normalize_WindowForm. It differs from the designer's client size of
    ''' 847 x 728, so the first restore from a full-screen layout brings the window back larger than
    ''' it opened.
    ''' </summary>
    Const WindowSize_Width As Integer = 1181       ' Size When window form is normal
    Const WindowSize_Height As Integer = 844       ' Size When window form is normal

    ' BORDER CONSTANTES
    Dim _ControlPanel_ClosePanel_Icon As String = ""
    Dim _ControlPanel_MinimizePanel_Icon As String = ""
    Dim _ControlPanel_NormalizePanel_Icon As String = ""
    Dim _ControlPanel_MaximazePanel_Icon As String = ""
    Dim _ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Dim _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color

    ''' <summary>
    ''' The header color is both the caption background set in Load and the color each caption
    ''' button returns to on MouseLeave, so hover colors always revert to the header.
    ''' </summary>
    Dim _WindowForm_BorderColor As Color
    Dim _WindowForm_HeaderColor As Color

    ''' <summary>
    ''' Windows message for a left-button press in the non-client area. Sending it with one of the
    ''' hit-test codes below makes Windows run its own move or size loop for this borderless form.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    Private Const HTBORDER As Integer = 18
    Private Const HTBOTTOM As Integer = 15
    Private Const HTBOTTOMLEFT As Integer = 16
    Private Const HTBOTTOMRIGHT As Integer = 17
    ''' <summary>
    ''' Hit-test code for the title bar. MoveForm sends it so that a drag anywhere on the caption
    ''' moves the window.
    ''' </summary>
    Private Const HTCAPTION As Integer = 2
    Private Const HTLEFT As Integer = 10
    Private Const HTRIGHT As Integer = 11
    Private Const HTTOP As Integer = 12
    Private Const HTTOPLEFT As Integer = 13
    Private Const HTTOPRIGHT As Integer = 14


    ''' <summary>
    ''' The hover colors and icon paths are never assigned in this class, so the code that creates
    ''' the form must set them before it is shown. Load passes the icon paths straight to
    ''' Image.FromFile.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover() As Color
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
        Set(ByVal value As Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = value
        End Set
    End Property

    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover() As Color
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        End Get
        Set(ByVal value As Color)
            _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = value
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

    Public Property ControlPanel_MaximazePanel_Icon() As String
        Get
            Return _ControlPanel_MaximazePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_MaximazePanel_Icon = value
        End Set
    End Property

    Public Property ControlPanel_NormalizePanel_Icon() As String
        Get
            Return _ControlPanel_NormalizePanel_Icon
        End Get
        Set(ByVal value As String)
            _ControlPanel_NormalizePanel_Icon = value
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


    ''' <summary>
    ''' Makes the two calculation sources act like radio buttons: checking CBCP clears MBCP. The
    ''' designer checks MBCP at start.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles FromCBCP_Calculation.Click
        FromCBCP_Calculation.Checked = True
        FromMBCP_Calculation.Checked = False
    End Sub

    ''' <summary>
    ''' Mirror of the CBCP handler, so exactly one source stays checked after any click.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles FromMBCP_Calculation.Click
        FromCBCP_Calculation.Checked = False
        FromMBCP_Calculation.Checked = True
    End Sub

    ''' <summary>
    ''' Same effect as clicking the custom close panel.
    ''' </summary>
    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        Close()
    End Sub


    ''' <summary>
    ''' Setting this property also updates the form cursor, so the hover feedback and the direction
    ''' later used by ResizeForm cannot get out of step.
    ''' </summary>
    Public Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            _resizeDir = value

            ' Opposite edges and opposite corners share a cursor: TopLeft and BottomRight both get
            ' the NW-SE arrow, while TopRight and BottomLeft get NE-SW.
            Select Case value
                Case ResizeDirection.Left
                    Cursor = Cursors.SizeWE
                Case ResizeDirection.Right
                    Cursor = Cursors.SizeWE
                Case ResizeDirection.Top
                    Cursor = Cursors.SizeNS
                Case ResizeDirection.Bottom
                    Cursor = Cursors.SizeNS
                Case ResizeDirection.BottomLeft
                    Cursor = Cursors.SizeNESW
                Case ResizeDirection.TopRight
                    Cursor = Cursors.SizeNESW
                Case ResizeDirection.BottomRight
                    Cursor = Cursors.SizeNWSE
                Case ResizeDirection.TopLeft
                    Cursor = Cursors.SizeNWSE
                Case Else
                    Cursor = Cursors.Default
            End Select
        End Set
    End Property


    ' PANNEAU DE CONTROLE
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        ' Hover and leave handlers swap the panel's background between the hover color and the
        ' header color. The panel's icon image is not changed.
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    Private Sub maximazePanelPanel_MouseEnter(sender As Object, e As EventArgs) Handles maximazePanel.MouseEnter
        maximazePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub maximazePanel_MouseLeave(sender As Object, e As EventArgs) Handles maximazePanel.MouseLeave
        maximazePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub maximazePanel_Click(sender As Object, e As EventArgs) Handles maximazePanel.Click
        ' Maximize_WindowForm never changes WindowState, so the "maximized" layout is detected by
        ' comparing the form size with the primary working area.
        If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
            'If window form use all the screen
            If Me.Top <> 0 Or Me.Left <> 0 Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
                Maximize_WindowForm()
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
                Normalize_WindowForm()
            End If
        Else
            libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
            Maximize_WindowForm()
        End If
    End Sub

    ''' <summary>
    ''' Example: with a 1920 x 1040 working area, Top = 520 - 422 = 98 and Left = CInt(960 - 590.5)
    ''' = CInt(369.5) = 370, because CInt rounds halves to even.
    ''' </summary>
    Private Sub Normalize_WindowForm()
        Me.Height = WindowSize_Height
        Me.Width = WindowSize_Width
        Me.Top = CInt(Screen.PrimaryScreen.WorkingArea.Height / 2 - WindowSize_Height / 2)
        Me.Left = CInt(Screen.PrimaryScreen.WorkingArea.Width / 2 - WindowSize_Width / 2)
        ' The caption and menu have fixed widths set here, so they must be resized by hand along
        ' with the form.
        pnlCaption.Width = WindowSize_Width
        MenuStrip1.Width = WindowSize_Width
        ' Caption buttons are laid out leftward from the right edge in 45-pixel steps. At width
        ' 1181 the close panel sits at X 1136, maximize at 1091 and minimize at 1046.
        closePanel.Location = New Point(Me.Width - 45, 1)
        maximazePanel.Location = New Point(closePanel.Location.X - 45, 1)
        minimizePanel.Location = New Point(maximazePanel.Location.X - 45, 1)
    End Sub

    ''' <summary>
    ''' Fills the primary screen's working area and places the form at (0,0), while WindowState
    ''' stays Normal. Dragging and edge resizing therefore remain possible afterwards.
    ''' </summary>
    Private Sub Maximize_WindowForm()
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width
        Me.Top = 0
        Me.Left = 0
        pnlCaption.Width = Me.Width
        MenuStrip1.Width = Me.Width
        closePanel.Location = New Point(Me.Width - 45, 1)
        maximazePanel.Location = New Point(closePanel.Location.X - 45, 1)
        minimizePanel.Location = New Point(maximazePanel.Location.X - 45, 1)
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        ' Uses the real window state, so restoring from the taskbar gives back the bounds the form
        ' had before.
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ' DEPLACEMENT DE FENETRE
    Private Sub MoveForm()
        ' The control under the mouse holds capture after MouseDown. Capture must be released
        ' first, or Windows will not start its move loop for the message sent next.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ' REDIMENSIONNEMENT DE LA FENETRE
    Private Sub ResizeForm(ByVal direction As ResizeDirection)
        ' -1 is a sentinel meaning no hit-test code applies, which is the case for
        ' ResizeDirection.None.
        Dim wmsgDirection As Integer = -1

        Select Case direction
            Case ResizeDirection.Left
                wmsgDirection = HTLEFT
            Case ResizeDirection.TopLeft
                wmsgDirection = HTTOPLEFT
            Case ResizeDirection.Top
                wmsgDirection = HTTOP
            Case ResizeDirection.TopRight
                wmsgDirection = HTTOPRIGHT
            Case ResizeDirection.Right
                wmsgDirection = HTRIGHT
            Case ResizeDirection.BottomRight
                wmsgDirection = HTBOTTOMRIGHT
            Case ResizeDirection.Bottom
                wmsgDirection = HTBOTTOM
            Case ResizeDirection.BottomLeft
                wmsgDirection = HTBOTTOMLEFT
        End Select

        ' Only a real edge or corner starts a size loop. A press inside the form with direction
        ' None does nothing.
        If wmsgDirection <> -1 Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, wmsgDirection, 0)
        End If
    End Sub


    ''' <summary>
    ''' Pressing on the caption or the title label starts a window drag with the left button. It is
    ''' skipped when WindowState is Maximized.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown

        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
            End If

            MoveForm()
        End If
    End Sub
    ''' <summary>
    ''' Moving over the caption clears any edge direction left over from the form surface, and that
    ''' also resets the cursor to the default arrow.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' Uses the direction that Form1_MouseMove stored last. A press only resizes when the pointer
    ''' was last seen inside a border band.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
            End If
            ResizeForm(resizeDir)
        End If
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
        ' Corners are tested before single edges, so a point inside both bands gets a diagonal
        ' resize. Example: with width 847, the point (843, 3) has X > 841 and Y < 6, which gives
        ' TopRight.
        If e.Location.X < BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopLeft
        ElseIf e.Location.X < BorderWidth And e.Location.Y > Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomLeft
        ElseIf e.Location.X > Width - BorderWidth And e.Location.Y > Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomRight
        ElseIf e.Location.X > Width - BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopRight
        ElseIf e.Location.X < BorderWidth Then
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

#Region "WINDOW BORDER COLOR CONTROL"

    ''' <summary>
    ''' Draws a one-pixel outline from four thin panels. Their anchors stretch them as the form
    ''' resizes, and BringToFront keeps them drawn above the caption, menu and grid. Each call adds
    ''' four new panels.
    ''' </summary>
    Private Sub set_window_borders()
        Dim pnlTop As New Panel
        Dim pnlDown As New Panel
        Dim pnlRight As New Panel
        Dim pnlLeft As New Panel
        ' Position and length come from the form size at the moment of the call. Later resizes are
        ' then followed only through the anchors.
        pnlDown.Size = New Size(Size.Width, 1)
        pnlDown.Location = New Point(0, Size.Height - 1)
        pnlDown.BackColor = WindowForm_BorderColor
        pnlDown.Anchor = (AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right)
        Me.Controls.Add(pnlDown)
        pnlDown.BringToFront()

        pnlTop.Size = New Size(Size.Width, 1)
        pnlTop.Location = New Point(0, 0)
        pnlTop.BackColor = WindowForm_BorderColor
        pnlTop.Anchor = (AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right)
        Me.Controls.Add(pnlTop)
        pnlTop.BringToFront()

        pnlLeft.Size = New Size(1, Size.Height)
        pnlLeft.Location = New Point(0, 0)
        pnlLeft.BackColor = WindowForm_BorderColor
        pnlLeft.Anchor = (AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom)
        Me.Controls.Add(pnlLeft)
        pnlLeft.BringToFront()

        pnlRight.Size = New Size(1, Size.Height)
        pnlRight.Location = New Point(Size.Width - 1, 0)
        pnlRight.BackColor = WindowForm_BorderColor
        pnlRight.Anchor = (AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom)
        Me.Controls.Add(pnlRight)
        pnlRight.BringToFront()

    End Sub

#End Region


    ''' <summary>
    ''' Applies the header color and the caption icons, then builds the border outline from the
    ''' current size, then sets the window icon. Form_Icon was loaded from the relative path
    ''' "img/32_x_32.ico" when the form was constructed, so that path resolves against the current
    ''' working directory.
    ''' </summary>
    Private Sub BeamAnglesForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pnlCaption.BackColor = WindowForm_HeaderColor
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)
        maximazePanel.BackgroundImage = Image.FromFile(ControlPanel_MaximazePanel_Icon)
        set_window_borders()
        Me.Icon = Form_Icon
    End Sub



    Private Sub BeamAnglesForm_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If maximazePanel.BackgroundImage IsNot Nothing Then maximazePanel.BackgroundImage.Dispose()
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
