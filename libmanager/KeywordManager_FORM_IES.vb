Imports System.Runtime.InteropServices
Imports libcore
''' <summary>
''' Shows two grids: a read-only standard keyword list loaded from shared settings on Load, and an
''' editable current keyword list loaded from the shared KEYWORDS array when SetData is called. Rows
''' move between the grids with the arrow buttons, and within the current grid with add, delete and
''' move up or down. When Enter is pressed while a name cell is being edited, the key handlers store
''' the typed text and convert it to bracketed upper-case form, and a short timer then writes the
''' result back into the remembered cell. The borderless window draws its own edges and caption, and
''' dragging the caption moves the form through Win32 messages.
''' </summary>
Public Class KeywordManager_FORM_IES


#Region "Controls Form"

    ''' <summary>
    ''' Used by MoveForm to release the mouse capture held by the pressed caption control before the
    ''' drag is handed to Windows.
    ''' </summary>
    <DllImport("user32.dll")> Public Shared Function ReleaseCapture() As Boolean
    End Function

    <DllImportAttribute("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    End Function

    ''' <summary>
    ''' Width in pixels of the edge band in which Form1_MouseMove reports a resize direction.
    ''' </summary>
    Const BorderWidth = 6
    Enum ResizeDirection
        None = 0
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ''' <summary>
    ''' Last direction computed from the mouse position; read and written through resizeDir.
    ''' </summary>
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' Win32 non-client left-button-down message and hit-test codes; MoveForm sends HTCAPTION so
    ''' that Windows treats the press as one on a title bar.
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Integer = &HA1
    Const HTBORDER As Integer = &H12
    Const HTBOTTOM As Integer = &HF
    Const HTCAPTION As Integer = &H2
    Const HTLEFT As Integer = &HA
    Const HTRIGHT As Integer = &HB
    Const HTTOP As Integer = &HC
