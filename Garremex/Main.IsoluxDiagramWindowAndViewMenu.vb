Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports libvisualization
Imports libcore.GlobalFunctions
Imports libcore.GlobalVariables

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Message sent to the form's own handle so Windows treats a client press as a press on a
    ''' non-client area. The HT constants below are the hit-test codes passed with it as wParam, and
    ''' they tell Windows which edge or corner to size from.
    ''' </summary>
    Private Const WM_NCLBUTTONDOWN As Integer = 161

    ''' <summary>
    ''' Ends the mouse capture that the pressed control took on mouse down. The synthetic non-client
    ''' message sent next can then hand the drag to Windows.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="ReleaseCapture")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' Declared with Integer wParam and lParam. Callers here pass only small hit-test codes and
    ''' zero.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="SendMessage")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    Friend WithEvents pnlCaption As System.Windows.Forms.Panel

#Region "Assign intensity values to IsoluxDiagram"

    ''' <summary>
    ''' Chooses which horizontal angles and intensity table reach IsolineDiagram, based on the
    ''' dialog's two mounting items. For .ies and .ldt files, EU alone converts the symmetrized data
    ''' with Calculation and shifts the MBCP horizontal angle by -90, so an MBCP at 180 becomes 90.
    ''' US alone passes the symmetrized data through unchanged. Both or neither fall back to the US
    ''' data and reset the items so that only US stays checked.
    ''' </summary>
    Private Sub checkSeledtedIsoluxDiagramLuminaireMountingStd()
        Dim calc As New libcalculation.Calculation()
        With form_IsoluxDiagram
            ' Select Case compares strings exactly, so only these two spellings reach this branch.
            ' A mixed-case extension such as ".Ies" goes to Case Else, which holds only the
            ' both-or-neither fallback.
            Select Case FileFormat
                Case ".ies", ".IES"
                    If .tsmi_AccToEU.Checked = True And .tsmi_AccToUS.Checked = False Then
                        ' Both conversions are fed the same unconverted Symmetrized_H, so the
                        ' angle list and the intensity table stay aligned.
                        IsolineDiagram.O_HorizontalAngles = calc.convert_H_EU_to_US_mounting(Symmetrized_H)
                        IsolineDiagram.O_IntDistr = calc.convert_intDistr_EU_to_US_mounting(Symmetrized_H, Symmetrized_IntDistrTable)

                        form_IsoluxDiagram.tsmi_AccToUS.Checked = False
                        form_IsoluxDiagram.tsmi_AccToEU.Checked = True

                        IsolineDiagram.anglePositionOfMBCP = {LocationOfMBCP(0) - 90, LocationOfMBCP(1)}
                    ElseIf .tsmi_AccToEU.Checked = False And .tsmi_AccToUS.Checked = True Then
                        IsolineDiagram.O_HorizontalAngles = Symmetrized_H
                        IsolineDiagram.O_IntDistr = Symmetrized_IntDistrTable

                        form_IsoluxDiagram.tsmi_AccToUS.Checked = True
                        form_IsoluxDiagram.tsmi_AccToEU.Checked = False

                        IsolineDiagram.anglePositionOfMBCP = {LocationOfMBCP(0), LocationOfMBCP(1)}
                    ' And binds tighter than Or, so this condition reads as (both checked) or
                    ' (neither checked).
                    ElseIf .tsmi_AccToEU.Checked = True And .tsmi_AccToUS.Checked = True Or
                    .tsmi_AccToEU.Checked = False And .tsmi_AccToUS.Checked = False Then

                        IsolineDiagram.O_HorizontalAngles = Symmetrized_H
                        IsolineDiagram.O_IntDistr = Symmetrized_IntDistrTable

                        ' After this reset the next call takes the US-only branch.
                        form_IsoluxDiagram.tsmi_AccToUS.Checked = True
                        form_IsoluxDiagram.tsmi_AccToEU.Checked = False
                    End If

                Case ".ldt", ".LDT"
                    If .tsmi_AccToEU.Checked = True And .tsmi_AccToUS.Checked = False Then
                        IsolineDiagram.O_HorizontalAngles = calc.convert_H_EU_to_US_mounting(Symmetrized_H)
                        IsolineDiagram.O_IntDistr = calc.convert_intDistr_EU_to_US_mounting(Symmetrized_H, Symmetrized_IntDistrTable)

                        form_IsoluxDiagram.tsmi_AccToUS.Checked = False
                        form_IsoluxDiagram.tsmi_AccToEU.Checked = True

                        IsolineDiagram.anglePositionOfMBCP = {LocationOfMBCP(0) - 90, LocationOfMBCP(1)}
                    ElseIf .tsmi_AccToEU.Checked = False And .tsmi_AccToUS.Checked = True Then
                        IsolineDiagram.O_HorizontalAngles = Symmetrized_H
                        IsolineDiagram.O_IntDistr = Symmetrized_IntDistrTable

                        form_IsoluxDiagram.tsmi_AccToUS.Checked = True
                        form_IsoluxDiagram.tsmi_AccToEU.Checked = False

                        IsolineDiagram.anglePositionOfMBCP = {LocationOfMBCP(0), LocationOfMBCP(1)}
                    ElseIf .tsmi_AccToEU.Checked = True And .tsmi_AccToUS.Checked = True Or
                    .tsmi_AccToEU.Checked = False And .tsmi_AccToUS.Checked = False Then

                        IsolineDiagram.O_HorizontalAngles = Symmetrized_H
                        IsolineDiagram.O_IntDistr = Symmetrized_IntDistrTable

                        form_IsoluxDiagram.tsmi_AccToUS.Checked = True
                        form_IsoluxDiagram.tsmi_AccToEU.Checked = False
                    End If
                Case Else
                    If .tsmi_AccToEU.Checked = True And .tsmi_AccToUS.Checked = True Or
                    .tsmi_AccToEU.Checked = False And .tsmi_AccToUS.Checked = False Then

                        IsolineDiagram.O_HorizontalAngles = Symmetrized_H
                        IsolineDiagram.O_IntDistr = Symmetrized_IntDistrTable

                        form_IsoluxDiagram.tsmi_AccToUS.Checked = True
                        form_IsoluxDiagram.tsmi_AccToEU.Checked = False
                    End If
            End Select
        End With
    End Sub

