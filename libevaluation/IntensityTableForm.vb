Imports System.Runtime.InteropServices
''' <summary>
''' Draws the window frame for a borderless form and adds minimum and maximum searches over its
''' grid. Mouse movement on the form picks a resize direction from a 6-pixel edge zone, and that
''' choice also sets the cursor. A left press then passes that direction, or a drag on the caption,
''' to Windows through ReleaseCapture and WM_NCLBUTTONDOWN, so the system carries out the move or
''' resize. The maximise button switches the bounds between the primary screen's working area and a
''' fixed centred 1180x820 size, and then lays out the caption buttons again. The icon paths and
''' colours are public properties that the caller must set before Load, because Load reads them to
''' load images and to colour the caption and the 1-pixel border panels.
''' </summary>
Public Class IntensityTableForm
    ''' <summary>
    ''' Names the border zone under the mouse pointer. None means the pointer is inside the window,
    ''' away from every edge and corner.
    ''' </summary>
    Public Enum ResizeDirection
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
    ''' <summary>
    ''' Loaded when the form is constructed, from a path relative to the process's current
    ''' directory, so construction fails if that file cannot be read.
    ''' </summary>
    Dim Form_Icon As New Icon("img/32_x_32.ico")
    ''' <summary>
    ''' Thickness in pixels of the edge band that Form1_MouseMove checks to choose a resize
    ''' direction.
    ''' </summary>
    Const BorderWidth As Integer = 6 ' define the border width
    ''' <summary>
    ''' Written by Form1_MouseMove and pnlCaption_MouseMove, and read by Form1_MouseDown when the
    ''' left button is pressed.
    ''' </summary>
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' Restored size used by Load and Normalize_WindowForm, and half of each value is the centring
    ''' offset in Normalize_WindowForm.
    ''' </summary>
    Const WindowSize_Width As Integer = 1180
    Const WindowSize_Height As Integer = 820
    ''' <summary>
    ''' Image file paths for the caption buttons. Load and the maximise logic pass them straight to
    ''' Image.FromFile, so each must name a readable image before it is used.
    ''' </summary>
    Private _ControlPanel_ClosePanel_Icon As String = ""
    Private _ControlPanel_MinimizePanel_Icon As String = ""
    Private _ControlPanel_NormalizePanel_Icon As String = ""
    Private _ControlPanel_MaximazePanel_Icon As String = ""
    ''' <summary>
    ''' Hover and frame colours supplied through the public properties below. Until they are set
    ''' they hold the default Color value.
    ''' </summary>
    Private _ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Private _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
    Private _WindowForm_BorderColor As Color
    Private _WindowForm_HeaderColor As Color
#Region "Control Elements"
    ''' <summary>
    ''' Ends the current mouse capture so that the non-client message sent afterwards is handled as
    ''' a fresh press on the frame.
    ''' </summary>
    <DllImport("user32.dll")> Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Declared with Integer wParam and lParam, which is enough for the hit-test code and the zero
    ''' lParam this form sends.
    ''' </summary>
    <DllImport("user32.dll")> Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ' WinAPI Nachrichtenkonstanten (reuqired for mouselistener)
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    ''' <summary>
    ''' Standard Win32 hit-test codes, sent as wParam with WM_NCLBUTTONDOWN to say which part of the
    ''' frame was pressed.
    ''' </summary>
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTBOTTOMLEFT As Integer = 16
    Const HTBOTTOMRIGHT As Integer = 17
    Const HTCAPTION As Integer = 2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12
    Const HTTOPLEFT As Integer = 13
    Const HTTOPRIGHT As Integer = 14
