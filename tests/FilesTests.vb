' Drives the main window's file list by calling its private handlers through
' TestSupport.CallPrivate, then checks the labels, grids and shared libcore.GlobalVariables those
' handlers fill. Each test opens samples with TestSupport.MainWithFiles, reads the globals right
' after the action that sets them, and closes the window in Finally. Edits are kept as numbered
' temp versions, which save, save all and exit write over the originals. Prompts are answered
' beforehand with TestSupport.AnswerDialogs, and TestSupport.Answered records their texts. Tests
' that overwrite an original work on copies in a fresh folder.
Imports System.IO
Imports Xunit

''' <summary>
''' The file list of the main window: open, show, switch, remove, comment and save, each through
''' Main's own handlers. The samples files_5deg.ldt / files_5deg.ies hold the same distribution,
''' I = 300·cos γ·(1 + 0.2·cos C) cd below 90° on γ steps of 5°, 1000 lm, 50 W; their nadir
''' candelas differ per C-plane, so the auto-correction evens them out on load.
''' </summary>
Public Class FilesTests

    ''' <summary>Copies sample files to a new folder, so a save may overwrite them.</summary>
    Private Shared Function Copies(ParamArray files As String()) As String()
        ' A GUID-named folder per call keeps each test's copies apart, so an overwriting save hits
        ' only the copy and never the sample in TestSupport.DataDir.
        Dim folder = Path.Combine(Path.GetTempPath(), "garremex-files-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' Returns full paths in the order given, ready for MainWithFiles; File.Copy throws if a
        ' name appears twice, because the target already exists.
        Return files.Select(Function(f)
                                File.Copy(Path.Combine(TestSupport.DataDir, f), Path.Combine(folder, f))
                                Return Path.Combine(folder, f)
                            End Function).ToArray()
    End Function

    ''' <summary>
    ''' Sends a key through the form's KeyDown handler; arrow and Delete keys act relative to the
    ''' file grid's current row, so tests set CurrentCell before calling this where it matters.
    ''' </summary>
    Private Shared Sub Key(main As Garremex.Main, k As Keys)
        TestSupport.CallPrivate(main, "Me_KeyDown", main, New KeyEventArgs(k))
    End Sub

    <Fact>
    Public Sub OpenedLdtFillsEveryTab()
        ' Both files load; the label shows files_5deg.ldt, so every tab checked below reflects the
        ' LDT row.
        Dim main = TestSupport.MainWithFiles("files_5deg.ldt", "files_5deg.ies")
        Try
            Dim list = main.OpenedFilesDataGridView
            Assert.Equal({"files_5deg.ldt", "files_5deg.ies"}, {list.Rows(0).Cells(0).Value, list.Rows(1).Cells(0).Value})
            Assert.Equal(".LDT", list.Rows(0).Cells(5).Value)
            Assert.Equal("files_5deg.ldt", main.lbl_Filename_value.Text)
            ' Worked flux: integrating 300·cos γ·(1 + 0.2·cos C) over the lower hemisphere, the
            ' cos C term sums to zero over the full circle, leaving 300·2π·½ = 300·π ≈ 942 lm,
            ' below the declared 1000 lm.
            Assert.Equal("942 lm", main.TF_value.Text)
            ' 471 lm is exactly half of 942, which matches the flux inside γ ≤ 45° for this cosine
            ' shape: 300·π·sin²45° ≈ 471.
            Assert.Equal("471 lm", main.useful_lumen_90_value.Text)
            ' 300 cd is the mean of the per-plane nadir values, because 1 + 0.2·cos C averages to
            ' 1 over the full circle.
            Assert.StartsWith("300 cd", main.CBCPValue.Text)
            ' The nadir candelas 360…240 are evened out, which marks the row unsaved.
            Assert.Contains("nadir", main.Label28.Text)
            Assert.Equal(1, list.Rows(0).Cells(3).Value)
            ' The LDT keyword tab takes its title from the language table, whereas the IES file
            ' shows a plain "Keywords" title (see the switch test).
            Assert.Equal(libcore.GlobalLanguage.MENU_ITEMNAME_56.Trim, main.tabpage_Keywords.Text)
            Assert.Equal("Files maker", main.Keywords_DGV.Rows(1).Cells(1).Value)
            Assert.True(main.TILTNoneRadioButton.Checked)
            ' While an LDT is shown, the dimensions panel holds the LDT control; showing the IES
            ' swaps in IES_Dimensions_Control instead.
            Assert.Same(main.LDT_Dimensions_Control, main.DimensionControlPanel.Controls(0))
            Assert.Equal("600 mm", main.LDT_Dimensions_Control.LDT_LengthDiameterOfLuminaire.Text)
            Assert.True(main.rBtn_HorizontalSymmetryType1.Checked) ' no symmetry
            ' Row 10 of the average-intensity grid is 45°, since row 1 is 0° and rows advance by
            ' 5°; 300·cos 45° = 212.1, shown as 212.
            Assert.Equal({"45 °", "212"}, {main.DataGridView1.Rows(10).Cells(0).Value, main.DataGridView1.Rows(10).Cells(1).Value})
            ' The 0–90 zone row equals the whole flux, because the distribution emits nothing
            ' above 90°.
            Assert.Equal("0 - 90", main.ZonalLumensSummaryDataTable2.Rows(4).Cells(0).Value)
            Assert.StartsWith("942", main.ZonalLumensSummaryDataTable2.Rows(4).Cells(1).Value)
            Assert.NotNull(main.pbx_PolarDiagram.Image)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AFileNameOf51CharactersIsShownWithAnEllipsis()
        ' Only the folder of the fresh copy is kept, so the file can be renamed inside it.
        Dim folder = Path.GetDirectoryName(Copies("files_5deg.ldt")(0))
        ' 47 letters plus ".ldt" make 51 characters, a length the label shows with "..." appended;
        ' the flux check shows the file still loaded.
        Dim name = New String("a"c, 47) & ".ldt"
        File.Move(Path.Combine(folder, "files_5deg.ldt"), Path.Combine(folder, name))
        Dim main = TestSupport.MainWithFiles(Path.Combine(folder, name))
        Try
            Assert.Equal(name & "...", main.lbl_Filename_value.Text)
            Assert.Equal("942 lm", main.TF_value.Text)
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>cosine.ldt is rotationally symmetric: one stored plane, shown as many.</summary>
    <Fact>
    Public Sub ANegativeValueOfASymmetricFileIsCorrectedOnOpening()
        Dim copy = Copies("cosine.ldt")(0)
        Dim lines = File.ReadAllLines(copy)
        ' Index 75 is zero-based, so the 76th line of the copy is replaced by a negative
        ' intensity.
        lines(75) = "-5"
        File.WriteAllText(copy, String.Join(vbCrLf, lines) & vbCrLf)
        Dim main = TestSupport.MainWithFiles(copy)
        Try
            Assert.Contains("less than zero", main.Label28.Text)
            ' The check covers every stored plane and angle of the symmetrized table; the raw
            ' IntensityTable cell (0, 10) is expected to hold the corrected 0.
            Assert.DoesNotContain(libcore.GlobalVariables.Symmetrized_IntDistrTable.Cast(Of Double)(), Function(v) v < 0)
            Assert.Equal(0.0, libcore.GlobalVariables.IntensityTable(0, 10))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AverageIntensityTabResamplesTenDegreeStepsToFive()
        Dim main = TestSupport.MainWithFiles("test.ldt")
        Try
            ' 5° lies between the 0° and 10° rows of test.ldt: (300 + 295.4) / 2 rounds to 298.
            Assert.Equal({"5 °", "298"}, {main.DataGridView1.Rows(2).Cells(0).Value, main.DataGridView1.Rows(2).Cells(1).Value})
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ClickAndArrowKeysSwitchTheShownFile()
        Dim main = TestSupport.MainWithFiles("files_5deg.ldt", "files_5deg.ies")
        Try
            ' Column 0, row 1 loads the IES as a click on its name does; the grid's current cell
            ' is not moved by this call.
            TestSupport.CallPrivate(main, "OpenedFilesDataGridView_CellClick", main, New DataGridViewCellEventArgs(0, 1))
            Assert.Equal("files_5deg.ies", main.lbl_Filename_value.Text)
            Assert.Equal("IESNA:LM-63-2002", main.lbl_FileFormat_value.Text)
            Assert.Equal("Keywords", main.tabpage_Keywords.Text)
            Assert.Equal("[MANUFAC]", main.Keywords_DGV.Rows(2).Cells(0).Value)
            Assert.Equal("1000 lm", main.LumenPerLamp_Value.Text)
            Assert.Same(main.IES_Dimensions_Control, main.DimensionControlPanel.Controls(0))
            Assert.Equal("Rectangular", main.IES_Dimensions_Control.lblLuminousShape.Text)
            Assert.NotNull(main.IES_Dimensions_Control.pbxLumShape.Image)
            ' Compared to six decimal places, because the area is a computed double.
            Assert.Equal(0.36, libcore.GlobalVariables.Abase, 6)
            ' currentLoadedFileIndex follows the row shown: 1 here, then 0 after Up.
            Assert.Equal(1, libcore.GlobalFunctions.currentLoadedFileIndex)

            ' The grid's current row is still row 0: Down shows row 1; Up from row 1 shows row 0.
            Key(main, Keys.Down)
            Assert.Equal("files_5deg.ies", main.lbl_Filename_value.Text)
            ' Up is taken relative to the current row, so the current row is set to 1 first.
            main.OpenedFilesDataGridView.CurrentCell = main.OpenedFilesDataGridView.Rows(1).Cells(0)
            Key(main, Keys.Up)
            Assert.Equal("files_5deg.ldt", main.lbl_Filename_value.Text)
            Assert.Equal(0, libcore.GlobalFunctions.currentLoadedFileIndex)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub DeleteKeyRemovesTheCurrentFileAndShowsTheNext()
        Dim main = TestSupport.MainWithFiles("files_5deg.ldt", "files_5deg.ies")
        Try
            ' The last row is shown and removed, so the row shown next has a lower index.
            TestSupport.CallPrivate(main, "OpenedFilesDataGridView_CellClick", main, New DataGridViewCellEventArgs(0, 1))
            ' The current cell selects the row that Delete removes, here the shown IES row.
            main.OpenedFilesDataGridView.CurrentCell = main.OpenedFilesDataGridView.Rows(1).Cells(0)
            ' Set before the key press, because the handler asks for confirmation before removing.
            TestSupport.AnswerDialogs(DialogResult.Yes)
            Key(main, Keys.Delete)
            Assert.Equal(1, main.OpenedFilesDataGridView.RowCount)
            Assert.Equal("files_5deg.ldt", main.lbl_Filename_value.Text)
            ' One file remains, so the information group stays visible and shows it.
            Assert.True(main.grp_FileInformations.Visible)
            Assert.Contains(TestSupport.Answered, Function(a) a.Contains("Are you sure to remove") AndAlso a.Contains("files_5deg.ies"))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RemoveAllEmptiesTheList()
        Dim main = TestSupport.MainWithFiles("files_5deg.ldt", "files_5deg.ies")
        Try
            TestSupport.AnswerDialogs(DialogResult.Yes)
            ' A single Yes answers the remove-all confirmation.
            TestSupport.CallPrivate(main, "menubtn_RemoveAll_Click", main, EventArgs.Empty)
            Assert.Equal(0, main.OpenedFilesDataGridView.RowCount)
            ' With no rows left, the drag-and-drop hint takes the place of the file information
            ' group.
            Assert.True(main.lbl_dragAndDrop.Visible)
            Assert.False(main.grp_FileInformations.Visible)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub FileCommentColumnIsShownEditableAndHiddenAgain()
        Dim main = TestSupport.MainWithFiles("files_5deg.ldt")
        Try
            ' Column 7 holds the file comment; it is hidden until the menu item toggles it on.
            Dim comment = main.OpenedFilesDataGridView.Columns(7)
            TestSupport.CallPrivate(main, "tsmi_Comment_Click", main, EventArgs.Empty)
            Assert.True(comment.Visible AndAlso Not comment.ReadOnly)
            ' An empty comment shows this placeholder text.
            Assert.Equal("Double click to edit", main.OpenedFilesDataGridView.Rows(0).Cells(7).Value)
            TestSupport.CallPrivate(main, "tsmi_Comment_Click", main, EventArgs.Empty)
            Assert.False(comment.Visible)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EditIsStoredAsNewEncodedTempVersionThatReadsBack()
        Dim main = TestSupport.MainWithFiles("files_5deg.ldt")
        Try
            Dim list = main.OpenedFilesDataGridView
            ' The temp name is built from the row's cell 2 value and version 0.
            Dim v0 = libcore.CreateOperations.getTempFileName(list.Rows(0).Cells(2).Value, 0)
            Assert.Equal(File.ReadAllText(Path.Combine(TestSupport.DataDir, "files_5deg.ldt")), libcore.Crypt.decode_file(v0))
            ' The plain-text maker string is absent on disk, yet decoding gives back the sample's
            ' text, so temp versions are stored encoded.
            Assert.DoesNotContain("Files maker", File.ReadAllText(v0))
            ' Kept to compare the intensities after version 1 is reopened.
            Dim shown = libcore.GlobalVariables.Symmetrized_IntDistrTable

            ' Writes the shown state of row 0 as the next temp version; cells 4 and 6 of the row
            ' both become 1.
            TestSupport.CallPrivate(main, "saveModificationIntoTempFile", 0)
            Assert.Equal("1 1", list.Rows(0).Cells(4).Value & " " & list.Rows(0).Cells(6).Value)
            ' Reopening picks the _V1 temp file, and its decoded intensities match what was shown,
            ' so nothing is lost on the round trip.
            TestSupport.CallPrivate(main, "openFileWithShowingChanges", 0)
            Assert.EndsWith("_V1.tmp", libcore.GlobalVariables.TempFilePath)
            Assert.Equal(shown, libcore.GlobalVariables.Symmetrized_IntDistrTable)
            ' A new file gets its own first temp version and the unsaved mark.
            main.create_new_file("new.ldt")
            ' Cells 3, 4 and 6 of the new row all start at 1.
            Assert.Equal("1 1 1", list.Rows(1).Cells(3).Value & " " & list.Rows(1).Cells(4).Value & " " & list.Rows(1).Cells(6).Value)
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>Save as (behind the licence gate): the code after the Save dialog.</summary>
    <Theory>
    <InlineData("files_5deg.ldt", ".ies")>
    <InlineData("files_5deg.ies", ".ldt")>
    <InlineData("files_5deg.ldt", ".ldt")>
    <InlineData("files_5deg.ies", ".ies")>
    Public Sub SaveAsWritesAFileThatReadsBackWithTheSameIntensities(source As String, extension As String)
        Dim main = TestSupport.MainWithFiles(source)
        Try
            Dim shown = libcore.GlobalVariables.Symmetrized_IntDistrTable
            ' SaveAsFile takes the name and extension from these globals, so the Save dialog is
            ' bypassed.
            libcore.GlobalVariables.SaveAs_FileName = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
            libcore.GlobalVariables.SaveAs_FileExtension = extension
            libcore.SaveOperations.SaveAsFile()
            If extension = ".ldt" Then
                ' No symmetry: one intensity line per plane and angle the header counts.
                Dim lines = File.ReadAllLines(libcore.GlobalVariables.SaveAs_FileName)
                ' Zero-based header lines: 2 is the symmetry flag (0 for none), 3 the plane count,
                ' 5 the angle count.
                Dim planes = CInt(lines(3)), angles = CInt(lines(5))
                Assert.Equal("0", lines(2))
                ' Worked count: 24 planes and 19 angles would give 42 + 24 + 19 + 24·19 = 541
                ' lines.
                Assert.Equal(42 + planes + angles + planes * angles, lines.Length)
            End If
            TestSupport.AnswerDialogs(DialogResult.Yes)
            ' The Yes answer is set first for any prompt the handler raises; the saved file then
            ' becomes row 1.
            TestSupport.CallPrivate(main, "addNewFileIntoTheDataTable")

            Assert.Equal(2, main.OpenedFilesDataGridView.RowCount)
            ' Loading row 1 sets FileFormat from the saved file's extension.
            TestSupport.CallPrivate(main, "OpenedFilesDataGridView_CellClick", main, New DataGridViewCellEventArgs(0, 1))
            Assert.Equal(extension.ToUpper(), libcore.GlobalVariables.FileFormat)
            Assert.Equal("942 lm", main.TF_value.Text)
            Dim read = libcore.GlobalVariables.Symmetrized_IntDistrTable
            Assert.Equal(shown.Length, read.Length)
            For c = 0 To shown.GetUpperBound(0)
                For g = 0 To shown.GetUpperBound(1)
                    ' Each value is compared after rounding both sides to one decimal place.
                    Assert.Equal(shown(c, g), read(c, g), 1)
                Next
            Next
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>Save (behind the licence gate): Yes overwrites the original and clears the mark.</summary>
    <Fact>
    Public Sub SaveOverwritesTheOriginalWithTheCorrectedContent()
        ' A copy is used because Yes overwrites the file at the row's cell 1 path.
        Dim main = TestSupport.MainWithFiles(Copies("files_5deg.ies"))
        Try
            Dim original = main.OpenedFilesDataGridView.Rows(0).Cells(1).Value.ToString
            TestSupport.AnswerDialogs(DialogResult.Yes)
            TestSupport.CallPrivate(main, "Save_TemporaryFile_Into_OriginalFile")
            ' Cell 3 drops from 1 to 0, clearing the unsaved mark.
            Assert.Equal(0, main.OpenedFilesDataGridView.Rows(0).Cells(3).Value)
            ' The evened-out nadir candelas are now in the file: the first value of every plane.
            Dim lines = File.ReadAllLines(original)
            Assert.Equal("IESNA:LM-63-2002", lines(0))
            Assert.Contains("[MANUFAC] Files maker", lines)
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>Save all (behind the licence gate): one prompt per file, every row saved.</summary>
    <Fact>
    Public Sub SaveAllOverwritesEveryOriginal()
        Dim files = Copies("files_5deg.ldt", "files_5deg.ies")
        Dim main = TestSupport.MainWithFiles(files)
        Try
            ' Contents are taken before saving to show that at least the LDT changes.
            Dim before = files.Select(Function(f) File.ReadAllText(f)).ToArray()
            TestSupport.AnswerDialogs(DialogResult.Yes)
            TestSupport.CallPrivate(main, "SaveAll_TemporaryFile_Into_OriginalFile")
            ' Exactly two overwrite prompts appear, one per row, each answered Yes.
            Assert.Equal(2, TestSupport.Answered.Where(Function(a) a.Contains("Are you sure to overwrite")).Count())
            Assert.All(main.OpenedFilesDataGridView.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal(0, r.Cells(3).Value))
            ' The LDT changes because its evened-out nadir values are written into it.
            Assert.NotEqual(before(0), File.ReadAllText(files(0)))
        Finally
            main.Close()
        End Try
    End Sub

    ''' <summary>Exit with unsaved files (behind the licence gate): Yes saves each of them.</summary>
    <Fact>
    Public Sub ExitSavesTheUnsavedFiles()
        Dim files = Copies("files_5deg.ldt")
        Dim main = TestSupport.MainWithFiles(files)
        Try
            Dim before = File.ReadAllText(files(0))
            TestSupport.AnswerDialogs(DialogResult.Yes)
            ' Every unsaved row is saved when its prompt is answered Yes, so both the mark and the
            ' file content change.
            TestSupport.CallPrivate(main, "SaveFilesBeforeExitTheProgram")
            Assert.Equal(0, main.OpenedFilesDataGridView.Rows(0).Cells(3).Value)
            Assert.NotEqual(before, File.ReadAllText(files(0)))
        Finally
            main.Close()
        End Try
    End Sub

    <Theory>
    <InlineData("files_5deg.ldt|files_5deg.ldt", 1, "is already loaded")>
    <InlineData("files_wrong.txt", 0, "This file format is not supported.")>
    <InlineData("files_1986.ies", 1, "Please use at least IESNA:LM-63-1995")>
    Public Sub RefusedFilesGetTheirMessage(dropped As String, rows As Integer, message As String)
        ' Pipe-separated names open several files in one call; the same LDT twice leaves one row
        ' and a message.
        Dim main = TestSupport.MainWithFiles(dropped.Split("|"c))
        Try
            ' An unsupported file leaves no row, while the 1986 IES file still leaves one row
            ' besides its message.
            Assert.Equal(rows, main.OpenedFilesDataGridView.RowCount)
            Assert.Contains(TestSupport.Answered, Function(a) a.Contains(message))
        Finally
            main.Close()
        End Try
    End Sub

End Class
