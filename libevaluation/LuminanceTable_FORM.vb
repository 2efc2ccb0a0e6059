Imports System.Runtime.InteropServices

Public Class LuminanceTable_FORM


    ''' <summary>
    ''' Ends the mouse capture this thread holds, so that the system's own move or size loop can
    ''' take the mouse after MoveForm or ResizeForm sends WM_NCLBUTTONDOWN.
    ''' </summary>
    <DllImport("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' The message is sent synchronously, so the call does not return until the user releases the
    ''' button and the system's move or resize loop has finished.
    ''' </summary>
    <DllImport("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' The path is resolved against the current working directory when the form instance is
    ''' created. Load later assigns this icon to the form.
    ''' </summary>
    Dim Form_Icon As Icon = New Icon("img/32_x_32.ico")
    ''' <summary>
    ''' Number of pixels from each client edge within which Form1_MouseMove treats the pointer as
    ''' being on a resize border.
    ''' </summary>
    Const BorderWidth As Integer = 6   'Remark: 6 oder mehr muss gesetzt sein!
    ''' <summary>
    ''' Each value except None maps to one cursor in resizeDir and to one hit-test code in
    ''' ResizeForm.
    ''' </summary>
    Enum ResizeDirection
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
    ''' Form1_MouseMove and pnlCaption_MouseMove write this through resizeDir, and Form1_MouseDown
    ''' reads it. The press therefore acts on the zone detected by the last mouse move.
    ''' </summary>
    Dim _resizeDir As ResizeDirection = ResizeDirection.None


    ''' <summary>
    ''' This is the normal size. Normalize_WindowForm subtracts 370 and 660, half of these values,
    ''' to centre the window.
    ''' </summary>
    Const WindowSize_Width As Integer = 1320
    Const WindowSize_Height As Integer = 740

    ''' <summary>
    ''' These are image file paths passed to Image.FromFile. Load reads the close, minimise and
    ''' maximise paths, so a caller must set them before the form is shown.
    ''' </summary>
    Private _ControlPanel_ClosePanel_Icon As String = ""
    Private _ControlPanel_MinimizePanel_Icon As String = ""
    Private _ControlPanel_NormalizePanel_Icon As String = ""
    Private _ControlPanel_MaximazePanel_Icon As String = ""
    ''' <summary>
    ''' Hover colours for the caption buttons. On MouseLeave each button goes back to
    ''' WindowForm_HeaderColor.
    ''' </summary>
    Private _ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Private _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
    Private _WindowForm_BorderColor As Color
    Private _WindowForm_HeaderColor As Color


    ''' <summary>
    ''' Win32 hit-test codes are sent as wParam with WM_NCLBUTTONDOWN. The system then starts a move
    ''' or resize as if the press had landed on that part of a native frame, which this borderless
    ''' form lacks.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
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


    '/* Controll Panel*/
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
        Get
            Return _ControlPanel_BackgroundColor_ClosePanel_Hover
        End Get
        Set(value As Color)
            _ControlPanel_BackgroundColor_ClosePanel_Hover = value
        End Set
    End Property

    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
        Get
            Return _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        End Get
        Set(value As Color)
            _ControlPanel_BackgroundColor_MinMaxNormPanel_Hover = value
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

    Public Property ControlPanel_MaximazePanel_Icon As String
        Get
            Return _ControlPanel_MaximazePanel_Icon
        End Get
        Set(value As String)
            _ControlPanel_MaximazePanel_Icon = value
        End Set
    End Property

    Public Property ControlPanel_NormalizePanel_Icon As String
        Get
            Return _ControlPanel_NormalizePanel_Icon
        End Get
        Set(value As String)
            _ControlPanel_NormalizePanel_Icon = value
        End Set
    End Property
    '/* Window Screen Form */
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

    ''' <summary>
    ''' Setting the direction also sets the cursor shape, so the user sees which edge or corner a
    ''' press will drag. Opposite edges and opposite corners share one shape.
    ''' </summary>
    Public Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            _resizeDir = value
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

    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        ' Hover highlight. MouseLeave restores the header colour, not the panel's previous colour.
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
        ' The window counts as maximised when its size exactly equals the primary screen's working
        ' area. WindowState is not used here.
        If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
            ' The window is full size but not at the origin, for example after it was dragged.
            ' Maximize_WindowForm moves it back to (0,0). Otherwise the click restores the normal
            ' size.
            If Me.Top <> 0 Or Me.Left <> 0 Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
                Call Maximize_WindowForm()
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
                Call Normalize_WindowForm()

            End If
        Else
            ' Any other size, including a user-resized window, is treated as normal, so the click
            ' maximises.
            libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
            Call Maximize_WindowForm()
        End If
      
    End Sub

    Private Sub Normalize_WindowForm()
        Me.Height = WindowSize_Height
        Me.Width = WindowSize_Width
        ' Centres the 1320 x 740 window in the working area. On a 1920 x 1040 area this gives Top
        ' = 520 - 370 = 150 and Left = 960 - 660 = 300. The Double results are converted to
        ' Integer on assignment.
        Me.Top = Screen.PrimaryScreen.WorkingArea.Height / 2 - 370
        Me.Left = Screen.PrimaryScreen.WorkingArea.Width / 2 - 660

        ' The caption and the menu do not follow the window width on their own here, so they are
        ' widened explicitly.
        pnlCaption.Width = (WindowSize_Width)
        MenuStrip1.Width = (WindowSize_Width)
        ' The three buttons are placed 45 px apart from the right edge. At width 1320 they sit at
        ' X = 1275, 1230 and 1185.
        closePanel.Location = New Point((Me.Width) - 45, 1)
        maximazePanel.Location = New Point((closePanel.Location.X - 45), 1)
        minimizePanel.Location = New Point((maximazePanel.Location.X - 45), 1)
    End Sub

    Private Sub Maximize_WindowForm()
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width
        ' The form is sized and placed by hand, so WindowState stays Normal and the window can
        ' still be dragged or resized afterwards.
        Me.Top = 0
        Me.Left = 0
        pnlCaption.Width = (Me.Width)
        MenuStrip1.Width = (Me.Width)

        closePanel.Location = New Point((Me.Width) - 45, 1)
        maximazePanel.Location = New Point((closePanel.Location.X - 45), 1)
        minimizePanel.Location = New Point((maximazePanel.Location.X - 45), 1)
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover

    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        ' Minimising uses WindowState. Restoring happens through the taskbar, not through this
        ' form's code.
        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub MoveForm()
        ' Capture is released first so that the system can start its caption-drag loop for this
        ' window.
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    Private Sub ResizeForm(direction As ResizeDirection)
        ' -1 marks "no edge". For ResizeDirection.None nothing is sent, so a press away from the
        ' borders does nothing.
        Dim sizeDirection As Integer = -1
        Select Case direction
            Case ResizeDirection.Left
                sizeDirection = HTLEFT
                Exit Select
            Case ResizeDirection.TopLeft
                sizeDirection = HTTOPLEFT
                Exit Select
            Case ResizeDirection.Top
                sizeDirection = HTTOP
                Exit Select
            Case ResizeDirection.TopRight
                sizeDirection = HTTOPRIGHT
                Exit Select
            Case ResizeDirection.Right
                sizeDirection = HTRIGHT
                Exit Select
            Case ResizeDirection.BottomRight
                sizeDirection = HTBOTTOMRIGHT
                Exit Select
            Case ResizeDirection.Bottom
                sizeDirection = HTBOTTOM
                Exit Select
            Case ResizeDirection.BottomLeft
                sizeDirection = HTBOTTOMLEFT
                Exit Select
        End Select

        ' Same technique as MoveForm, but the hit-test code tells the system which edge or corner
        ' to resize.
        If sizeDirection <> -1 Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, sizeDirection, 0)
        End If
    End Sub

    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        ' The Maximized check only blocks a system-maximised state. After Maximize_WindowForm the
        ' state is still Normal, so the caption can still be dragged.
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
            End If
            Call MoveForm()
        End If
    End Sub
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        ' 0 is ResizeDirection.None. Moving over the caption restores the default cursor and stops
        ' a later press from starting a resize.
        resizeDir = 0
    End Sub


    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown

        ' This handler only receives presses on the form's own surface, not on child controls.
        ' That surface is in practice the strip of BorderWidth pixels around the grid and the
        ' caption.
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
            End If

            ' Uses the zone set by the last MouseMove. If the pointer is not near an edge, the
            ' direction is None and ResizeForm sends nothing.
            Call ResizeForm(resizeDir)

        End If
    End Sub

    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        ' The corners are tested before the plain edges so that a point inside both bands counts
        ' as a corner. At width 1320 with BorderWidth 6, X = 1316 is on the right band because
        ' 1316 > 1314.
        If e.Location.X < BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopLeft ' Links oben
        ElseIf e.Location.X < BorderWidth And e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomLeft ' Links unten
        ElseIf e.Location.X > Me.Width - BorderWidth And e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomRight ' Rechts unten
        ElseIf e.Location.X > Me.Width - BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopRight ' Rechts oben

        ElseIf e.Location.X < BorderWidth Then
            resizeDir = ResizeDirection.Left ' Links
        ElseIf e.Location.X > Me.Width - BorderWidth Then
            resizeDir = ResizeDirection.Right ' Rechts
        ElseIf e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.Top ' Oben
        ElseIf e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.Bottom ' Unten
        Else
            ' Every point in the interior resets the zone, so the cursor goes back to normal as
            ' soon as the pointer leaves a border.
            resizeDir = ResizeDirection.None
        End If
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub
    '#########################################################

    Private Sub LuminanceForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The size is set before set_window_border_style runs, so the border lines span the full
        ' 1320 x 740 form.
        Me.Width = WindowSize_Width
        Me.Height = WindowSize_Height

        pnlCaption.BackColor = WindowForm_HeaderColor

        ' Image.FromFile throws if a path is not set to an existing file. The icon properties must
        ' therefore be assigned before the form is shown.
        closePanel.BackgroundImage = Image.FromFile(ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(ControlPanel_MinimizePanel_Icon)
        maximazePanel.BackgroundImage = Image.FromFile(ControlPanel_MaximazePanel_Icon)


        Call set_window_border_style()

        Me.Icon = Form_Icon
    End Sub

    Private Sub set_window_border_style()
        ' The borderless form has no frame, so four 1-pixel panels in the border colour draw the
        ' outline.
        Dim Line_Top As New Panel
        Dim Line_Bottom As New Panel
        Dim Line_Right As New Panel
        Dim Line_Left As New Panel

        Line_Bottom.Size = New Size(Me.Size.Width, 1)
        ' This line sits on the last pixel row, Y = 739 at height 740. Its anchors keep it on the
        ' bottom edge and stretch it with the width.
        Line_Bottom.Location = New System.Drawing.Point(0, Me.Size.Height - 1)
        Line_Bottom.BackColor = WindowForm_BorderColor
        Line_Bottom.Anchor = AnchorStyles.Left + AnchorStyles.Bottom + AnchorStyles.Right
        Me.Controls.Add(Line_Bottom)
        ' Bringing each line to the front keeps it drawn above the caption panel and the grid
        ' where they overlap.
        Line_Bottom.BringToFront()
 
        Line_Top.Size = New Size(Me.Size.Width, 1)
        Line_Top.Location = New System.Drawing.Point(0, 0)
        Line_Top.BackColor = WindowForm_BorderColor
        Line_Top.Anchor = AnchorStyles.Left + AnchorStyles.Top + AnchorStyles.Right
        Me.Controls.Add(Line_Top)
        Line_Top.BringToFront()

        Line_Left.Size = New Size(1, Me.Size.Height)
        Line_Left.Location = New System.Drawing.Point(0, 0)
        Line_Left.BackColor = WindowForm_BorderColor
        Line_Left.Anchor = AnchorStyles.Left + AnchorStyles.Top + AnchorStyles.Bottom
        Me.Controls.Add(Line_Left)
        Line_Left.BringToFront()

        Line_Right.Size = New Size(1, Me.Size.Height)
        ' This line sits on the last pixel column, X = 1319 at width 1320.
        Line_Right.Location = New System.Drawing.Point(Me.Size.Width - 1, 0)
        Line_Right.BackColor = WindowForm_BorderColor
        Line_Right.Anchor = AnchorStyles.Top + AnchorStyles.Bottom + AnchorStyles.Right

        Me.Controls.Add(Line_Right)
        Line_Right.BringToFront()

    End Sub

    Private Sub tsmi_ShowMin_Click(sender As Object, e As EventArgs) Handles tsmi_ShowMin.Click
        Dim MinValue As Double
        Dim Ax, Ay, tempX, tempY As Integer
        ' Row 0 and column 0 are never examined, so the search covers only rows and columns from
        ' index 1 on. The grid needs at least two rows and two columns for this starting cell to
        ' exist.
        MinValue = dgv_LuminanceTable.Rows(1).Cells(1).Value
        tempX = 1
        tempY = 1

        For Ax = 1 To dgv_LuminanceTable.RowCount - 1
            For Ay = 1 To dgv_LuminanceTable.ColumnCount - 1
                ' Cell values are Objects compared late-bound against a Double. Because the test
                ' is strict, equal values keep the first cell found in row-by-row order.
                If MinValue > dgv_LuminanceTable.Rows(Ax).Cells(Ay).Value Then
                    MinValue = dgv_LuminanceTable.Rows(Ax).Cells(Ay).Value
                    tempX = Ax
                    tempY = Ay
                End If
            Next
        Next

        ' MultiSelect is off, so selecting this cell replaces the current selection and shows the
        ' minimum's position.
        dgv_LuminanceTable.Rows(tempX).Cells(tempY).Selected = True
    End Sub

    Private Sub tsmi_ShowMax_Click(sender As Object, e As EventArgs) Handles tsmi_ShowMax.Click
        Dim MaxValue As Double
        Dim Ax, Ay, tempX, tempY As Integer
        ' Same scan as tsmi_ShowMin_Click with the comparison reversed. It starts from cell (1,1)
        ' and searches only from index 1.
        MaxValue = dgv_LuminanceTable.Rows(1).Cells(1).Value
        tempX = 1
        tempY = 1

        For Ax = 1 To dgv_LuminanceTable.RowCount - 1
            For Ay = 1 To dgv_LuminanceTable.ColumnCount - 1
                ' The strict comparison means that when the maximum occurs in several cells, the
                ' first one found, scanning row by row, is selected.
                If MaxValue < dgv_LuminanceTable.Rows(Ax).Cells(Ay).Value Then
                    MaxValue = dgv_LuminanceTable.Rows(Ax).Cells(Ay).Value
                    tempX = Ax
                    tempY = Ay
                End If
            Next
        Next

        dgv_LuminanceTable.Rows(tempX).Cells(tempY).Selected = True
    End Sub


    Private Sub LuminanceTable_FORM_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If maximazePanel.BackgroundImage IsNot Nothing Then maximazePanel.BackgroundImage.Dispose()
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