#End Region


    ''' <summary>
    ''' Background for the close button while the mouse is over it. MouseLeave sets the button back
    ''' to WindowForm_HeaderColor.
    ''' </summary>
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover() As Color
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
        Set(ByVal Value As Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = Value
        End Set
    End Property
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover() As Color
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        End Get
        Set(ByVal Value As Color)
            _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = Value
        End Set
    End Property
    ''' <summary>
    ''' Path given to Image.FromFile in Load. Setting it after Load has no effect on the close
    ''' button.
    ''' </summary>
    Public Property ControlPanel_ClosePanel_Icon() As String
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get
        Set(ByVal Value As String)
            _ControlPanel_ClosePanel_Icon = Value
        End Set
    End Property

    Public Property ControlPanel_MinimizePanel_Icon() As String
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get
        Set(ByVal Value As String)
            _ControlPanel_MinimizePanel_Icon = Value
        End Set
    End Property
    ''' <summary>
    ''' Image shown on the maximise button while the form is at its restored size.
    ''' </summary>
    Public Property ControlPanel_MaximazePanel_Icon() As String
        Get
            Return _ControlPanel_MaximazePanel_Icon
        End Get
        Set(ByVal Value As String)
            _ControlPanel_MaximazePanel_Icon = Value
        End Set
    End Property
    ''' <summary>
    ''' Image shown on the maximise button while the form fills the working area.
    ''' </summary>
    Public Property ControlPanel_NormalizePanel_Icon() As String
        Get
            Return _ControlPanel_NormalizePanel_Icon
        End Get
        Set(ByVal Value As String)
            _ControlPanel_NormalizePanel_Icon = Value
        End Set
    End Property

    Public Property WindowForm_BorderColor() As Color
        Get
            Return _WindowForm_BorderColor
        End Get
        Set(ByVal Value As Color)
            _WindowForm_BorderColor = Value
        End Set
    End Property
    ''' <summary>
    ''' Used both for the caption panel in Load and as the resting colour of the three buttons, so
    ''' the buttons blend into the caption when they are not hovered.
    ''' </summary>
    Public Property WindowForm_HeaderColor() As Color
        Get
            Return _WindowForm_HeaderColor
        End Get
        Set(ByVal Value As Color)
            _WindowForm_HeaderColor = Value
        End Set
    End Property
    Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value
            ' Opposite edges share a cursor. For example, Left and Right both use SizeWE, and
            ' TopLeft and BottomRight both use SizeNWSE. Any other value, including None, sets the
            ' default cursor.
            Select Case value
                Case ResizeDirection.Left
                    Me.Cursor = Cursors.SizeWE
                Case ResizeDirection.Right
                    Me.Cursor = Cursors.SizeWE
                Case ResizeDirection.Top
                    Me.Cursor = Cursors.SizeNS
                Case ResizeDirection.Bottom
                    Me.Cursor = Cursors.SizeNS
                Case ResizeDirection.BottomLeft
                    Me.Cursor = Cursors.SizeNESW
                Case ResizeDirection.TopRight
                    Me.Cursor = Cursors.SizeNESW
                Case ResizeDirection.BottomRight
                    Me.Cursor = Cursors.SizeNWSE
                Case ResizeDirection.TopLeft
                    Me.Cursor = Cursors.SizeNWSE
                Case Else
                    Me.Cursor = Cursors.Default
            End Select
        End Set
    End Property

#Region "Control_Panel"
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub
    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub
    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        ' Closes the form, the same as the Close menu item, which also calls Dispose.
        Me.Close()
    End Sub

    Private Sub maximazePanelPanel_MouseEnter(sender As Object, e As EventArgs) Handles maximazePanel.MouseEnter
        maximazePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub
    Private Sub maximazePanel_MouseLeave(sender As Object, e As EventArgs) Handles maximazePanel.MouseLeave
        maximazePanel.BackColor = WindowForm_HeaderColor
    End Sub
    Private Sub maximazePanel_Click(sender As Object, e As EventArgs) Handles maximazePanel.Click
        ' The window counts as maximised only when its size exactly equals the primary screen's
        ' working area. WindowState is never changed here, so it stays as it is.
        If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
            ' Full size but not at the origin: Maximize_WindowForm runs again to move the window
            ' to 0,0. Only full size placed at the origin leads to Normalize_WindowForm.
            If Me.Top <> 0 Or Me.Left <> 0 Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, Me.ControlPanel_NormalizePanel_Icon)
                Maximize_WindowForm()
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, Me.ControlPanel_MaximazePanel_Icon)
                Normalize_WindowForm()
            End If
        Else
            ' Any other size, including a size set by dragging, goes straight to full screen.
            libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, Me.ControlPanel_NormalizePanel_Icon)
            Maximize_WindowForm()
        End If
    End Sub
    Private Sub Normalize_WindowForm()

        ' Höhe und Breite des Forms
        Me.Height = WindowSize_Height
        Me.Width = WindowSize_Width
        'Oberecke y-Achse und linke ecke x-Achse Form auf Bildschirm

        Me.Top = (Screen.PrimaryScreen.WorkingArea.Height / 2) - 410
        ' Centres the restored size. For example, a 1920x1040 working area gives Top = 520 - 410 =
        ' 110 and Left = 960 - 590 = 370. The Double results are converted implicitly to Integer.
        Me.Left = (Screen.PrimaryScreen.WorkingArea.Width / 2) - 590

        ' The caption and menu strip are widened by hand here rather than left only to their
        ' anchors.
        pnlCaption.Width = WindowSize_Width
        'Höhe und breite vom menuStrip
        MenuStrip1.Width = WindowSize_Width
        ' Höhe und Breite des Panel_Control_Box
        closePanel.Location = New System.Drawing.Point(Me.Width - 45, 1)
        ' Each button sits 45 pixels to the left of the one before it. For example, at a width of
        ' 1180 the close button is at x = 1135, maximise at 1090 and minimise at 1045. A y of 1
        ' keeps them below the 1-pixel top border panel.
        maximazePanel.Location = New System.Drawing.Point(closePanel.Location.X - 45, 1)
        minimizePanel.Location = New System.Drawing.Point(maximazePanel.Location.X - 45, 1)

    End Sub
    Private Sub Maximize_WindowForm()

        ' Höhe und Breite des Forms
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        ' Uses the working area, not the full screen bounds, so the taskbar stays visible. The
        ' primary screen is used even when the form is on another monitor.
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width
        'Oberecke y-Achse und linke ecke x-Achse Form auf Bildschirm
        Me.Top = 0
        Me.Left = 0
        'Höhe und breite vom pnlCaption
        pnlCaption.Width = Me.Width
        'Höhe und breite vom menuStrip
        MenuStrip1.Width = Me.Width
        ' Höhe und Breite des Panel_Control_Box
        closePanel.Location = New System.Drawing.Point(Me.Width - 45, 1)
        maximazePanel.Location = New System.Drawing.Point(closePanel.Location.X - 45, 1)
        minimizePanel.Location = New System.Drawing.Point(maximazePanel.Location.X - 45, 1)

    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub
    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        ' Only this call changes WindowState. Maximise and restore set Width, Height, Top and Left
        ' directly.
        Me.WindowState = FormWindowState.Minimized
    End Sub


    ' Hilfsfunktion zum Verschieben des Fensters
    Private Sub MoveForm()
        ReleaseCapture()
        ' Makes Windows act as if the title bar were pressed, so the system runs its own drag loop
        ' for the window.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub ResizeForm(direction As ResizeDirection)
        ' Umwandlung von ResizeDirection zu der nativen SendMessage Prozedur
        Dim dir As Integer = -1
        ' Maps each direction to its hit-test code. None keeps -1.
        Select Case direction
            Case ResizeDirection.Left
                dir = HTLEFT
            Case ResizeDirection.TopLeft
                dir = HTTOPLEFT
            Case ResizeDirection.Top
                dir = HTTOP
            Case ResizeDirection.TopRight
                dir = HTTOPRIGHT
            Case ResizeDirection.Right
                dir = HTRIGHT
            Case ResizeDirection.BottomRight
                dir = HTBOTTOMRIGHT
            Case ResizeDirection.Bottom
                dir = HTBOTTOM
            Case ResizeDirection.BottomLeft
                dir = HTBOTTOMLEFT
        End Select

        ' No message is sent for None, so a press away from every edge does nothing.
        If dir <> -1 Then
            ReleaseCapture()
            SendMessage(Handle, WM_NCLBUTTONDOWN, dir, 0)
        End If
    End Sub

    ' Fenster verschieben wenn das Panel benutzt wird
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' The Maximized window state only arises outside this form's own buttons. The full-screen
        ' size set by Maximize_WindowForm still allows dragging.
        If e.Button = MouseButtons.Left And WindowState <> FormWindowState.Maximized Then
            'Wenn das Fenster maximiert ist
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, Me.ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, Me.ControlPanel_MaximazePanel_Icon)
            End If
            MoveForm()
        End If
    End Sub

    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        ' Puts the cursor back to default when the pointer moves over the caption, because the
        ' form's own MouseMove does not fire over child controls.
        resizeDir = ResizeDirection.None
    End Sub


    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        ' The form receives MouseDown only where no child control covers it, so resizing starts
        ' only from uncovered margin pixels.
        If e.Button = MouseButtons.Left And WindowState <> FormWindowState.Maximized Then

            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, Me.ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, Me.ControlPanel_MaximazePanel_Icon)
            End If
            ' Uses the direction last stored by Form1_MouseMove. With None, ResizeForm sends
            ' nothing.
            ResizeForm(resizeDir)
        End If
    End Sub

    ''' <summary>
    ''' Corners are tested before edges, so a point inside both bands takes the corner. For example,
    ''' with a width of 1180 the point (1177, 3) has x &gt; 1174 and y &lt; 6 and becomes TopRight.
    ''' Width and Height are compared with client coordinates, which works because the form has no
    ''' border.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        ' Mauszeiger aktualisieren (für das Vergrößern des Fensters)
        If e.Location.X < BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopLeft
        ElseIf e.Location.X < BorderWidth And e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomLeft
        ElseIf e.Location.X > Me.Width - BorderWidth And e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomRight
        ElseIf e.Location.X > Me.Width - BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopRight
        ElseIf e.Location.X < BorderWidth Then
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


    Private Sub ShowMaximum_In_IntensityTable_Click(sender As Object, e As EventArgs) Handles ShowMaximum_In_IntensityTable.Click
        ' Starts at 0, so when no scanned cell is above 0 nothing gets selected.
        Dim int_Max As Double = 0
        ' Both loops start at index 1, so row 0 and column 0 are never examined.
        For Row_Counter = 1 To Me.IntensityTable_DGV.Rows.Count() - 1
            For Column_Counter = 1 To Me.IntensityTable_DGV.Columns.Count() - 1
                If Me.IntensityTable_DGV.Rows(Row_Counter).Cells(Column_Counter).Value > int_Max Then
                    int_Max = Me.IntensityTable_DGV.Rows(Row_Counter).Cells(Column_Counter).Value
                    ' MultiSelect is False on the grid, so each new selection clears the earlier
                    ' one. Only the cell with the largest value stays selected. For example,
                    ' scanning 3, 7, 5 selects 3, then 7, and 7 remains.
                    Me.IntensityTable_DGV.Rows(Row_Counter).Cells(Column_Counter).Selected = True
                End If
            Next
        Next
    End Sub

    Private Sub ShowMininum_In_IntensityTable_Click(sender As Object, e As EventArgs) Handles ShowMininum_In_IntensityTable.Click
        Dim int_Min As Double
        ' Seeds the minimum from cell (1,1) and selects that cell first, and a grid
        ' with fewer than two rows or columns throws here.
        int_Min = Me.IntensityTable_DGV.Rows(1).Cells(1).Value
        Me.IntensityTable_DGV.Rows(1).Cells(1).Selected = True

        For Row_Counter = 1 To Me.IntensityTable_DGV.Rows.Count() - 1
            For Column_Counter = 1 To Me.IntensityTable_DGV.Columns.Count() - 1
                If Me.IntensityTable_DGV.Rows(Row_Counter).Cells(Column_Counter).Value < int_Min Then
                    int_Min = Me.IntensityTable_DGV.Rows(Row_Counter).Cells(Column_Counter).Value
                    ' As in the maximum search, each strictly smaller value takes over the single
                    ' selection. Ties keep the first cell found.
                    Me.IntensityTable_DGV.Rows(Row_Counter).Cells(Column_Counter).Selected = True
                End If
            Next
        Next
    End Sub
    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        ' Dispose runs straight after Close.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub IntensityTableForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Höhe und Breite des Forms
        Me.Width = WindowSize_Width
        ' Sets the designed restored size before the border panels are sized from Me.Size.
        Me.Height = WindowSize_Height

        pnlCaption.BackColor = WindowForm_HeaderColor

        'Using to import the icons for the pnlCaptionControls
        closePanel.BackgroundImage = System.Drawing.Image.FromFile(Me.ControlPanel_ClosePanel_Icon)
        ' FromFile reads the paths held in the icon properties at this moment, so the caller must
        ' assign them before the form loads.
        minimizePanel.BackgroundImage = System.Drawing.Image.FromFile(Me.ControlPanel_MinimizePanel_Icon)
        maximazePanel.BackgroundImage = System.Drawing.Image.FromFile(Me.ControlPanel_MaximazePanel_Icon)


        'This function to set window borders
        set_window_borders()
        Me.Icon = Form_Icon
    End Sub
    Private Sub set_window_borders()

        ' Create 4 Panels for set borders
        Dim p_Left, p_Right, p_Bottom, p_Top As New Panel
        'set Bottom Border
        With p_Bottom
            ' Each border is a 1-pixel panel in WindowForm_BorderColor. Its anchors keep it
            ' stretched along its edge when the form is resized later.
            .Size = New Size(Me.Size.Width, 1)
            .Location = New Point(0, Me.Size.Height - 1)
            .BackColor = WindowForm_BorderColor
            .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        End With
        Me.Controls.Add(p_Bottom)
        ' BringToFront puts the line above the caption panel, the menu and the grid, which would
        ' otherwise cover it.
        p_Bottom.BringToFront()

        'set Top Border
        With p_Top
            .Size = New Size(Me.Size.Width, 1)
            .Location = New Point(0, 0)
            .BackColor = WindowForm_BorderColor
            .Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        End With
        Me.Controls.Add(p_Top)
        p_Top.BringToFront()


        ' set Left Border
        With p_Left
            .Size = New Size(1, Me.Size.Height)
            .Location = New Point(0, 0)
            .BackColor = WindowForm_BorderColor
            .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom
        End With
        Me.Controls.Add(p_Left)
        p_Left.BringToFront()

        ' set Right Border
        With p_Right
            .Size = New Size(1, Me.Size.Height)
            ' Placed at the last pixel column, so at a width of 1180 the line is at x = 1179.
            .Location = New Point(Me.Size.Width - 1, 0)
            .BackColor = WindowForm_BorderColor
            .Anchor = AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom
        End With
        Me.Controls.Add(p_Right)
        p_Right.BringToFront()
    End Sub

    Private Sub IntensityTableForm_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If maximazePanel.BackgroundImage IsNot Nothing Then maximazePanel.BackgroundImage.Dispose()
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