#End Region


    ''' <summary>
    ''' Load prepares only the standard grid; the current grid stays empty until SetData runs. Each
    ''' grid is filled before it is styled, because the fill relies on user-added rows still being
    ''' allowed when RowCount is set.
    ''' </summary>
    Private Sub KeywordManager_FORM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetWindowStyle()
        SetWindowLanguage()
        FillStandardKeywordsDataTable()
        SetStandardKeywordDataTableStyle()
    End Sub
    ''' <summary>
    ''' Because FormBorderStyle is None, four 1-pixel panels are laid along the form's edges to draw
    ''' a border. Their sizes come from the form size at Load, and their anchors stretch them with
    ''' later resizes. BringToFront keeps them drawn above the caption panel and the other controls.
    ''' Image.FromFile throws if an icon path from the settings does not exist, which stops the rest
    ''' of this method.
    ''' </summary>
    Private Sub SetWindowStyle()
        Dim bottomBorderPanel As Panel = New Panel
        Dim topBorderPanel As Panel = New Panel
        Dim leftBorderPanel As Panel = New Panel
        Dim rightBorderPanel As Panel = New Panel

        bottomBorderPanel.Size = New System.Drawing.Size(Me.Size.Width, 1)
        bottomBorderPanel.Location = New System.Drawing.Point(0, Me.Size.Height - 1)
        bottomBorderPanel.BackColor = GlobalVariables.WindowBorderColor
        bottomBorderPanel.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        Me.Controls.Add(bottomBorderPanel)
        bottomBorderPanel.BringToFront()

        topBorderPanel.Size = New System.Drawing.Size(Me.Size.Width, 1)
        topBorderPanel.Location = New System.Drawing.Point(0, 0)
        topBorderPanel.BackColor = GlobalVariables.WindowBorderColor
        topBorderPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.Controls.Add(topBorderPanel)
        topBorderPanel.BringToFront()

        leftBorderPanel.Size = New System.Drawing.Size(1, Me.Size.Height)
        leftBorderPanel.Location = New System.Drawing.Point(0, 0)
        leftBorderPanel.BackColor = GlobalVariables.WindowBorderColor
        leftBorderPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom
        Me.Controls.Add(leftBorderPanel)
        leftBorderPanel.BringToFront()

        rightBorderPanel.Size = New System.Drawing.Size(1, Me.Size.Height)
        rightBorderPanel.Location = New System.Drawing.Point(Me.Size.Width - 1, 0)
        rightBorderPanel.BackColor = GlobalVariables.WindowBorderColor
        rightBorderPanel.Anchor = AnchorStyles.Top Or AnchorStyles.Right Or AnchorStyles.Bottom
        Me.Controls.Add(rightBorderPanel)
        rightBorderPanel.BringToFront()

        pnlCaption.BackColor = GlobalVariables.WindowHeaderColor
        ClosePanel.BackgroundImage = System.Drawing.Image.FromFile(GlobalVariables.ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = System.Drawing.Image.FromFile(GlobalVariables.ControlPanel_MinimizePanel_Icon)
        InformationLabel.Visible = False
        Me.Icon = GlobalVariables.AppIcon
    End Sub
    ''' <summary>
    ''' Texts come from the shared language settings. The caption label and the top-level menu
    ''' headers are upper-cased, and the menu headers are not trimmed.
    ''' </summary>
    Private Sub SetWindowLanguage()
        Me.Text = GlobalLanguage.KEYWORDSMANAGER_TITLE.Trim
        lblTitle.Text = GlobalLanguage.KEYWORDSMANAGER_TITLE.Trim.ToUpper
        tsmiView.Text = GlobalLanguage.KEYWORDSMANAGER_VIEW_MENUITEM.ToUpper
        tsmiFile.Text = GlobalLanguage.KEYWORDSMANAGER_FILE_MENUITEM.ToUpper
        tsmiClose.Text = GlobalLanguage.KEYWORDSMANAGER_CLOSE_MENUITEM.Trim
        tsmiProperties.Text = GlobalLanguage.KEYWORDSMANAGER_PROPERTIES_MENUITEM.Trim
        tsmiSave.Text = GlobalLanguage.KEYWORDSMANAGER_SAVE_MENUITEM.Trim
        grpCurrentKeywordsList.Text = GlobalLanguage.KEYWORDSMANAGER_CURRENTKEYWORDS_GROUPBOX.Trim
        grpStandardKeywordsList.Text = GlobalLanguage.KEYWORDSMANAGER_STANDARDKEYWORDS_GROUPBOX.Trim
        btnAdd.Text = GlobalLanguage.KEYWORDSMANAGER_ADD_BUTTON.Trim
        btnDelete.Text = GlobalLanguage.KEYWORDSMANAGER_DELETE_BUTTON.Trim
        btnMoveDown.Text = GlobalLanguage.KEYWORDSMANAGER_MOVEDOWN_BUTTON.Trim
        btnMoveUp.Text = GlobalLanguage.KEYWORDSMANAGER_MOVEUP_BUTTON.Trim
        btnSave.Text = GlobalLanguage.KEYWORDSMANAGER_SAVE_BUTTON.Trim
        btnClose.Text = GlobalLanguage.KEYWORDSMANAGER_CLOSE_BUTTON.Trim
    End Sub
    ''' <summary>
    ''' Public entry point for the current list: shows the shared file name and loads the shared
    ''' KEYWORDS array as it stands at the time of the call. On a second call AllowUserToAddRows is
    ''' already off, so RowCount = max + 2 leaves one extra blank row.
    ''' </summary>
    Public Sub SetData()
        lblCurrentFilename.Text = GlobalLanguage.KEYWORDSMANAGER_CURRENTFILENAME_LABEL.Trim + ": " + GlobalVariables.Filename.ToString.Trim
        FillCurrentKeywordsDataTable()
        SetCurrentKeywordDataTableStyle()
    End Sub
    ''' <summary>
    ''' Copies the two-column array of defaults (column 0 holds the name, column 1 the value),
    ''' trimmed, into the standard grid. While user-added rows are still allowed, RowCount counts
    ''' the placeholder new row. For an upper bound of 2, RowCount becomes 4: rows 0 to 2 are
    ''' filled, plus the placeholder, which disappears when the style step turns AllowUserToAddRows
    ''' off. An empty array gives an upper bound of -1, a RowCount of 1 and no filled rows.
    ''' </summary>
    Private Sub FillStandardKeywordsDataTable()
        With dgvStandardKeywords
            Dim max As Integer = GlobalVariables.KeywordsManager_DefaultKeywords.GetUpperBound(0)
            .ColumnCount = 2
            .RowCount = max + 2
            .Columns(0).Name = "Keywords Name"
            .Columns(1).Name = "Keywords Value"
            For i = 0 To max
                .Rows(i).Cells(0).Value = If(GlobalVariables.KeywordsManager_DefaultKeywords(i, 0), "").Trim
                .Rows(i).Cells(1).Value = If(GlobalVariables.KeywordsManager_DefaultKeywords(i, 1), "").Trim
            Next i
        End With
    End Sub
    ''' <summary>
    ''' Same layout and RowCount rule as FillStandardKeywordsDataTable, reading from the shared
    ''' KEYWORDS array.
    ''' </summary>
    Private Sub FillCurrentKeywordsDataTable()
        With dgvCurrentKeywords
            Dim max As Integer = GlobalVariables.KEYWORDS.GetUpperBound(0)
            .ColumnCount = 2
            .RowCount = max + 2
            .Columns(0).Name = "Keywords Name"
            .Columns(1).Name = "Keywords Value"
            For i = 0 To max
                .Rows(i).Cells(0).Value = GlobalVariables.KEYWORDS(i, 0).ToString.Trim
                .Rows(i).Cells(1).Value = GlobalVariables.KEYWORDS(i, 1).ToString.Trim
            Next i
        End With
    End Sub
    ''' <summary>
    ''' Makes the standard grid read-only for users: no added, deleted or reordered rows, and
    ''' single-cell selection. RowTemplate.Height applies only to rows created after this point,
    ''' such as those moved in by MoveData, not to the rows already filled.
    ''' </summary>
    Private Sub SetStandardKeywordDataTableStyle()
        With dgvStandardKeywords
            .BackgroundColor = SystemColors.Control
            .BorderStyle = BorderStyle.None

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            'show or display row headers 
            .RowHeadersVisible = False

            'user interface
            .AllowUserToResizeRows = False
            ' Turning this off also drops the placeholder row that was counted during the fill.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False

            'colors and highlights
            .RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(51, 153, 255)

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)
            .Columns(0).DefaultCellStyle.Format = 1

            .Columns(0).Width = 140
            .Columns(1).Width = 320

            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ReadOnly = True

            'wrap text
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .RowTemplate.Height = 20

            .Columns(0).ReadOnly = True

        End With
    End Sub
    ''' <summary>
    ''' Same styling as the standard grid, but editable and with different column widths. Rows can
    ''' still be added only through btnAdd or moved in from the standard grid.
    ''' </summary>
    Private Sub SetCurrentKeywordDataTableStyle()
        With dgvCurrentKeywords
            .BackgroundColor = SystemColors.Control
            .BorderStyle = BorderStyle.None

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            'show or display row headers 
            .RowHeadersVisible = False

            'user interface
            .AllowUserToResizeRows = False
            ' Disables the grid's own new-row line, which also drops the placeholder counted by
            ' the fill.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False

            'colors and highlights
            .RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(51, 153, 255)

            .Columns(0).DefaultCellStyle.Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)
            .Columns(0).DefaultCellStyle.Format = 1

            .Columns(0).Width = 150
            .Columns(1).Width = 250

            .MultiSelect = False
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ReadOnly = False

            .Columns(0).ReadOnly = False

            'wrap text
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .RowTemplate.Height = 20
        End With
    End Sub
    ''' <summary>
    ''' Shared between the editing handlers and the timer tick: the converted keyword text and the
    ''' cell it belongs to, captured when editing starts.
    ''' </summary>
    Private _ChangedKeyword As String
    Private _CurrentColumn_Index As Integer
    Private _CurrentRow_Index As Integer
    ''' <summary>
    ''' Plain wrappers over the fields above; they add no checks.
    ''' </summary>
    Private Property Set_ChangedKeyword As String
        Get
            Return _ChangedKeyword
        End Get
        Set(value As String)
            _ChangedKeyword = value
        End Set
    End Property
    Private Property Set_CurrentRow_Index As Integer
        Get
            Return _CurrentRow_Index
        End Get
        Set(value As Integer)
            _CurrentRow_Index = value
        End Set
    End Property
    Private Property Set_CurrentColumn_Index As Integer
        Get
            Return _CurrentColumn_Index
        End Get
        Set(value As Integer)
            _CurrentColumn_Index = value
        End Set
    End Property
    ''' <summary>
    ''' Runs each time the grid shows its editing control. It records the cell being edited, because
    ''' the value is written back later from the timer tick, after the edit has ended. The grid can
    ''' reuse one editing control, so PreviewKeyDown is removed before it is added, which keeps a
    ''' single subscription.
    ''' </summary>
    Private Sub AppliedKeyWordsTable_Editing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles dgvCurrentKeywords.EditingControlShowing

        Set_CurrentRow_Index = dgvCurrentKeywords.CurrentCell.RowIndex
        Set_CurrentColumn_Index = dgvCurrentKeywords.CurrentCell.ColumnIndex

        RemoveHandler e.Control.PreviewKeyDown, AddressOf AppliedKeyWordsTable_PreviewKeyDown
        AddHandler e.Control.PreviewKeyDown, AddressOf AppliedKeyWordsTable_PreviewKeyDown

        RemoveHandler e.Control.KeyDown, AddressOf AppliedKeyWordsTable_KeyDown
        AddHandler e.Control.KeyDown, AddressOf AppliedKeyWordsTable_KeyDown

    End Sub
    ''' <summary>
    ''' Only Enter in column 0, the name column, is handled. Marking it as an input key lets the
    ''' editing control receive it in KeyDown. The text is read here, while the edit is still open.
    ''' KeyCode ignores modifiers, so Shift+Enter also matches.
    ''' </summary>
    Private Sub AppliedKeyWordsTable_PreviewKeyDown(sender As Object, e As System.Windows.Forms.PreviewKeyDownEventArgs)
        If (e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = System.Windows.Forms.Keys.Return) And (Set_CurrentColumn_Index < 1) Then
            e.IsInputKey = True
            Set_ChangedKeyword = dgvCurrentKeywords.EditingControl.Text.ToString()
            ConvertToValidKeyword()
        End If
    End Sub
    ''' <summary>
    ''' KeyData includes modifiers, so only a plain Enter matches here. SuppressKeyPress stops the
    ''' key from producing a character. The conversion then runs a second time on the already
    ''' converted text, which leaves it unchanged.
    ''' </summary>
    Private Sub AppliedKeyWordsTable_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyData = System.Windows.Forms.Keys.Enter Or e.KeyData = System.Windows.Forms.Keys.Return) And (Set_CurrentColumn_Index < 1) Then
            e.SuppressKeyPress = True
            ConvertToValidKeyword()
        End If
    End Sub
    ''' <summary>
    ''' Normalises the stored text: upper case, square brackets removed, spaces turned into
    ''' underscores, then wrapped in one pair of brackets. Example: "my key" becomes "MY KEY", then
    ''' "MY_KEY", then "[MY_KEY]". "[_A]" stays "[_A]", so repeated runs give the same result.
    ''' Nothing trims the text before the replace, so leading or trailing spaces become underscores.
    ''' </summary>
    Private Sub ConvertToValidKeyword() Handles Timer1.Tick 'check if correct standard

        Dim Valid_KeywordToReplace As String = ""
        Valid_KeywordToReplace = Set_ChangedKeyword
        Valid_KeywordToReplace = Valid_KeywordToReplace.ToUpper()
        Valid_KeywordToReplace = Valid_KeywordToReplace.Replace("[", "")
        Valid_KeywordToReplace = Valid_KeywordToReplace.Replace("[_", "")
        Valid_KeywordToReplace = Valid_KeywordToReplace.Replace("]", "")
        Valid_KeywordToReplace = Valid_KeywordToReplace.Replace(" ", "_")
        Valid_KeywordToReplace = Valid_KeywordToReplace.Insert(0, "[")
        Valid_KeywordToReplace = Valid_KeywordToReplace.Insert(Valid_KeywordToReplace.Length, "]")

        Set_ChangedKeyword = Valid_KeywordToReplace
        ' The cell is not written here. Starting the 100 ms timer lets the Enter key finish ending
        ' the edit first, and ChangingKeywordToValidInTheRow writes the value on the tick.
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 100
        Me.Timer1.Start()
    End Sub
    ''' <summary>
    ''' Stops the timer so that the write happens once, then puts the converted keyword into the
    ''' cell recorded when editing began, which may no longer be the current cell by then.
    ''' </summary>
    Private Sub ChangingKeywordToValidInTheRow() Handles Timer1.Tick
        Timer1.Stop()
        Timer1.Enabled = False
        dgvCurrentKeywords.Rows(Set_CurrentRow_Index).Cells(Set_CurrentColumn_Index).Value = Set_ChangedKeyword.ToString.Trim
    End Sub

    ''' <summary>
    ''' Both the File menu Close item and btnClose close the form through this handler.
    ''' </summary>
    Private Sub CloseWindow(sender As Object, e As EventArgs) Handles tsmiClose.Click, btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Moves the current row one place up; see MoveRow.
    ''' </summary>
    Private Sub btn_MoveUp_Click(sender As Object, e As EventArgs) Handles btnMoveUp.Click
        MoveRow(-1)
    End Sub

    Private Sub btn_MoveDown_Click(sender As Object, e As EventArgs) Handles btnMoveDown.Click
        MoveRow(1)
    End Sub

    ''' <summary>
    ''' Appends a row at the end of the current grid with both cells set to empty strings; the new
    ''' row is not made current.
    ''' </summary>
    Private Sub btn_AddNewRow_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        dgvCurrentKeywords.Rows.Add()
        dgvCurrentKeywords.Rows(dgvCurrentKeywords.RowCount - 1).Cells(0).Value = ""
        dgvCurrentKeywords.Rows(dgvCurrentKeywords.RowCount - 1).Cells(1).Value = ""

    End Sub

    ''' <summary>
    ''' Deletes the row holding the current cell. The grid is switched to full-row selection only
    ''' long enough to select and remove that row, then set back to cell selection. Afterwards the
    ''' same column is selected in the row now at the old index, or in the new last row if the last
    ''' row was deleted: with five rows, deleting row 4 leaves four and selects row 3. Only Selected
    ''' is set, so CurrentCell is not moved here.
    ''' </summary>
    Private Sub btn_DeleteRow_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim RowIndex As Integer = 0
        Dim ColumnIndex As Integer = 0
        If dgvCurrentKeywords.RowCount > 0 Then

            RowIndex = dgvCurrentKeywords.CurrentCell.RowIndex
            ColumnIndex = dgvCurrentKeywords.CurrentCell.ColumnIndex

            dgvCurrentKeywords.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            dgvCurrentKeywords.Rows(RowIndex).Selected = True

            For Each row In dgvCurrentKeywords.SelectedRows

                dgvCurrentKeywords.Rows.RemoveAt(row.index)
            Next
            dgvCurrentKeywords.SelectionMode = DataGridViewSelectionMode.CellSelect

            If RowIndex > dgvCurrentKeywords.RowCount - 1 Then
                If dgvCurrentKeywords.RowCount > 0 Then dgvCurrentKeywords.Rows(RowIndex - 1).Cells(ColumnIndex).Selected = True
            Else
                dgvCurrentKeywords.Rows(RowIndex).Cells(ColumnIndex).Selected = True
            End If
        Else
            MsgBox("There is no more keywords in the keywords list.")
        End If

    End Sub
    ''' <summary>
    ''' Handles the "&lt;--" button, which moves the selected standard keyword into the current grid
    ''' on the left.
    ''' </summary>
    Private Sub btn_MoveRight_Click(sender As Object, e As EventArgs) Handles btnMoveLeft.Click
        If dgvStandardKeywords.RowCount > 0 Then
            MoveData(dgvStandardKeywords, dgvCurrentKeywords)
        Else
            MsgBox("There is no more keywords in the keywords list.")
        End If
    End Sub
    ''' <summary>
    ''' Handles the "--&gt;" button, which moves the selected current keyword back into the standard
    ''' grid.
    ''' </summary>
    Private Sub btn_MoveLeft_Click(sender As Object, e As EventArgs) Handles btnMoveRight.Click
        If dgvCurrentKeywords.RowCount > 0 Then
            MoveData(dgvCurrentKeywords, dgvStandardKeywords)
        Else
            MsgBox("There is no more keywords in the keywords list.")
        End If
    End Sub

    ''' <summary>
    ''' Moves the current row by i places; only -1 (up) and 1 (down) are acted on. The row object is
    ''' removed and reinserted at RowIndex + i, keeping its cell values, and the current cell
    ''' follows it in the same column. Example: moving row 2 up removes it, inserts it at 1 and
    ''' makes (column, 1) current. The first row cannot move up and the last row cannot move down;
    ''' those presses do nothing.
    ''' </summary>
    Private Sub MoveRow(ByVal i As Integer)

        If dgvCurrentKeywords.SelectedCells.Count > 0 Then

            Dim RowIndex As Integer = dgvCurrentKeywords.CurrentCell.RowIndex
            Dim ColumnIndex As Integer = dgvCurrentKeywords.CurrentCell.ColumnIndex
            Dim myrow As DataGridViewRow
            myrow = dgvCurrentKeywords.CurrentRow

            Select Case (i)
                Case -1
                    If RowIndex > 0 Then
                        dgvCurrentKeywords.Rows.Remove(myrow)
                        dgvCurrentKeywords.Rows.Insert(RowIndex + i, myrow)
                        dgvCurrentKeywords.CurrentCell = dgvCurrentKeywords(ColumnIndex, RowIndex - 1)
                    End If
                Case 1
                    If RowIndex < dgvCurrentKeywords.RowCount - 1 Then
                        dgvCurrentKeywords.Rows.Remove(myrow)
                        dgvCurrentKeywords.Rows.Insert(RowIndex + i, myrow)
                        dgvCurrentKeywords.CurrentCell = dgvCurrentKeywords(ColumnIndex, RowIndex + 1)
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Moves the source's current row to the end of the destination. Both grids are briefly put
    ''' into full-row selection, so the source row can be taken from SelectedRows. The destination's
    ''' current position is recorded so that its selection can be restored afterwards.
    ''' </summary>
    Private Sub MoveData(ByVal source_DGV As DataGridView, ByVal destination_DGV As DataGridView)

        Dim RowIndex_Source As Integer = 0
        Dim ColumnIndex_Source As Integer = 0
        Dim RowIndex_Destination As Integer = 0
        Dim ColumnIndex_Destination As Integer = 0

        If source_DGV.RowCount > 0 Then

            RowIndex_Source = source_DGV.CurrentCell.RowIndex
            ColumnIndex_Source = source_DGV.CurrentCell.ColumnIndex

            source_DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            source_DGV.Rows(RowIndex_Source).Selected = True
        End If


        If destination_DGV.RowCount > 0 Then
            RowIndex_Destination = destination_DGV.CurrentCell.RowIndex
            ColumnIndex_Destination = destination_DGV.CurrentCell.ColumnIndex
            destination_DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            destination_DGV.Rows(RowIndex_Destination).Selected = True
        End If

        For Each row In source_DGV.SelectedRows
            Dim cells As DataGridViewCellCollection = row.Cells
            ' Only the first two cell values are carried over, converted to String, and a new row
            ' is built from them in the destination.
            Dim myRow() As String = {cells(0).Value, cells(1).Value}
            destination_DGV.Rows.Add(myRow)
            source_DGV.Rows.RemoveAt(row.index)
        Next

        source_DGV.SelectionMode = DataGridViewSelectionMode.CellSelect
        destination_DGV.SelectionMode = DataGridViewSelectionMode.CellSelect

        ' Reselects the source at the same index, clamped to its new last row: removing row 2 of
        ' three leaves two rows and selects row 1. An empty destination records index 0, so after
        ' the move it selects the row just added.
        If source_DGV.RowCount > 0 Then
            If RowIndex_Source > source_DGV.RowCount - 1 Then RowIndex_Source = source_DGV.RowCount - 1
            source_DGV.Rows(RowIndex_Source).Cells(ColumnIndex_Source).Selected = True
        End If
        If destination_DGV.RowCount > 0 Then destination_DGV.Rows(RowIndex_Destination).Cells(ColumnIndex_Destination).Selected = True
    End Sub

#Region "CustomButtons"


    ''' <summary>
    ''' Every assignment resets the cursor to the default arrow, whatever direction is set.
    ''' </summary>
    Public Property resizeDir() As KeywordManager_FORM_IES.ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As KeywordManager_FORM_IES.ResizeDirection)
            Me._resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
    End Property
    ''' <summary>
    ''' Hover highlight for the custom close button; MouseLeave restores the header colour.
    ''' </summary>
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles ClosePanel.MouseEnter
        ClosePanel.BackColor = GlobalVariables.ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub
    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles ClosePanel.MouseLeave
        ClosePanel.BackColor = GlobalVariables.WindowHeaderColor
    End Sub
    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles ClosePanel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Same hover pattern for the custom minimise button, with its own highlight colour.
    ''' </summary>
    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = GlobalVariables.ControlPanel_BackgroundColor_MinMaxNormPanel_Hover
    End Sub
    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = GlobalVariables.WindowHeaderColor
    End Sub
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' ReleaseCapture frees the mouse from the pressed control. WM_NCLBUTTONDOWN with HTCAPTION
    ''' then makes Windows treat the press as one on a title bar, so Windows' own move loop drags
    ''' the borderless form.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub

    ''' <summary>
    ''' A left-button press on the caption panel or the title label starts a drag; a maximised form
    ''' is not moved.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lblTitle.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then
            MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' Moving over the caption clears the resize direction, so the edge band counts only on the
    ''' form's own surface.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lblTitle.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' Compares the mouse position, in form coordinates, with a 6-pixel band at each edge. Left and
    ''' right are tested before top and bottom, so a corner resolves to a side: (3, 2) gives Left.
    ''' Anywhere else gives None.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If e.Location.X < BorderWidth Then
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


#End Region

    Private Sub KeywordManager_FORM_IES_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If ClosePanel.BackgroundImage IsNot Nothing Then ClosePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