#End Region

#Region "Export images"
    ''' <summary>
    ''' Builds the temporary image path from the shared temp folder, file name and version. For
    ''' example, name "lamp" and version 3 give "lamp_V3_roadway_isolux.wmf" inside TempFileFolder.
    ''' Every render reuses the same path, so each one overwrites the previous image.
    ''' </summary>
    Private Function getRoadwayIsoluxDiagramFilePath() As String
        Dim path As String
        Dim filename As String
        Dim fullFilePath As String

        path = TempFileFolder
        filename = TempFileName & "_V" & TempFileVersion & "_roadway_isolux.wmf"

        fullFilePath = path & "\" & filename
        Return fullFilePath
    End Function

    ''' <summary>
    ''' Renders the roadway isolux diagram and shows it in the dialog, and the order of steps
    ''' matters. The old picture is released first because the renderer writes to the same file.
    ''' Vertical angles are set before the mounting check fills in horizontal angles and
    ''' intensities. The settings and save path are copied in before getIsolineDiagram runs, and the
    ''' picture box reloads the file only after it has been written.
    ''' </summary>
    Private Sub calcRoadwayIsoluxDiagram()
        Dim fullFilePath As String = getRoadwayIsoluxDiagramFilePath()
        ' Image.FromFile keeps its source file locked until the image is disposed, so the previous
        ' picture must be released before the renderer overwrites that path.
        disposeIsoluxDiagramImage(fullFilePath)

        IsolineDiagram.O_VerticalAngles = Symmetrized_V
        checkSeledtedIsoluxDiagramLuminaireMountingStd()

        ' Scale factor applied to the candela values of the intensity table passed above.
        IsolineDiagram.O_CandelaMultiplier = CandellaMultiplier

        ' Mounting height, its unit and range, the MBCP marker, the contour lines and all colors
        ' and fonts come from the global roadway isolux settings. A change to those settings
        ' therefore shows up on the next render.
        IsolineDiagram.MH = RoadwayIsoluxDiagramProperty_MH
        IsolineDiagram.unitOfMH = RoadwayIsoluxDiagramProperty_unitOfMH
        IsolineDiagram.rangeOfMH = RoadwayIsoluxDiagramProperty_rangeOfMH
        IsolineDiagram.showPositionOfMBCP = RoadwayIsoluxDiagramProperty_showPositionOfMBCP

        IsolineDiagram.MBCPColor = RoadwayIsoluxDiagramProperty_MBCPColor
        IsolineDiagram.contourLines = RoadwayIsoluxDiagramProperty_contourLines
        IsolineDiagram.contourLineColors = RoadwayIsoluxDiagramProperty_contourLineColors
        IsolineDiagram.bgColor = RoadwayIsoluxDiagramProperty_bgColor
        IsolineDiagram.bgDiagramColor = RoadwayIsoluxDiagramProperty_bgDiagramColor
        IsolineDiagram.diagramFrameColor = RoadwayIsoluxDiagramProperty_diagramFrameColor
        IsolineDiagram.subLineColor = RoadwayIsoluxDiagramProperty_subLineColor
        IsolineDiagram.mainLineColor = RoadwayIsoluxDiagramProperty_mainLineColor
        IsolineDiagram.fontStyle = RoadwayIsoluxDiagramProperty_fontStyle
        IsolineDiagram.fontColor = RoadwayIsoluxDiagramProperty_fontColor

        IsolineDiagram.saveFilePath = fullFilePath

        ' Writes the image file that the next line loads back.
        IsolineDiagram.getIsolineDiagram()
        refreshIsoluxDiagramPicture(fullFilePath)
    End Sub

    ''' <summary>
    ''' Disposes the image currently in the dialog's picture box, if there is one. The path argument
    ''' is not used.
    ''' </summary>
    Private Sub disposeIsoluxDiagramImage(image_filepath As String)
        If form_IsoluxDiagram.pbx_IsoluxDiagram.Image IsNot Nothing Then
            form_IsoluxDiagram.pbx_IsoluxDiagram.Image.Dispose()
        End If
    End Sub

    Private Sub refreshIsoluxDiagramPicture(image_filepath As String)
        With form_IsoluxDiagram
            ' The picture is reloaded from disk, so the box shows exactly what the renderer wrote.
            ' Zoom keeps the aspect ratio inside the box.
            .pbx_IsoluxDiagram.Image = Image.FromFile(image_filepath.Replace("\", "/"))
            .pbx_IsoluxDiagram.SizeMode = PictureBoxSizeMode.Zoom
        End With
    End Sub

#End Region

#Region "Resize-control of the WindowForm"
    ''' <summary>
    ''' Edge or corner under the pointer, set by the mouse-move handlers and read by
    ''' Form1_MouseDown. Setting it also switches the cursor. Left and right get the west-east
    ''' arrow, top and bottom the north-south arrow, bottom-left and top-right share one diagonal,
    ''' and top-left and bottom-right share the other. None or any other value restores the default
    ''' cursor.
    ''' </summary>
    Public Property resizeDir As ResizeDirection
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
        Get
            Return _resizeDir
        End Get
    End Property
    ''' <summary>
    ''' Container used by the standard disposal pattern in Dispose.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
#End Region

#Region "Close/Maximize/Minimize buttons of the window form's top bar"
    ''' <summary>
    ''' Hover colors come from the global theme values. Leaving a button restores the header color
    ''' so it blends back into the caption bar.
    ''' </summary>
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowHeaderColor
    End Sub

    Private Sub maximazePanelPanel_MouseEnter(sender As Object, e As EventArgs) Handles maximazePanel.MouseEnter
        maximazePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub maximazePanel_MouseLeave(sender As Object, e As EventArgs) Handles maximazePanel.MouseLeave
        maximazePanel.BackColor = WindowHeaderColor
    End Sub

    ''' <summary>
    ''' Treats the window as maximized when its size equals the primary screen's working area,
    ''' rather than checking WindowState, because Maximize_WindowForm only sets the bounds. The icon
    ''' swapped in shows the action the next click will perform.
    ''' </summary>
    Private Sub maximazePanel_Click(sender As Object, e As EventArgs) Handles maximazePanel.Click
        If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
            libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
            Normalize_WindowForm()
        Else
            libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
            Maximize_WindowForm()
        End If
    End Sub

    Private Function set_mainWindowSize_height()
        Dim value As Integer = 1
        Return value
    End Function

    Private Function set_mainWindowSize_width()
        Dim value As Integer = 1
        Return value
    End Function

    ''' <summary>
    ''' Restores the stored size and centers it on the primary working area. For example, a
    ''' 1920x1040 working area and a 1200x800 window give Top 120 and Left 360. It then re-places
    ''' the caption buttons from the right edge and resets the file list splitter to 400.
    ''' </summary>
    Private Sub Normalize_WindowForm()
        Me.Height = MAIN_WINDOW_HEIGHT
        Me.Width = MAIN_WINDOW_WIDTH

        Me.Top = CInt((Screen.PrimaryScreen.WorkingArea.Height / 2) - (MAIN_WINDOW_HEIGHT / 2))
        Me.Left = CInt((Screen.PrimaryScreen.WorkingArea.Width / 2) - (MAIN_WINDOW_WIDTH / 2))

        '--->Top menu buttons - close, maximize/normalize, minimize
        closePanel.Location = New Point(Me.Width - 45, 1)
        ' Each button sits 45 pixels left of the one before. With Width 1200, close is at x 1155,
        ' maximize at 1110 and minimize at 1065.
        maximazePanel.Location = New Point(closePanel.Location.X - 45, 1)
        minimizePanel.Location = New Point(maximazePanel.Location.X - 45, 1)

        '--->List of opende files width
        SplitContainer1.SplitterDistance = 400
    End Sub

    ''' <summary>
    ''' Fills the primary screen's working area from its origin, which leaves the taskbar visible.
    ''' WindowState stays as it was, so the caption and border handlers below still act on the
    ''' window afterwards.
    ''' </summary>
    Private Sub Maximize_WindowForm()
        '--->Application window dimensions and location
        Me.Height = Screen.PrimaryScreen.WorkingArea.Height
        Me.Width = Screen.PrimaryScreen.WorkingArea.Width
        Me.Top = 0
        Me.Left = 0
    End Sub

    ''' <summary>
    ''' Lays out the elements that follow the window size. The opened-file list is kept 100 pixels
    ''' shorter than the window, and the caption and menu are kept 1 and 2 pixels narrower. The
    ''' caption buttons are re-placed with the same 45-pixel spacing as in Normalize_WindowForm.
    ''' </summary>
    Private Sub WindowFormElements_Resize()
        '--->List of Opened files height
        OpenedFilesDataGridView.Height = Me.Height - 100
        pnlCaption.Width = Me.Width - 1
        msp_MainControl.Width = Me.Width - 2

        '--->Top menu buttons - close, maximize/normalize, minimize
        closePanel.Location = New Point(Me.Width - 45, 1)
        maximazePanel.Location = New Point(closePanel.Location.X - 45, 1)
        minimizePanel.Location = New Point(maximazePanel.Location.X - 45, 1)
    End Sub

    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowHeaderColor
    End Sub

    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        ' Minimizing goes through WindowState, unlike maximizing, so restoring from the taskbar
        ' returns the window to its previous bounds.
        Me.WindowState = FormWindowState.Minimized
    End Sub

#End Region


#Region "Move WindowForm, Resize WindowForm, UnSelect , WindowFormElements_Resize, Manual event handlers"
    ''' <summary>
    ''' Releases capture, then re-sends the press to the window as a non-client left-button-down
    ''' with wParam HTCAPTION. Windows then takes over the drag until the button is released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ''' <summary>
    ''' Maps a direction to its hit-test code and hands the press to Windows, which sizes from that
    ''' edge until the button is released. BottomLeft uses HTBOTTOMLEFT. None, or any unmatched
    ''' value, keeps the -1 sentinel, so nothing is sent and a click away from the edges does
    ''' nothing.
    ''' </summary>
    Private Sub ResizeForm(ByVal direction As ResizeDirection)
        Dim dir As Integer = -1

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

        If dir <> -1 Then
            ReleaseCapture()
            SendMessage(Me.Handle, WM_NCLBUTTONDOWN, dir, 0)
        End If
    End Sub

    ''' <summary>
    ''' A left press on the caption bar, app icon or title starts a window drag, unless WindowState
    ''' is Maximized. The maximize button's icon is reset before the drag begins.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, pnl_AppIcon.MouseDown, lbl_AppTitle.MouseDown
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            '--->In case the user double left clicks on the title bar while NOT on mazimized mode but the whole size of the screen - change the icon of the maximize button to normalize icon
            '--->Else - the simple use case - change the icon of the maximize button to the maximize icon.

            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
            End If
            MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' Clears the resize direction while the pointer is over the caption. Any resize cursor set
    ''' near the top edge reverts, and a press there moves the window rather than resizing it.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, pnl_AppIcon.MouseMove, lbl_AppTitle.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' A left press on the form itself starts a resize in the direction last recorded by
    ''' Form1_MouseMove; with None, ResizeForm sends nothing. The maximize icon is first refreshed
    ''' from the current size, since the resize may leave the working-area size.
    ''' </summary>
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            If Me.Height = Screen.PrimaryScreen.WorkingArea.Height And Me.Width = Screen.PrimaryScreen.WorkingArea.Width Then
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_NormalizePanel_Icon)
            Else
                libcore.GlobalFunctions.replaceBackgroundImage(maximazePanel, ControlPanel_MaximazePanel_Icon)
            End If
            ResizeForm(resizeDir)
        End If
    End Sub

    ''' <summary>
    ''' Checks the pointer against a BorderWidth band along each edge, testing corners first so a point
    ''' near two edges gets the diagonal. For a 1200x800 window, (3, 3) is TopLeft, (1197, 797) is
    ''' BottomRight, (1197, 400) is Right, (600, 3) is Top and (600, 400) is None.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If e.Location.X < BorderWidth And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopLeft
        ElseIf e.Location.X < BorderWidth And e.Location.Y > (Me.Height - BorderWidth) Then
            resizeDir = ResizeDirection.BottomLeft
        ElseIf e.Location.X > (Me.Width - BorderWidth) And e.Location.Y > (Me.Height - BorderWidth) Then
            resizeDir = ResizeDirection.BottomRight
        ElseIf e.Location.X > (Me.Width - BorderWidth) And e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.TopRight
        ElseIf e.Location.X < BorderWidth Then
            resizeDir = ResizeDirection.Left
        ElseIf e.Location.X > (Me.Width - BorderWidth) Then
            resizeDir = ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.Top
        ElseIf e.Location.Y > (Me.Height - BorderWidth) Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If
    End Sub

    ''' <summary>
    ''' Shared notice for options that need a loaded file first.
    ''' </summary>
    Private Sub ThereIsNoLoadedFile()
        MsgBox("Before you can use this option you have to load a file.", MsgBoxStyle.Information)
    End Sub
#End Region

    ''' <summary>
    ''' Switches comment mode by hand, with the item's current Checked state deciding the direction.
    ''' Turning it on makes the grid editable, shows column 7 as editable, and adds headers, single
    ''' cell borders and resizable columns. Turning it off hides and locks column 7 and restores the
    ''' header-less, border-less look.
    ''' </summary>
    Private Sub tsmi_Comment_Click(sender As Object, e As EventArgs) Handles tsmi_FileComment.Click
        If tsmi_FileComment.Checked = True Then
            tsmi_FileComment.Checked = False
            OpenedFilesDataGridView.Columns(7).Visible = False
            OpenedFilesDataGridView.Columns(7).ReadOnly = True
            OpenedFilesDataGridView.ColumnHeadersVisible = False
            OpenedFilesDataGridView.CellBorderStyle = DataGridViewCellBorderStyle.None
            OpenedFilesDataGridView.AllowUserToResizeColumns = False
            ' Moves the current cell to the first column of the loaded file's row, so it does not
            ' stay on the hidden column. currentLoadedFileIndex must be a valid row index.
            OpenedFilesDataGridView.CurrentCell = OpenedFilesDataGridView.Rows(currentLoadedFileIndex).Cells(0)
        ElseIf tsmi_FileComment.Checked = False Then
            tsmi_FileComment.Checked = True
            OpenedFilesDataGridView.ReadOnly = False
            OpenedFilesDataGridView.Columns(7).Visible = True
            OpenedFilesDataGridView.Columns(7).ReadOnly = False
            OpenedFilesDataGridView.ColumnHeadersVisible = True
            OpenedFilesDataGridView.CellBorderStyle = DataGridViewCellBorderStyle.Single
            OpenedFilesDataGridView.AllowUserToResizeColumns = True
        End If
    End Sub
    ''' <summary>
    ''' This toggle and the ones below flip Checked themselves, so a click on a checked item
    ''' unchecks it and a click on an unchecked item checks it.
    ''' </summary>
    Private Sub GeneralTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_GeneralTable.Click
        Select Case tsmi_GeneralTable.Checked
            Case False
                tsmi_GeneralTable.Checked = True
            Case True
                tsmi_GeneralTable.Checked = False
        End Select
    End Sub

    Private Sub KeywordsTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_KeywordsTable.Click
        Select Case tsmi_KeywordsTable.Checked
            Case False
                tsmi_KeywordsTable.Checked = True
            Case True
                tsmi_KeywordsTable.Checked = False
        End Select
    End Sub

    Private Sub TiltTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_Tilt.Click
        Select Case tsmi_Tilt.Checked
            Case False
                tsmi_Tilt.Checked = True
            Case True
                tsmi_Tilt.Checked = False
        End Select
    End Sub

    Private Sub DimensionsTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_Dimensions.Click
        Select Case tsmi_Dimensions.Checked
            Case False
                tsmi_Dimensions.Checked = True
                ' Checking this item also enables the dimension tab page.
                tabpage_Dimension.Enabled = True
            Case True
                tsmi_Dimensions.Checked = False
        End Select
    End Sub

    Private Sub SymmetryTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_Symmetry.Click
        Select Case tsmi_Symmetry.Checked
            Case False
                tsmi_Symmetry.Checked = True
            Case True
                tsmi_Symmetry.Checked = False
        End Select
    End Sub

    Private Sub AverageIntensityTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_AVG_IntDistr.Click
        Select Case tsmi_AVG_IntDistr.Checked
            Case False
                tsmi_AVG_IntDistr.Checked = True
            Case True
                tsmi_AVG_IntDistr.Checked = False
        End Select
    End Sub

    Private Sub ZonalLumensTableToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_ZonalLumensTable.Click
        Select Case tsmi_ZonalLumensTable.Checked
            Case False
                tsmi_ZonalLumensTable.Checked = True
            Case True
                tsmi_ZonalLumensTable.Checked = False
        End Select
    End Sub

    Private Sub PolarDiagramToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles tsmi_PolarDiagram.Click

        Select Case tsmi_PolarDiagram.Checked
            Case False
                tsmi_PolarDiagram.Checked = True
            Case True
                tsmi_PolarDiagram.Checked = False
        End Select
    End Sub

    Private Sub LicenseManagerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_licenseManager.Click
        loadPropertiesForm("License manager")
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_About.Click
        ' Shows the About form through its My.Forms default instance.
        My.Forms.About.Show()
    End Sub

    Public Sub OptionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Properties_MenuItem.Click
        loadPropertiesForm("Default options")
    End Sub

    ''' <summary>
    ''' Copies the current theme values into the shared Properties form before showing it, so the
    ''' form opens with the main window's colors and icons. PropertyType selects the page it
    ''' presents; the callers here pass "License manager" or "Default options".
    ''' </summary>
    Private Sub loadPropertiesForm(PropertyType As String)
        '--->Main window properties
        My.Forms.Properties.ControlPanel_BackgroundColor_ClosePanel_Hover = ControlPanel_BackgroundColor_ClosePanel_Hover
        My.Forms.Properties.ControlPanel_BackgroundColor_MinMaxNorm_Hover = ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
        My.Forms.Properties.ControlPanel_ClosePanel_Icon = ControlPanel_ClosePanel_Icon
        My.Forms.Properties.ControlPanel_MinimizePanel_Icon = ControlPanel_MinimizePanel_Icon
        My.Forms.Properties.WindowForm_BorderColor = WindowBorderColor
        My.Forms.Properties.WindowForm_HeaderColor = WindowHeaderColor

        '--->Properties window properties
        My.Forms.Properties.Set_PropertyType = PropertyType

        My.Forms.Properties.Show()
    End Sub

    Private Sub ChangelogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_Changelog.Click
        ' Process.Start on a web address hands it to the shell, which opens it in the default
        ' browser. On .NET Framework, UseShellExecute defaults to true.
        Process.Start("https://www.photometryviewer.example/docs/changelog")
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles tsmi_visitDoc.Click
        Process.Start("https://www.photometryviewer.example/docs")
    End Sub

    Private Sub VisitHomepageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmi_visitWebsite.Click
        Process.Start("https://www.photometryviewer.example")
    End Sub

    ''' <summary>
    ''' Draws a 1-pixel frame around the borderless window from four panels in WindowBorderColor.
    ''' Their sizes are read once from the current form size, so this must run after the form has
    ''' its final initial size. The anchors then stretch each strip on later resizes, and
    ''' BringToFront keeps the strips above controls added earlier.
    ''' </summary>
    Private Sub create_window_borders()
        Dim top As New Panel
        Dim bottom As New Panel
        Dim left As New Panel
        Dim right As New Panel

        '--->Bottom
        bottom.Size = New Size(Me.Size.Width, 1)
        bottom.Location = New Point(0, Me.Size.Height - 1)
        bottom.BackColor = WindowBorderColor
        bottom.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(bottom)
        bottom.BringToFront()

        '--->Top
        top.Size = New Size(Me.Size.Width, 1)
        top.Location = New Point(0, 0)
        top.BackColor = WindowBorderColor
        top.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(top)
        top.BringToFront()

        '--->Left
        left.Size = New Size(1, Me.Size.Height)
        left.Location = New Point(0, 0)
        left.BackColor = WindowBorderColor
        left.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.Add(left)
        left.BringToFront()

        '--->Right
        right.Size = New Size(1, Me.Size.Height)
        right.Location = New Point(Me.Size.Width - 1, 0)
        right.BackColor = WindowBorderColor
        right.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        Me.Controls.Add(right)
        right.BringToFront()


    End Sub

#Region "Toolstripmenu item buttons"
    ''' <summary>
    ''' The toolbar button opens the same license manager page as the menu item.
    ''' </summary>
    Private Sub tsb_licenseManager_Click(sender As Object, e As EventArgs) Handles tsb_licenseManager.Click
        loadPropertiesForm("License manager")
    End Sub
#End Region

    ''' <summary>
    ''' Standard disposal pattern: components is disposed only during explicit disposal, and the
    ''' Finally block still disposes the base form even if that step throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
