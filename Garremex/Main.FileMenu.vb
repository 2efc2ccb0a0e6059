Imports System.IO
Imports System.Resources
Imports libcore.GlobalFunctions
Imports libcore.GlobalVariables
Imports libcore.OpenOperations
Imports libcore.CreateOperations
Imports libcore.SaveOperations
Imports libcore.GlobalLanguage
Imports libcore.DrawOperations


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used as a 10-pixel margin when the information label is placed at the bottom of the left
    ''' split panel.
    ''' </summary>
    Private Const HTLEFT As Integer = 10
    Private Const HTTOPLEFT As Integer = 13

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents grp_IntDistrTable As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents grp_Tilt As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each row is one open file. Cells hold 0 the shown name, 1 the original full path (empty for
    ''' a new file), 2 the random temp-file name, 3 the saved flag (0 saved, 1 unsaved), 4 the
    ''' newest temp version, 5 the upper-case extension, 6 the version now shown, and 7 a unit text.
    ''' </summary>
    Friend WithEvents OpenedFilesDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Keywords_DGV As System.Windows.Forms.DataGridView
    Friend WithEvents grp_LightOutputRatio As System.Windows.Forms.GroupBox

#Region "MenuItem Events"
    ''' <summary>
    ''' Registers a file that exists only as temp versions, then makes it current. Because column 1
    ''' is left empty, a later Save finds no original file and points the user to Save As.
    ''' </summary>
    Public Sub create_new_file(filename As String)
        Dim _rowIndex As Integer = OpenedFilesDataGridView.Rows.Add()

        ' Temp names are random 13-character strings, set before each getRandomString call so
        ' every row gets its own .tmp base name.
        StringOperations.Set_RandonStringLenght = 13

        OpenedFilesDataGridView.Rows(_rowIndex).Cells(0).Value = filename.ToString()  'Oiginal filename
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(1).Value = ""  'Original file path
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(2).Value = StringOperations.getRandomString()  'Temp File name
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(3).Value = 0  'Saved status
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(4).Value = 0  'Temp File version number
        ' GetExtension keeps the dot, so "lamp.ies" is stored as ".IES".
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(5).Value = IO.Path.GetExtension(filename).ToString().ToUpper  'Original file type
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(6).Value = 0  'Current Temp File version Number

        ' Selects the new row so that CurrentRow-based save and reload code acts on it.
        OpenedFilesDataGridView.CurrentCell = OpenedFilesDataGridView.Rows(_rowIndex).Cells(0)

        'Create new and empty *.tmp file

        CreateEmptyTemporaryFile(OpenedFilesDataGridView.Rows(_rowIndex).Cells(2).Value, 0)

        'Set global varialbels
        TempFileName = OpenedFilesDataGridView.Rows(_rowIndex).Cells(2).Value
        ' The global versions are reset to the new row's values so that
        ' saveModificationIntoTempFile's "+ 1" produces version 1.
        TempFileVersion = "0"
        CurrentTempFileVersion = "0"
        ' Recomputed only after the row's temp name and versions are set in the globals.
        TempFilePath = getTempFilePath()
        TempFileFolder = getTempFileFolder()

        ' Writes the current content as the new row's next temp version and marks that row as
        ' unsaved.
        saveModificationIntoTempFile(_rowIndex)

    End Sub

    'Open
    Private Sub OpenMenuItem_Click(sender As Object, e As EventArgs) Handles OpenMenuItem.Click, _
                                                                             tsb_open.Click
        OpenFile()
    End Sub
    Private Sub OpenFile()
        OpenFD.Title = "Open"
        OpenFD.FileName = ""
        ' The first filter entry lets both formats be picked together, and the other two narrow
        ' the list to one format.
        OpenFD.Filter = "All file(s)|*.ies;*.ldt|IES file(s)|*.ies|LDT file(s)|*.ldt"
        If OpenFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            openNewFile()
        End If
    End Sub
    'Drage and Drop Files to Main Windows
    Private Sub OpenedFilesDataGridView_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles OpenedFilesDataGridView.DragEnter, _
                                                                                                                     lbl_dragAndDrop.DragEnter
        ' Only file drops get a drop effect, and other data leaves the cursor showing no drop, so
        ' DragDrop is not raised for it.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub
    ''' <summary>
    ''' Opens each dropped path one at a time, so duplicate checks and messages run per file, and an
    ''' unsupported file does not stop the rest.
    ''' </summary>
    Private Sub OpenedFilesDataGridView_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles OpenedFilesDataGridView.DragDrop, _
                                                                                                                   lbl_dragAndDrop.DragDrop
        Dim path As String
        Dim extension As String
        'Variable to store currently dragged file(s)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            'Save directories of all files
            Dim allFiles() As String = e.Data.GetData(DataFormats.FileDrop)
            For i As Integer = 0 To allFiles.Length - 1 Step 1 'For each file checks which formate Or Drop equals to 
                path = allFiles(i)
                extension = System.IO.Path.GetExtension(path)
                ' The comparison is exact, so only all-lower or all-upper extensions match; ".Ies"
                ' falls through to the unsupported message.
                If extension = ".ies" OrElse extension = ".IES" Then
                    ' Setting FileName makes FileNames hold only this path, so openNewFile adds
                    ' exactly this one file.
                    OpenFD.FileName = allFiles(i)
                    openNewFile()


                ElseIf extension = ".ldt" OrElse extension = ".LDT" Then
                    OpenFD.FileName = allFiles(i)
                    openNewFile()

                Else
                    MsgBox("This file format is not supported.")


                End If
            Next i


        End If
    End Sub
    'To hide QuickAccess when there is no file is selected to load
    Private Sub OpenedFilesDataGridView_RowsAdded(sender As Object, e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles OpenedFilesDataGridView.RowsAdded

        ' The drag-and-drop hint label covers the empty list, so it is hidden as soon as any row
        ' exists.
        If OpenedFilesDataGridView.Rows.Count > 0 Then
            lbl_dragAndDrop.Visible = False

        End If

    End Sub
    'To show QuickAccess when there is no file is selected to load
    Private Sub OpenedFilesDataGridView_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles OpenedFilesDataGridView.RowsRemoved

        ' Shows the hint again only when the last row has been removed.
        If OpenedFilesDataGridView.Rows.Count <= 0 Then
            lbl_dragAndDrop.Visible = True

        End If

    End Sub
    'Check if file is opened, then to add new file into the opened file(s) list
    Private Sub openNewFile()
        Dim msg As String = String.Empty
        Dim rowIndex As Integer

        ' The row count is taken before any row is added, so later code can tell whether the list
        ' was empty when this call began.
        rowIndex = OpenedFilesDataGridView.RowCount

        For fileNumber As Integer = 0 To OpenFD.FileNames.Count - 1 Step 1
            'To check that current selected file is already opened or not
            'Check is at if at THE "OpenedFilesDatatable"
            If CBool(CheckThatIsItOpened(OpenFD.FileNames(fileNumber).ToString())) Then
                msg = "The below mentioned file is already loaded:" & vbCrLf & vbCrLf & OpenFD.SafeFileNames(fileNumber) & vbCrLf & vbCrLf & _
                      "NOTE: Please check your loaded files. A file can be opened once."
                MsgBox(msg, MsgBoxStyle.Information)
            Else

                'To add new information ABOUT the NEW opened file to Global dataTable
                AddNewFileDataToFilesDatatable(fileNumber)

            End If

        Next fileNumber
        'To open the selected file(s) file
        If rowIndex = 0 Then
            openFileWithShowingChanges(0)

        End If

        updateOpenedFileList(OpenedFilesDataGridView)

    End Sub
    ''' <summary>
    ''' index selects which entry of the dialog's FileNames and SafeFileNames this row describes.
    ''' </summary>
    Private Sub AddNewFileDataToFilesDatatable(ByVal index As Integer)
        Dim _rowIndex As Integer = OpenedFilesDataGridView.Rows.Add()

        StringOperations.Set_RandonStringLenght = 13

        'The OpenFD.FileNames.count-1 So ff There is more that 1 file 
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(0).Value = OpenFD.SafeFileNames(index).ToString()  'Oiginal filename
        ' Trimmed here and in the calls below, so column 1, column 5 and the temp file all use the
        ' same path text.
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(1).Value = OpenFD.FileNames(index).Trim().ToString()  'Original file path
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(2).Value = StringOperations.getRandomString()  'Temp File name
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(3).Value = 0  'Saved status
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(4).Value = 0  'Temp File version number
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(5).Value = IO.Path.GetExtension(OpenFD.FileNames(index).Trim().ToString()).ToString().ToUpper()  'Original file type
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(6).Value = 0  'Current Temp File version Number
        ' This column holds a prompt text rather than a unit value when the row is created.
        OpenedFilesDataGridView.Rows(_rowIndex).Cells(7).Value = "Double click to edit"  'Current unit
        ' Mono does not apply AutoSizeRowsMode by itself, and a 15 px row shows no text there.
        OpenedFilesDataGridView.AutoResizeRow(_rowIndex)

        'Create new and empty *.tmp file
        CreateTemporaryFile(OpenFD.FileNames(index).Trim().ToString(), OpenedFilesDataGridView.Rows(_rowIndex).Cells(2).Value, 0)

    End Sub

#End Region

#Region "DataGridViewer Events"
    'OpenFilesdatagridview events
    Public Sub OpenedFilesDataGridView_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles OpenedFilesDataGridView.CellClick

        'If current column index is 0 that means a file name is clicked on
        If e.ColumnIndex = 0 Then
            ' Clicking the name cell makes that row the target of later temp-file modifications.
            currentLoadedFileIndex = e.RowIndex

            openFileWithShowingChanges(e.RowIndex)


        End If

        If e.ColumnIndex = 7 Then

        End If
    End Sub
    'Check if the file is already open or not
    Private Function CheckThatIsItOpened(ByVal fn As String)

        For i As Integer = 0 To OpenedFilesDataGridView.RowCount - 1 Step 1
            If OpenedFilesDataGridView.Rows(i).Cells(1).Value = fn Then

                Return True
            End If
        Next i
        Return False
    End Function

#End Region

#Region "OpenedFile Methods "
    'To open a file without showing the changes which are saved into the *.tmp files
    Private Sub openFileWithoutShowingChanges(ByVal index As Integer)
        Dim messagePanel As New Control_MessagePanel
        Try

            loadFilepathIntoGlobalVariables(index)

            ' TempFilePath was just derived from the row's globals; if that temp version is gone,
            ' the method stops before opening.
            If File.Exists(TempFilePath) = False Then
                MsgBox("File does not exists!", _
                       MsgBoxStyle.Critical)
                Exit Sub

            End If

            libcore.OpenOperations.OpenFile()


            ' Marks the loaded content as evaluated even though no table was filled.
            FILE_STATUS = True

            messagePanel.Message = OPERATION_MESSAGE_4
            ' Indicator 1 marks success and -1 marks failure, the same convention as in the Catch
            ' below.
            messagePanel.MessageIndicator = 1

        Catch ex As Exception
            createLog("Open File", "openFileWithoutShowingChanges", "Open File Without Showing Changes", "Exception", ex.Message)
            messagePanel.Message = ERROR_MESSAGE_4
            messagePanel.MessageIndicator = -1


        End Try

    End Sub
    ''' <summary>
    ''' Loads a row's temp file and fills every table and the chart from it. The message panel is
    ''' shown afterwards for both success and failure, but not when the temp file is missing.
    ''' </summary>
    Private Sub openFileWithShowingChanges(ByVal index As Integer)
        Dim messagePanel As New Control_MessagePanel

        Try

            loadFilepathIntoGlobalVariables(index)

            If File.Exists(TempFilePath) = False Then
                MsgBox("File does not exists!", _
                         MsgBoxStyle.Critical)
                Exit Sub

            End If


            libcore.OpenOperations.OpenFile()

            ' Called after opening, so an exception in opening skips it, and before the tables
            ' are filled, because FillAutoCorr marks the row at currentLoadedFileIndex.
            updateLoadedFileIndex(index)

            TablesFillingUpFromIntensityFileContent()

            messagePanel.Message = OPERATION_MESSAGE_4
            messagePanel.MessageIndicator = 1

        Catch ex As Exception
            createLog("Open File", "openFileWithShowingChanges", "Open File With Showing Changes", "Exception", ex.Message)

            messagePanel.Message = ERROR_MESSAGE_4
            messagePanel.MessageIndicator = -1


        End Try

        InformationLabel.Width = OpenedFilesDataGridView.Width - 20
        ' This size replaces the width set on the previous line. The label is 23 pixels high and
        ' 20 pixels narrower than the left panel.
        InformationLabel.Size = New System.Drawing.Size(SplitContainer1.Panel1.Width - 20, 23)
        ' With HTLEFT = 10 and a panel 500 pixels high, the label sits at x 10, y 500 - 23 - 10 =
        ' 467, just above the panel's bottom edge.
        InformationLabel.Location = New System.Drawing.Point(HTLEFT, SplitContainer1.Panel1.Height - InformationLabel.Height - HTLEFT)


        messagePanel.MessagePanelName = InformationLabel
        messagePanel.Show()

    End Sub
    ''' <summary>
    ''' Reopens the row under the current cell from its temp file, then refreshes the undo and redo
    ''' items and the tables; with no rows it does nothing.
    ''' </summary>
    Private Sub Reload_Active_File()

        If is_there_loaded_files_in_main_window() = False Then

            Exit Sub
        End If

        Dim currentRow As Integer
        ' Uses the grid's current row, so callers must move the current cell first; SaveAll relies
        ' on this.
        currentRow = OpenedFilesDataGridView.CurrentRow.Index

        loadFilepathIntoGlobalVariables(currentRow)

        libcore.OpenOperations.OpenFile()

        'To check if there any version at all and enable the redo and undo menu or not

        set_undo_redo_status()

        TablesFillingUpFromIntensityFileContent()

    End Sub
    Private Function is_there_loaded_files_in_main_window()
        If OpenedFilesDataGridView.Rows.Count > 0 Then
            Return True

        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' With newest version 3 and shown version 1, Undo is on because 1 &gt; 0 and Redo is on
    ''' because 1 &lt; 3. At version 0 Undo is off, and when both match Redo is off.
    ''' </summary>
    Private Sub set_undo_redo_status()
        ' CurrentTempFileVersion is held as text and converted to a number for this comparison.
        If CurrentTempFileVersion > 0 Then
            tsmi_Undo.Enabled = True

        Else
            tsmi_Undo.Enabled = False
        End If

        If CDbl(CurrentTempFileVersion) < CDbl(TempFileVersion) Then
            tsmi_Redo.Enabled = True

        Else
            tsmi_Redo.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Copies one row's cells into the library's global variables, which the open, save and
    ''' temp-file routines then read.
    ''' </summary>
    Private Sub loadFilepathIntoGlobalVariables(ByVal index As Integer)

        ' Grid indexing here is (column, row), the reverse of Rows(row).Cells(column) used
        ' elsewhere.
        libcore.GlobalVariables.Filename = OpenedFilesDataGridView(0, index).Value.ToString
        FilePath = OpenedFilesDataGridView(1, index).Value.ToString
        FileFormat = OpenedFilesDataGridView(5, index).Value.ToString

        TempFileName = OpenedFilesDataGridView(2, index).Value.ToString
        TempFileVersion = OpenedFilesDataGridView(4, index).Value.ToString
        CurrentTempFileVersion = OpenedFilesDataGridView(6, index).Value.ToString

        ' Derived only after the temp name and version globals above are set from the same row.
        TempFilePath = getTempFilePath()
        TempFileFolder = getTempFileFolder()

    End Sub

#End Region

#Region "File/Save Menu Buttons"
    'Files/Save Menu Buttons
    Private Sub Save_MenuItem_Click(sender As Object, e As EventArgs) Handles Save_MenuItem.Click
        ' Every save entry point, menu or toolbar, checks for a full licence first and stops after
        ' the licence notice when there is none.
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()

            Exit Sub
        End If
        Save_TemporaryFile_Into_OriginalFile()
    End Sub
    Private Sub SaveAs_MenuItem_Click(sender As Object, e As EventArgs) Handles SaveAs_MenuItem.Click

        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()

            Exit Sub
        End If
        saveAsTempFileIntoNewFile()

    End Sub
    Private Sub SaveAll_MenuItem_Click(sender As Object, e As EventArgs) Handles SaveAll_MenuItem.Click
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()

            Exit Sub
        End If
        SaveAll_TemporaryFile_Into_OriginalFile()
    End Sub
    'MenuIcons
    Private Sub Save_MenuIcon_Click(sender As Object, e As EventArgs) Handles tsb_save.Click
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()

            Exit Sub
        End If
        Save_TemporaryFile_Into_OriginalFile()
    End Sub
    Private Sub SaveAs_MenuIcon_Click(sender As Object, e As EventArgs) Handles tsb_saveAs.Click

        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()

            Exit Sub
        End If
        saveAsTempFileIntoNewFile()

    End Sub
    Private Sub SaveAll_MenuIcon_Click(sender As Object, e As EventArgs) Handles tsb_saveAll.Click
        If LicenseManager.hasUserFullLicense <> True Then
            LicenseManager.setUserNotHaveLicense()

            Exit Sub
        End If
        SaveAll_TemporaryFile_Into_OriginalFile()
    End Sub

    ''' <summary>
    ''' Copies the current row's newest temp version over its original file. The user may overwrite
    ''' (Yes), switch to Save As (No) or cancel, and only a reported success clears the unsaved
    ''' mark.
    ''' </summary>
    Private Sub Save_TemporaryFile_Into_OriginalFile()

        If OpenedFilesDataGridView.Rows.Count > 0 Then


            Dim currentRow As Integer
            currentRow = OpenedFilesDataGridView.CurrentRow.Index

            set_filepath_propetries_for_save(currentRow)


            ' A new file has an empty original path, so File.Exists returns False and the user is
            ' sent to Save As.
            If File.Exists(Set_Save_OriginalFile_Path) = True Then

                Select Case MsgBox("Are you sure to overwrite the below mentioned original file?" & vbCrLf & vbCrLf + _
                                   Set_Save_OriginalFile_Path, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)
                    Case MsgBoxResult.No
                        saveAsTempFileIntoNewFile()
                    Case MsgBoxResult.Yes
                        Try
                            ' Exceptions from the overwrite are caught here, so the row stays
                            ' marked unsaved and no message is shown.
                            OverwriteExistingFile()

                            WasSaveMethodSuccesFul(currentRow)
                        Catch ex As Exception

                        End Try

                    Case MsgBoxResult.Cancel

                End Select


            Else
                MsgBox("Original file path does not exist." & vbCrLf & _
                       "Please use Save As function to save the content.", _
                       MsgBoxStyle.Critical, "Information")

            End If

        Else
            ThereIsNoLoadedFile()
        End If

    End Sub
    ''' <summary>
    ''' Moves the current cell to each row in turn so that Save_TemporaryFile_Into_OriginalFile,
    ''' which reads CurrentRow, handles that row, with one prompt per file. Afterwards it restores
    ''' the row that was current at the start and reloads it.
    ''' </summary>
    Private Sub SaveAll_TemporaryFile_Into_OriginalFile()
        Dim currentRow As Integer

        If OpenedFilesDataGridView.RowCount > 0 Then
            currentRow = OpenedFilesDataGridView.CurrentRow.Index

            For i As Integer = 0 To OpenedFilesDataGridView.RowCount - 1 Step 1
                OpenedFilesDataGridView.ClearSelection()


                ' Setting CurrentCell also makes this row the CurrentRow that the save routine
                ' uses.
                OpenedFilesDataGridView.CurrentCell = OpenedFilesDataGridView.Rows(i).Cells(0)
                Save_TemporaryFile_Into_OriginalFile()

            Next
        Else
            ThereIsNoLoadedFile()
        End If

        OpenedFilesDataGridView.ClearSelection()
        OpenedFilesDataGridView.CurrentCell = OpenedFilesDataGridView.Rows(currentRow).Cells(0)

        ' The loop above changed the current row, so the active file is reopened to bring the
        ' tables and the undo and redo state back in line with it.
        Reload_Active_File()

    End Sub

    ''' <summary>
    ''' Saves the current row's content under a new path and format picked by the user. A successful
    ''' save clears the row's unsaved mark, and the user is then offered to open the new file as
    ''' another row.
    ''' </summary>
    Private Sub saveAsTempFileIntoNewFile()
        SaveFileDialog1.Title = "Save as"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.Filter = "IES file (*.ies)|*.ies|" & _
                                 "LDT file (*.ldt)|*.ldt"

        If OpenedFilesDataGridView.RowCount > 0 Then
            Select Case SaveFileDialog1.ShowDialog

                Case Windows.Forms.DialogResult.OK
                    SaveAs_FileName = SaveFileDialog1.FileName.ToString().Trim()
                    ' The extension picked in the dialog, such as ".ldt", is passed on in
                    ' SaveAs_FileExtension.
                    SaveAs_FileExtension = Path.GetExtension(SaveAs_FileName)

                    SaveAsFile()

                    ' The saved-file style goes on the source row, even though its own original
                    ' file is unchanged.
                    WasSaveMethodSuccesFul(OpenedFilesDataGridView.CurrentRow.Index)

                    addNewFileIntoTheDataTable()
                Case Windows.Forms.DialogResult.Cancel
            End Select


        Else
            ThereIsNoLoadedFile()
        End If


    End Sub
    Private Sub addNewFileIntoTheDataTable()
        ' Reuses the open path: with FileName set, openNewFile adds just this file and still
        ' rejects it if that path is already open.
        OpenFD.FileName = SaveAs_FileName
        Select Case MsgBox("Would you like to add the new file to the opened file(s)?", MsgBoxStyle.YesNo)
            Case MsgBoxResult.Yes
                openNewFile()

            Case MsgBoxResult.No


        End Select

    End Sub

    Private Sub WasSaveMethodSuccesFul(ByVal row As Integer)
        ' Set_WasSavingMethodSuccesFul is read from the save operation that just ran; when it is
        ' False the row keeps its unsaved state.
        If Set_WasSavingMethodSuccesFul = True Then
            SavedFileFontStyle(row)


        End If
    End Sub
    ''' <summary>
    ''' Regular font together with 0 in column 3 marks a row as saved; ExitFromTheProgram reads
    ''' column 3 to find unsaved rows.
    ''' </summary>
    Private Sub SavedFileFontStyle(ByVal SavedFileIndex As Integer)
        Dim font As New DataGridViewCellStyle
        font.Font = New Font(Control.DefaultFont, FontStyle.Regular)

        OpenedFilesDataGridView.Rows(SavedFileIndex).DefaultCellStyle = font
        OpenedFilesDataGridView.Item(3, SavedFileIndex).Value = 0

    End Sub
    ''' <summary>
    ''' Bold font together with 1 in column 3 marks a row as having changes not yet written to its
    ''' original file.
    ''' </summary>
    Private Sub UnSavedFileFontStyle(ByVal index As Integer)
        Dim font As New DataGridViewCellStyle
        font.Font = New Font(Control.DefaultFont, FontStyle.Bold)

        OpenedFilesDataGridView.Rows(index).DefaultCellStyle = font
        OpenedFilesDataGridView.Item(3, index).Value = 1
    End Sub

    'Save Modification into Temp File
    Private Sub saveModificationIntoTempFile(ByVal index As Integer)
        Try
            ' TempFileVersion is text; adding 1 converts it to a number, so "2" + 1 gives 3.
            OpenedFilesDataGridView.Rows(index).Cells(4).Value = TempFileVersion + 1
            OpenedFilesDataGridView.Rows(index).Cells(6).Value = TempFileVersion + 1

            CreateTemporaryFile(TempFilePath, TempFileName, TempFileVersion + 1)

            ' Reloads the globals from the row so that TempFileVersion and the temp path now name
            ' the new version before the distribution is written.
            loadFilepathIntoGlobalVariables(index)

            WriteIntDistrToFile()

            ' Marks the row bold as unsaved only when the steps above have not thrown.
            UnSavedFileFontStyle(index)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub save_modification_into_a_new_file()
        Try
            saveAsTempFileIntoNewFile()

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Files/Exit Menu Button"
    'Exit Menu
    Private Sub ExitMenuItem_Click(sender As Object, e As EventArgs) Handles ExitMenuItem.Click, _
                                                                             closePanel.Click
        ExitFromTheProgram()

    End Sub
    ''' <summary>
    ''' Lists every row flagged unsaved in column 3. Without a full licence it only informs the
    ''' user; with one it offers per-file saves. In every case it then closes the program.
    ''' </summary>
    Private Sub ExitFromTheProgram()
        Dim rowCount As Integer
        Dim msg As String

        rowCount = OpenedFilesDataGridView.RowCount
        msg = OPERATION_MESSAGE_8 & vbCrLf & vbCrLf
        Dim existSaveStatus As Boolean = False

        For index As Integer = 0 To rowCount - 1 Step 1
            'To Find unsaved file(s)'

            If OpenedFilesDataGridView.Rows(index).Cells(3).Value = 1 Then
                msg = msg & OpenedFilesDataGridView.Rows(index).Cells(0).Value.ToString() & vbCrLf
                existSaveStatus = True
            End If
        Next index

        ' With no unsaved rows the program closes with no prompt.
        If existSaveStatus = True Then
            If LicenseManager.hasUserFullLicense <> True Then
                MsgBox("Thanks for using the application." & vbCrLf &
                   vbCrLf &
                   "Unfortunately, you have some unsaved files. In order to save these files in the future, you will need to purchase a license at www.product-store.example." & vbCrLf &
                   vbCrLf &
                   "By clicking 'OK' button, the application will be closed.", MsgBoxStyle.Information)

            Else
                msg = msg & vbCrLf & OPERATION_MESSAGE_7 & vbCrLf


                Select Case MsgBox(msg.ToString, _
                                   MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                                   MESSAGETITLE_1)
                    Case MsgBoxResult.No

                    Case MsgBoxResult.Yes
                        ' Declining here skips all saving, and the program still closes below.
                        SaveFilesBeforeExitTheProgram()


                End Select

            End If

        End If

        CloseTheProgram()

    End Sub
    ''' <summary>
    ''' Removes every .tmp and .wmf file directly inside the application's temp folder, covering all
    ''' rows and versions, not just the open ones.
    ''' </summary>
    Public Sub Delete_All_TempFile()
        Dim folder As String = LocalVariables.AppDataDir & "\temp\"
        Dim fileEntries As String() = Directory.GetFiles(folder, "*.tmp", SearchOption.TopDirectoryOnly)
        Dim y As Integer = 0
        Dim FileName As String

        While y < fileEntries.Length

            FileName = fileEntries(y)

            File.Delete(FileName)

            y = y + 1

        End While
        Dim fileEntries_2 As String() = Directory.GetFiles(folder, "*.wmf", SearchOption.TopDirectoryOnly)

        For Each fn As String In fileEntries_2
            File.Delete(fn)

        Next

    End Sub
    ''' <summary>
    ''' Acts only when some cell is selected, and reports any deletion error in a message box
    ''' instead of throwing.
    ''' </summary>
    Private Sub Delete_Selected_TempFile()
        Dim currentRow As Integer
        Dim fn As String
        currentRow = OpenedFilesDataGridView.CurrentRow.Index

        If OpenedFilesDataGridView.GetCellCount(DataGridViewElementStates.Selected) > 0 Then
            fn = OpenedFilesDataGridView.Rows(currentRow).Cells(2).Value.ToString()

            Try
                System.IO.File.Delete(fn)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If

    End Sub


#End Region

#Region "File/Save Method Properties Sets"
    ''' <summary>
    ''' Fills the two save paths for one row. The temp path takes the newest version from column 4:
    ''' temp name "abc" with version 3 gives AppDataDir\temp\abc_V3.tmp.
    ''' </summary>
    Public Sub set_filepath_propetries_for_save(ByVal current_filerow_index As Integer)
        Set_Save_OriginalFile_Path = OpenedFilesDataGridView.Rows(current_filerow_index).Cells(1).Value.ToString.Trim()
        Set_Save_TemporaryFile_Path = LocalVariables.AppDataDir & "\temp\" & _
                                      OpenedFilesDataGridView.Rows(current_filerow_index).Cells(2).Value.ToString.Trim() & _
                                      "_V" & OpenedFilesDataGridView.Rows(current_filerow_index).Cells(4).Value.ToString.Trim() & ".tmp"

    End Sub

#End Region

#Region "Exit Methods"
    'Exit Methods
    Private Sub SaveFilesBeforeExitTheProgram()
        Dim rowCount As Integer
        Dim msg As String

        rowCount = OpenedFilesDataGridView.RowCount

        For index As Integer = 0 To rowCount - 1 Step 1
            'To Find unsaved file(s)'


            If OpenedFilesDataGridView.Rows(index).Cells(3).Value = 1 Then
                msg = OPERATION_MESSAGE_6 & vbCrLf & vbCrLf & OpenedFilesDataGridView.Rows(index).Cells(0).Value.ToString()
                ' Computed before the prompt so that a Yes writes this row's newest temp version
                ' to its own original path.
                set_filepath_propetries_for_save(index)

                Select Case MsgBox(msg,
                           MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                           MESSAGETITLE_1)
                    Case MsgBoxResult.No


                    Case MsgBoxResult.Yes

                        OverwriteExistingFile()

                        WasSaveMethodSuccesFul(index)

                End Select

            End If


        Next index

    End Sub
    Public Sub CloseTheProgram()
        ' The splash screen is closed after the main form.
        Me.Close()

        Splashcreen.Close()

    End Sub

#End Region

#Region "Filling in Datatables of Control Panel"
    'Filling in Datatables on Control Panel
    Private Sub TablesFillingUpFromIntensityFileContent()
        Try
            ' Both grids are cleared first so rows from the previous file are not kept when the
            ' new file's rows are added.
            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()

            'Table show from selected file content
            FillGeneralInformation()
            FillAutoCorr()
            FillKeywords()
            FillTILT()
            FillDimension()
            FillSymmetry()
            FillZonalLumens()
            FillAverageIntensity()
            FillPolarChart()

            'Control Panels' visibility Property set ON
            showDefaultPhotometryEvaluationFields(True)

            Refresh()
            'Evaluated file has ben updated
            FILE_STATUS = True

        Catch ex As Exception

            'Control Panels' visibility Property set OFF
            showDefaultPhotometryEvaluationFields(False)

            FILE_STATUS = False

        End Try
    End Sub
    'Control Panels' visibility Property set ON or OFF
    Private Sub showDefaultPhotometryEvaluationFields(ByVal isVisible As Boolean)
        ' Layout is suspended while the many Visible properties change, so the form lays out once
        ' at ResumeLayout.
        Me.SuspendLayout()
        grp_LightOutputRatio.Visible = isVisible
        grp_FileInformations.Visible = isVisible
        grp_PhotometryData.Visible = isVisible
        grp_LampData.Visible = isVisible

        ' When AutoCorr_Info is empty the auto-correction box is left as it was, so an empty value
        ' does not make it visible.
        If AutoCorr_Info <> "" Then
            grp_AutoCorrInfoBox.Visible = isVisible

        End If

        Keywords_DGV.Visible = isVisible
        grp_Tilt.Visible = isVisible
        DimensionControlPanel.Visible = isVisible
        grp_VerticalSymmetryTable.Visible = isVisible
        grp_HorizontalSymmetryTable.Visible = isVisible
        grp_IntDistrTable.Visible = isVisible
        grp_ZonalLumensSummaryTable1.Visible = isVisible
        grp_ZonalLumensSummaryTable2.Visible = isVisible
        pbx_PolarDiagram.Visible = isVisible

        Refresh()
        Me.ResumeLayout()

    End Sub

#End Region
End Class
