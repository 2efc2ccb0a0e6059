Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports libcalculation
Imports OpenTK.Graphics.OpenGL
Imports System.Text

''' <summary>
''' This class contains all the available custom functions of the program.
''' </summary>
Public Class GlobalFunctions
    ''' <summary>
    ''' Resolved once, when the class is first used, from GlobalVariables.AppDataDir;
    ''' getLogFileContent creates the folder if it is missing.
    ''' </summary>
    Private Shared log_dir As String = GlobalVariables.AppDataDir + "\log\"
    ''' <summary>
    ''' Computed once at type initialization, so every log call in a session writes to the same
    ''' file, even after midnight. When getTodayDate returns "-1", the file is named "-1.min.log".
    ''' </summary>
    Private Shared log_filepath As String = log_dir + "\" + getTodayDate() + ".min.log"
    ''' <summary>
    ''' Filled by updateOpenedFileList with one row per grid row. Column 0 holds the name shown in
    ''' the file selector and matched against its selection; column 1 holds the grid's second
    ''' column. It is Nothing until that method first runs, so the selector methods depend on it
    ''' having been called.
    ''' </summary>
    Public Shared currentOpenedFileList(,) As String
    ''' <summary>
    ''' Only written through updateLoadedFileIndex in this class.
    ''' </summary>
    Public Shared currentLoadedFileIndex As Integer


    ''' <summary>
    ''' Creates the application data folder and its temp, lic and log subfolders when they are
    ''' missing. Existing folders are left as they are, so repeated calls change nothing.
    ''' </summary>
    Public Shared Sub createDefaultAppFolders()
        'This function create a default app folders if there is no any
        If Directory.Exists(GlobalVariables.AppDataDir) = False Then
            Directory.CreateDirectory(GlobalVariables.AppDataDir)
        End If
        If Directory.Exists(GlobalVariables.AppDataDir + "\temp\") = False Then
            Directory.CreateDirectory(GlobalVariables.AppDataDir + "\temp\")
        End If
        If Directory.Exists(GlobalVariables.AppDataDir + "\lic\") = False Then
            Directory.CreateDirectory(GlobalVariables.AppDataDir + "\lic\")
        End If
        If Directory.Exists(GlobalVariables.AppDataDir + "\log\") = False Then
            Directory.CreateDirectory(GlobalVariables.AppDataDir + "\log\")
        End If
    End Sub


    ''' <summary>
    ''' Returns today's local date as "yyyy-MM-dd", with month and day zero-padded. It returns "-1"
    ''' when the Windows Time service Type value is NoSync or anything other than NTP, NT5DS or
    ''' AllSync. The date always comes from the local clock; the registry value only decides whether
    ''' it is returned.
    ''' </summary>
    Public Shared Function getTodayDate() As String
        Dim registry_path As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\W32Time\Parameters"
        Dim registry_key As String = "Type"
        ' GetValue returns the supplied default "NTP" when the value is absent, so a machine
        ' without that entry still gets a date.
        Dim time_source = CStr(My.Computer.Registry.GetValue(registry_path, registry_key, "NTP"))
        Dim today_date As String = String.Empty

        'Check the system time setup: if the time is not synced then the result is -1
        If time_source = "NoSync" Then
            today_date = "-1"
            Return today_date
        ElseIf time_source = "NTP" OrElse time_source = "NT5DS" OrElse time_source = "AllSync" Then
            Dim dt As Date = Now.Date()
            today_date = dt.ToString("yyyy-MM-dd")
            Return today_date
        Else
            today_date = "-1"
            Return today_date
        End If
    End Function


    ''' <summary>
    ''' Opens a TCP connection to port 123 of the time server and waits at most timeoutSeconds *
    ''' 1000 = 5000 ms for it. The result is either a "yyyy-MM-dd" string or "-1".
    ''' </summary>
    Public Shared Function get_NTP_date()
        'How it works?
        'Creates a NTP request to the time server,
        'retrieves time information and closes the stream and the client connection.
        Dim ntpServer As String = "time.windows.com"
        Dim client As New TcpClient()
        Dim timeoutSeconds As Integer = 5
        Dim response As String = "-1"
        Dim rawResponse As String = String.Empty
        ' Wait returns False when the connection has not completed within 5000 ms, and response
        ' then stays "-1".
        If (Not client.ConnectAsync(ntpServer, 123).Wait(timeoutSeconds * 1000)) Then
            response = "-1"
        Else
            ' ReadToEnd blocks until the server closes the stream, so this call can wait well
            ' beyond the connect timeout.
            Dim reader As New StreamReader(client.GetStream)
            rawResponse = reader.ReadToEnd
            reader.Close()
            client.Close()
        End If
        If (Not response.Equals("-1")) Then

            Dim year As Integer = 0
            Dim month As Integer = 0
            Dim days As Integer = 0
            Dim hours As Integer = 0
            Dim minutes As Integer = 0
            Dim seconds As Integer = 0
            Dim milliseconds As Integer = 0
            Dim t As Integer
            Dim dateNTP As DateTime

            ' An empty reply falls back to the current UTC time.
            If rawResponse = "" Then
                dateNTP = Date.UtcNow.ToString
            Else
                'K*38036744TS<H:M:S:ms>*_*
                year = Integer.Parse(rawResponse.Substring(1, 5))
                month = Integer.Parse(rawResponse.Substring(7, 2))
                days = Integer.Parse(rawResponse.Substring(10, 2))
                hours = Integer.Parse(rawResponse.Substring(13, 2))
                minutes = Integer.Parse(rawResponse.Substring(16, 2))
                seconds = Integer.Parse(rawResponse.Substring(19, 2))
                milliseconds = Integer.Parse(rawResponse.Substring(22, 2))
                t = AscW(rawResponse.Chars(7))

                dateNTP = New DateTime(month + 2000, days, hours, minutes, seconds, milliseconds)
            End If
            Dim offsetTime = New DateTimeOffset(dateNTP, -TimeZoneInfo.Local.GetUtcOffset(dateNTP))
            dateNTP = offsetTime.UtcDateTime

            response = dateNTP.ToString("yyyy-MM-dd")
        End If

        Return response

    End Function


    ''' <summary>
    ''' Returns True when every gap between neighbouring entries of Symmetrized_H equals the first
    ''' gap. The array needs at least two entries; with exactly two, the loop is skipped and the
    ''' result is True. Example: {0, 15, 30, 45} has gaps 15, 15, 15 and gives True, while {0, 15,
    ''' 30, 50} fails at i = 3, where the gap is 20.
    ''' </summary>
    Public Shared Function isIntDistrHStepConstant()
        'Step size between elements of array Symmetrized_H() is constant or not?
        'If constant IsConstantFunc = True else = False

        Dim C_rightnow As Double = 0
        Dim C_prev As Double = GlobalVariables.Symmetrized_H(1) - GlobalVariables.Symmetrized_H(0)

        For i As Integer = 2 To GlobalVariables.Symmetrized_H.Length - 1
            C_rightnow = GlobalVariables.Symmetrized_H(i) - GlobalVariables.Symmetrized_H(i - 1)

            ' C_prev is never updated, so each gap is compared with the first one. The Double
            ' comparison is exact, so gaps that differ only by floating-point rounding count as
            ' different.
            If Not C_prev = C_rightnow Then
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Returns False when the two-dimensional distribution table has only one row (upper bound 0 in
    ''' dimension 0) or only one column (upper bound 0 in dimension 1), and True otherwise.
    ''' </summary>
    Public Shared Function isIntDistrAvailable()
        'Check the Symmetrized_IntDistrTable() is the smallest defined array or not
        If GlobalVariables.Symmetrized_IntDistrTable.GetUpperBound(0) = 0 Then
            Return False
        ElseIf GlobalVariables.Symmetrized_IntDistrTable.GetUpperBound(1) = 0 Then
            Return False
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Hands the symmetrized angle lists, the intensity table, the original H and V types and the
    ''' candela multiplier from GlobalVariables to a Calculation instance. It sets start and end
    ''' indices of 0 to 360 horizontally and 0 to 180 vertically, then returns whatever TotalLumen
    ''' produces.
    ''' </summary>
    Public Shared Function GetTotalFlux()
        'Calculate the total flux which is exits from the LD
        Dim calcinstance As New Calculation

        calcinstance.O_HType = GlobalVariables.Original_HType
        calcinstance.O_VType = GlobalVariables.Original_VType

        calcinstance.O_HorizontalAngles = GlobalVariables.Symmetrized_H
        calcinstance.O_VerticalAngles = GlobalVariables.Symmetrized_V
        calcinstance.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable
        calcinstance.O_CandelaMultiplier = GlobalVariables.CandellaMultiplier

        calcinstance.Set_Start_HorizontalAngleIndex = 0
        calcinstance.Set_End_HorizontalAngleIndex = 360
        calcinstance.Set_Start_VerticalAngleIndex = 0
        calcinstance.Set_End_VerticalAngleIndex = 180

        Return calcinstance.TotalLumen()

    End Function


    ''' <summary>
    ''' Returns the Checked state as a boxed Boolean.
    ''' </summary>
    Public Shared Function CheckStateOfCheckBox(checkBox As CheckBox)
        'Check the CheckBox's State
        If checkBox.Checked = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Loads the image at filepath and lets the user pick a target file. It saves a copy drawn over
    ''' a white background, in the format matching the chosen extension. Both success and failure
    ''' are shown in a message box and passed to createLog.
    ''' </summary>
    Public Shared Sub exportDiagram(filepath As String)

        'export greaphs into file
        Dim SaveFileDialog As New SaveFileDialog
        ' Image.FromFile keeps filepath locked until the image is disposed at the end of this
        ' method, so the source file stays locked while the dialog is open.
        Dim diagramImage As Image = Image.FromFile(filepath.Replace("\", "/"), True)
        ' The bitmap is a same-size copy of the loaded image, and g draws into it.
        Dim b As New Bitmap(diagramImage)
        Dim g As Graphics = Graphics.FromImage(b)

        SaveFileDialog.Title = "Export diagram"
        SaveFileDialog.Filter = "JPG (*.jpg)|*.jpg|GIF (*.gif)|*.gif|PNG (*.png)|*.png|BMP (*.bmp)|*.bmp|WMF (*.wmf)|*.wmf|EMF (*.emf)|*.emf|EXIF (*.exif)|*.exif"
        'When you open the dialog, the first thing you see in the file list and the file
        'name field are those associated with the first choice.
        SaveFileDialog.FilterIndex = 1
        SaveFileDialog.RestoreDirectory = True

        If (SaveFileDialog.ShowDialog() = DialogResult.OK) Then
            Try
                'to white background
                g.Clear(Color.White)
                ' Drawing the original over the white fill turns transparent pixels white, which
                ' matters for formats such as JPG that have no alpha channel.
                g.DrawImage(diagramImage, 0, 0, diagramImage.Width, diagramImage.Height)

                ' Extensions not listed below keep this default and are written as JPEG.
                Dim _imgExtension As ImageFormat = ImageFormat.Jpeg
                Dim extension As String = System.IO.Path.GetExtension(SaveFileDialog.FileName)
                Select Case extension.ToLowerInvariant()
                    Case ".jpg"
                        _imgExtension = ImageFormat.Jpeg
                    Case ".bmp"
                        _imgExtension = ImageFormat.Bmp
                    Case ".png"
                        _imgExtension = ImageFormat.Png
                    Case ".gif"
                        _imgExtension = ImageFormat.Gif
                    Case ".wmf"
                        _imgExtension = ImageFormat.Wmf
                    Case ".emf"
                        _imgExtension = ImageFormat.Emf
                    Case ".exif"
                        _imgExtension = ImageFormat.Exif
                End Select

                b.Save(SaveFileDialog.FileName, _imgExtension)


                MsgBox("The diagram export was succesful.", MsgBoxStyle.Information)
                createLog("GlobalFunctions", "exportDiagram", "Export diagram", "Exception", "The diagram export was succesful.")

            Catch errorMessage As Exception
                'Error
                createLog("GlobalFunctions", "exportDiagram", "Export diagram", "Exception", errorMessage.Message)
                MsgBox(errorMessage.Message, MsgBoxStyle.Critical)
            End Try

        End If

        ' Cleanup runs whether or not the user confirmed the dialog, and it releases the lock on
        ' filepath.
        diagramImage.Dispose()
        b.Dispose()
        g.Dispose()
        SaveFileDialog.Dispose()
    End Sub


    ''' <summary>
    ''' Renders the picture box's client area into a bitmap and saves it to a file the user picks.
    ''' The format is chosen from the extension.
    ''' </summary>
    Public Shared Sub ExportPictureBox(ByVal picturebox As PictureBox)
        'Export picturebox into file
        Dim SaveFileDialog As New SaveFileDialog
        Dim picturebox_filename As String = ""
        Dim B As New Bitmap(picturebox.ClientSize.Width, picturebox.ClientSize.Height)
        Dim _imgExtension As ImageFormat = ImageFormat.Jpeg


        SaveFileDialog.Title = "Export diagram"
        SaveFileDialog.Filter = "JPG (*.jpg)|*.jpg|GIF (*.gif)|*.gif|PNG (*.png)|*.png|BMP (*.bmp)|*.bmp"
        'When you open the dialog, the first thing you see in the file list and the file
        'name field are those associated with the first choice.
        SaveFileDialog.FilterIndex = 1
        SaveFileDialog.RestoreDirectory = True

        If (SaveFileDialog.ShowDialog() = DialogResult.OK) Then


            ' DrawToBitmap renders the control as it is currently painted, at client size.
            picturebox.DrawToBitmap(B, picturebox.ClientRectangle)
            ' SaveFileDialog.FileName is a full path, and Path.Combine returns its second argument
            ' unchanged when that argument is rooted. The temp folder therefore does not appear in
            ' the result.
            picturebox_filename = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, SaveFileDialog.FileName)
            Try

                Dim extension As String = System.IO.Path.GetExtension(SaveFileDialog.FileName)
                ' Only .jpg, .bmp, .png and .gif lead to a Save call.
                Select Case extension.ToLowerInvariant()
                    Case ".jpg"
                        B.Save(picturebox_filename, ImageFormat.Jpeg)
                    Case ".bmp"
                        B.Save(picturebox_filename, ImageFormat.Bmp)
                    Case ".png"
                        B.Save(picturebox_filename, ImageFormat.Png)
                    Case ".gif"
                        B.Save(picturebox_filename, ImageFormat.Gif)
                End Select

                MsgBox("The export was succesful.", MsgBoxStyle.Information)

            Catch errorMessage As Exception
                'Error handling
                MsgBox(errorMessage.Message, MsgBoxStyle.Critical)
            End Try
        End If

        B.Dispose()
        SaveFileDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Copies the OpenGL framebuffer into a bitmap before asking for a file name, then saves the
    ''' bitmap in the format matching the extension. The GL context of glcontrol must be current on
    ''' the calling thread for ReadPixels to read from it.
    ''' </summary>
    Public Shared Sub ExportGlControl(glcontrol As OpenTK.GLControl)
        'Export OpenTK.GLControl into file

        Dim B_ As New Bitmap(glcontrol.ClientSize.Width, glcontrol.ClientSize.Height)
        ' Format24bppRgb stores each pixel as blue, green, red bytes, which is why ReadPixels
        ' below asks for Bgr with unsigned bytes.
        Dim Data As System.Drawing.Imaging.BitmapData = B_.LockBits(glcontrol.ClientRectangle, ImageLockMode.WriteOnly, System.Drawing.Imaging.PixelFormat.Format24bppRgb) 'lock bits, doesn't do much here
        ' The read starts at the bottom-left corner, because OpenGL window coordinates run from
        ' bottom to top.
        GL.ReadPixels(0, 0, glcontrol.ClientSize.Width, glcontrol.ClientSize.Height, OpenTK.Graphics.OpenGL.PixelFormat.Bgr, OpenTK.Graphics.OpenGL.PixelType.UnsignedByte, Data.Scan0) 'read pixels directly into bmp
        B_.UnlockBits(Data)
        B_.RotateFlip(RotateFlipType.RotateNoneFlipY) 'rotate image it was being written upside down


        Dim SaveFileDialog As New SaveFileDialog
        Dim picturebox_filename As String = ""
        Dim _imgExtension As ImageFormat = ImageFormat.Jpeg


        SaveFileDialog.Title = "Export 3D polar diagram"
        SaveFileDialog.Filter = "JPG (*.jpg)|*.jpg|GIF (*.gif)|*.gif|PNG (*.png)|*.png|BMP (*.bmp)|*.bmp"
        'When you open the dialog, the first thing you see in the file list and the file
        'name field are those associated with the first choice.
        SaveFileDialog.FilterIndex = 1
        SaveFileDialog.RestoreDirectory = True

        If (SaveFileDialog.ShowDialog() = DialogResult.OK) Then

            ' As in ExportPictureBox, Path.Combine yields the dialog's full path unchanged.
            picturebox_filename = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, SaveFileDialog.FileName)
            Try

                Dim extension As String = System.IO.Path.GetExtension(SaveFileDialog.FileName)
                Select Case extension.ToLowerInvariant()
                    Case ".jpg"
                        B_.Save(picturebox_filename, ImageFormat.Jpeg)
                    Case ".bmp"
                        B_.Save(picturebox_filename, ImageFormat.Bmp)
                    Case ".png"
                        B_.Save(picturebox_filename, ImageFormat.Png)
                    Case ".gif"
                        B_.Save(picturebox_filename, ImageFormat.Gif)
                End Select

                MsgBox("The export was succesful.", MsgBoxStyle.Information)

            Catch errorMessage As Exception
                'Error handling
                MsgBox(errorMessage.Message, MsgBoxStyle.Critical)
            End Try
        End If

        B_.Dispose()
        SaveFileDialog.Dispose()
    End Sub

    ''' <summary>
    ''' When at least one cell is selected, copies the whole grid to the clipboard, not only the
    ''' selection. It then switches multi-selection off and makes the top-left cell current. With no
    ''' selected cell, nothing happens.
    ''' </summary>
    Public Shared Sub DataTableExport_To_ClipBoard(ByVal DataGridView As DataGridView)
        ' variable to identify the current cell position
        Dim row As Integer = 0
        Dim col As Integer = 0

        ' The selected-cell count only gates the copy; SelectAll below widens it to every cell.
        If DataGridView.GetCellCount(DataGridViewElementStates.Selected) > 0 Then

            ' Add Try/Catch in order to catch some unhandeld exceptions.
            Try
                ' Enable cut paste for more than one cell
                DataGridView.MultiSelect = True

                ' Use this to copy all cells to the Clipboard
                DataGridView.SelectAll()

                ' Copy only the selected cells to the Clipboard
                Clipboard.SetDataObject(DataGridView.GetClipboardContent())

                ' Disable cut paste for more than one cell
                DataGridView.MultiSelect = False

                ' Setting the current cell also selects it, so after the copy only cell (0, 0)
                ' remains selected.
                DataGridView.CurrentCell = DataGridView(col, row)

            Catch ex As System.Runtime.InteropServices.ExternalException
                ' Clipboard.SetDataObject raises ExternalException when another process holds the
                ' clipboard. Other exception types are not caught here.
                MsgBox(ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Writes every grid cell, row by row, into one string and hands it, with the chosen path, to
    ''' SaveOperations.SaveDataGridViewContentIntoAFile. "CSV" separates columns with commas and
    ''' "TXT" with spaces. Any other FileFormat gets no dialog filter and comma separators.
    ''' </summary>
    Public Shared Sub DataTableExport_Into_File(DataGridViewTable As DataGridView, FileFormat As String)
        'Export datagridview table into a formatted file
        Dim SaveFileDialog As New SaveFileDialog
        Dim filename As String = ""
        Dim rowsTotal, colsTotal As Integer
        Dim I, j As Integer
        Dim s As String = ""
        Dim colSeprator As String = ","

        ' These are upper bounds, not counts, because the loops below run 0 To rowsTotal and 0 To
        ' colsTotal.
        rowsTotal = DataGridViewTable.RowCount - 1
        colsTotal = DataGridViewTable.ColumnCount - 1

        Select Case FileFormat
            Case "CSV"
                SaveFileDialog.Filter = "CSV file|*.csv"
                colSeprator = ","
            Case "TXT"
                SaveFileDialog.Filter = "TXT file|*.txt"
                colSeprator = " "
        End Select
        SaveFileDialog.FilterIndex = 1
        SaveFileDialog.RestoreDirectory = True

        If SaveFileDialog.ShowDialog() = DialogResult.OK Then
            For I = 0 To rowsTotal
                For j = 0 To colsTotal
                    ' An empty cell adds nothing but still gets its separator, so columns stay
                    ' aligned.
                    If DataGridViewTable.Rows(I).Cells(j).Value Is Nothing Then
                        s = If(s IsNot Nothing, s, "")
                    Else
                        ' Commas inside values become dots so that a decimal comma cannot be read
                        ' as a column break. Example: cells "1,5" and "2" become the line "1.5,2"
                        ' in CSV and "1.5 2" in TXT.
                        s += DataGridViewTable.Rows(I).Cells(j).Value.ToString().Replace(",", ".")
                    End If
                    ' The separator goes only between columns, never after the last one.
                    If colsTotal > j Then
                        s += colSeprator
                    End If
                Next
                s += vbCrLf
            Next
            SaveOperations.SaveDataGridViewContentIntoAFile(s, SaveFileDialog.FileName)
        End If
    End Sub


    ''' <summary>
    ''' Returns a new array with destination_array's rows first and source_array's rows below them.
    ''' The column count comes from destination_array, so source_array must not have more columns.
    ''' Example: a 2 × 3 destination and a 3 × 3 source have upper bounds 1 and 2, so the result
    ''' gets upper bound 1 + 2 + 1 = 4, which is 5 rows.
    ''' </summary>
    Public Shared Function MergeArray(source_array(,) As String, destination_array(,) As String)
        'Merge the destination_array with the source_array
        'REMEMBER: result_array(,) = destination_array(,) + source_array(,)

        Dim result_array(,) As String = New String(source_array.GetUpperBound(0) + destination_array.GetUpperBound(0) + 1, destination_array.GetUpperBound(1)) {}

        For i As Integer = 0 To destination_array.GetUpperBound(0)
            For j As Integer = 0 To destination_array.GetUpperBound(1)
                result_array(i, j) = destination_array(i, j)
            Next
        Next

        For i As Integer = 0 To source_array.GetUpperBound(0)
            For j As Integer = 0 To source_array.GetUpperBound(1)
                ' Source rows are shifted down by the destination's row count, so source row 0 of
                ' the example lands in result row 2.
                result_array((destination_array.GetUpperBound(0) + 1) + i, j) = source_array(i, j)
            Next
        Next

        Return result_array
    End Function


    ''' <summary>
    ''' Checks every cell and returns the row index of a cell equal to src, or -1 when none matches.
    ''' Exit For leaves only the inner column loop, so scanning continues through later rows and the
    ''' last matching row is returned. Example: a match in rows 1 and 3 returns 3.
    ''' </summary>
    Public Shared Function IndexOf_MultidimensionArray(ByVal [array] As String(,), ByVal src As String)
        'Find a string in a two dimension string array?
        'If it exits then return its row index
        Dim row As Integer = -1

        For i As Integer = 0 To [array].GetUpperBound(0)
            For j As Integer = 0 To [array].GetUpperBound(1)
                If [array](i, j) = src Then
                    row = i
                    Exit For
                End If
            Next
        Next

        Return row
    End Function


    ''' <summary>
    ''' Returns the whole current log file as text. It creates the log folder if needed, and when
    ''' the day's file does not exist yet it first writes a header with the application name,
    ''' version and product ID.
    ''' </summary>
    Public Shared Function getLogFileContent()
        Dim ctr As String = String.Empty

        If Not Directory.Exists(log_dir) Then Directory.CreateDirectory(log_dir)

        'Check if log file is exits otherwise create it
        If Not File.Exists(log_filepath) Then
            ' The three header fields are written on a single line, with no line break between
            ' them.
            ctr &= "{" + GlobalVariables.AppName + " LOG file},"
            ctr &= "{Product version: " + GlobalVariables.AppVersion + "},"
            ctr &= "{Product ID: " + GlobalVariables.AppProductID + "},"
            saveLogFileContent(ctr)
        End If

        ctr = String.Empty
        ' The lines are rejoined below with vbNewLine after each one, including the last. This is
        ' why each event createLog appends starts on a new line.
        Dim lines As String() = System.IO.File.ReadAllLines(log_filepath)

        For i As Integer = 0 To lines.Length - 1
            ctr &= lines(i) & vbNewLine
        Next

        Return ctr
    End Function


    ''' <summary>
    ''' Replaces the log file's whole content with ct, because File.Create truncates an existing
    ''' file. Callers must pass all the text they want kept, which createLog does by prefixing the
    ''' current content. The True argument only affects GetPreamble; GetBytes returns no byte order
    ''' mark.
    ''' </summary>
    Public Shared Sub saveLogFileContent(ct As String)
        Dim encRtfData As Byte() = (New UTF8Encoding(True)).GetBytes(ct)

        ' File.Create sits outside the Try, so a failure to open the file reaches the caller. Only
        ' the write and close are covered.
        Dim f As FileStream = File.Create(log_filepath)

        Try
            f.Write(encRtfData, 0, encRtfData.Length)
            f.Close()
            f.Dispose()
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Appends one event by reading the whole file through getLogFileContent, adding the event
    ''' markup and writing everything back through saveLogFileContent. moduleName goes into the
    ''' Module element and functionName into the Function element. text is wrapped in a tag named
    ''' after eventTag, and status goes into Status. Every call rewrites the full file, so its cost
    ''' grows with the log.
    ''' </summary>
    Public Shared Sub createLog(moduleName As String, functionName As String, eventTag As String, status As String, text As String)
        'This function use for logging an important process
        'Get required information
        Dim dateInformation As String
        Dim currentFile As String
        currentFile = GlobalVariables.Filename
        ' Gives the same "yyyy-MM-dd" or "-1" value used for the file name, but read at the time
        ' of the event.
        dateInformation = getTodayDate()
        Dim log_line As String

        log_line = CType(getLogFileContent(), String)

        log_line &= "<Event>"
        log_line &= "  <DateTime>" & dateInformation.ToString & "</DateTime>"
        ' ToString is called on GlobalVariables.Filename, so it must not be Nothing when an event
        ' is logged.
        log_line &= "  <CurrentFile>" & currentFile.ToString & "</CurrentFile>"
        log_line &= "  <Module>" & moduleName.ToString & "</Module>"
        log_line &= "  <Function>" & functionName.ToString & "</Function>"
        ' eventTag is used as both the opening and the closing tag name, so it must be a single
        ' word without spaces or angle brackets for the element to stay well formed.
        log_line &= "  <" & eventTag.ToString & ">" & text.ToString & "</" & eventTag.ToString & ">"
        log_line &= "  <Status>" & status.ToString & "</Status>"
        log_line &= "</Event>"

        saveLogFileContent(log_line)
    End Sub


    ''' <summary>
    ''' Inserts column 0 of currentOpenedFileList into the combo box, then selects the entry equal
    ''' to GlobalVariables.Filename. updateOpenedFileList must have run first; the loop bound is
    ''' read outside the Try, so a Nothing list is not caught here.
    ''' </summary>
    Public Shared Sub addFileListToFileSelector(ByVal fileSelector As ComboBox)
        For i As Integer = 0 To currentOpenedFileList.GetUpperBound(0)
            Try
                ' Inserting at index i keeps the combo box in the same order as the list. A failed
                ' insert is logged and the loop carries on.
                fileSelector.Items.Insert(i, currentOpenedFileList(i, 0))
            Catch ex As Exception
                createLog("File Selector", "addFileListToFileSelector", "Add FileList to FileSelector", "Exception", ex.Message)
            End Try
        Next
        fileSelector.SelectedItem = GlobalVariables.Filename
    End Sub


    ''' <summary>
    ''' Empties the combo box; an error is written to the log rather than shown to the user.
    ''' </summary>
    Public Shared Sub removeFileListFromFileSelector(ByVal fileSelector As ComboBox)
        'If MultiSDI mode turn off then I use this sub to reset item list of file selector
        Try
            fileSelector.Items.Clear()
        Catch ex As Exception
            createLog("File Selector", "removeFileListToFileSelector", "Remove FileList to FileSelector", "Exception", ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds currentOpenedFileList from the grid's first two columns so that list row i matches
    ''' grid row i. getOpenedFileListIndexFromFileSelector relies on this match. An empty grid gives
    ''' an array with no rows, and a cell whose Value is Nothing makes ToString throw.
    ''' </summary>
    Public Shared Sub updateOpenedFileList(ByVal dt As DataGridView)
        'When I load/sort files in the datadgridview table then
        'I need to update the opened file list that they index became same.
        ReDim currentOpenedFileList(dt.RowCount - 1, 1)
        For i As Integer = 0 To dt.RowCount - 1
            currentOpenedFileList(i, 0) = dt.Rows(i).Cells(0).Value.ToString
            currentOpenedFileList(i, 1) = dt.Rows(i).Cells(1).Value.ToString
        Next
    End Sub


    Public Shared Sub updateLoadedFileIndex(ByVal index As Integer)
        currentLoadedFileIndex = index
    End Sub


    ''' <summary>
    ''' Maps the combo box selection back to a row of currentOpenedFileList by comparing names,
    ''' because the combo box index can differ from the list order. Returns the first matching row
    ''' as an Int16, or -1 after a message box when no row matches.
    ''' </summary>
    Public Shared Function getOpenedFileListIndexFromFileSelector(ByVal fileSelector As ComboBox)
        Dim currentSelectedFile As String
        Dim currentSelectedFileIndex As Int16 = -1

        'Get the currentSelectedFileIndex from filedatatable because the selected index
        'which comes from the combobox mybe different.
        currentSelectedFile = CType(fileSelector.SelectedItem, String)
        For i As Int16 = 0 To currentOpenedFileList.GetUpperBound(0)
            If currentSelectedFile = currentOpenedFileList(i, 0) Then
                currentSelectedFileIndex = i
                Exit For
            End If
        Next
        If currentSelectedFileIndex = -1 Then
            MsgBox("The selected file does not exist.", MsgBoxStyle.OkOnly)
        End If
        Return currentSelectedFileIndex
    End Function

    ''' <summary>
    ''' Row editing helpers for grids with at least two columns. Each saves the current cell
    ''' position, switches to full-row selection where rows must be picked, and restores single-cell
    ''' selection afterwards.
    ''' </summary>
    Public Class DataTableEvents

        ''' <summary>
        ''' Appends a row and sets its first two cells to "", so they hold empty strings rather than
        ''' Nothing.
        ''' </summary>
        Public Shared Sub AddNewRow(source_DGV As DataGridView)
            'Add new emtpy row to the end of the table
            source_DGV.Rows.Add()
            source_DGV.Rows(source_DGV.RowCount - 1).Cells(0).Value = ""
            source_DGV.Rows(source_DGV.RowCount - 1).Cells(1).Value = ""

        End Sub

        ''' <summary>
        ''' Removes the row of the current cell and selects the same column in the row that takes
        ''' its place. If the last row was removed, the row above is selected instead. Example: with
        ''' 5 rows and row 4 current, RowCount drops to 4; since 4 &gt; 3, row 3 gets the selection.
        ''' With no rows, a message box is shown instead.
        ''' </summary>
        Public Shared Sub DeleteRow(source_DGV As DataGridView)
            '(Delete) delete selected row.
            Dim row As Integer = 0
            Dim col As Integer = 0

            If source_DGV.RowCount > 0 Then
                row = source_DGV.CurrentCell.RowIndex
                col = source_DGV.CurrentCell.ColumnIndex
                ' Full-row mode makes the Selected flag below add the row to SelectedRows.
                source_DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect

                source_DGV.Rows(row).Selected = True
                For Each r In source_DGV.SelectedRows
                    source_DGV.Rows.RemoveAt(r.index)
                Next

                ' Cell mode is restored before reselecting, so only one cell ends up marked.
                source_DGV.SelectionMode = DataGridViewSelectionMode.CellSelect
                If row > source_DGV.RowCount - 1 Then
                    If source_DGV.RowCount > 0 Then
                        source_DGV.Rows(row - 1).Cells(col).Selected = True
                    End If
                Else
                    source_DGV.Rows(row).Cells(col).Selected = True
                End If
            Else
                MsgBox("There is no more row in the table.", MsgBoxStyle.OkOnly)
            End If

        End Sub

        ''' <summary>
        ''' Moves the current row one place: vector 1 moves it down, -1 moves it up, and any other
        ''' value does nothing. Example: with 5 rows and row 2 current, moving down removes the row,
        ''' leaving 4, reinserts it at index 3 and makes column col of row 3 current. The last row
        ''' cannot move down and the first cannot move up.
        ''' </summary>
        Public Shared Sub MoveRow(source_DGV As DataGridView, vector As Integer)
            'Move selected row up/down
            'Remove row (Down / UP key) - move selected row down.

            If Not source_DGV.SelectedCells.Count = 0 Then
                Dim row As Integer = source_DGV.CurrentCell.RowIndex
                Dim col As Integer = source_DGV.CurrentCell.ColumnIndex
                ' The same DataGridViewRow object is removed and reinserted, so its cell values
                ' travel with it.
                Dim r As DataGridViewRow = source_DGV.CurrentRow

                Select Case vector
                    Case 1
                        If Not row >= source_DGV.RowCount - 1 Then
                            source_DGV.Rows.Remove(r)
                            source_DGV.Rows.Insert(row + vector, r)

                            'REMARK:
                            'You could also choose the item and press CTRL + F5 but I could not make it work, so here is my solution

                            '****Update selection, or the row is not selected
                            source_DGV.CurrentCell = source_DGV.Item(col, row + 1)
                        End If

                    Case -1
                        If Not row <= 0 Then
                            source_DGV.Rows.Remove(r)
                            source_DGV.Rows.Insert(row + vector, r)

                            'REMARK:
                            'You could also choose the item and press CTRL + F5 but I could not make it work, so here is my solution

                            '****Update selection, or the row is not selected
                            source_DGV.CurrentCell = source_DGV.Item(col, row - 1)
                        End If

                End Select

            End If


        End Sub


        ''' <summary>
        ''' Moves the selected rows of source_DGV to the end of destination_DGV, carrying only their
        ''' first two cells as strings. Afterwards cell selection is restored in both grids at the
        ''' positions saved before the move.
        ''' </summary>
        Public Shared Sub MoveData(source_DGV As DataGridView, destination_DGV As DataGridView)
            ' moving data from one DGV to another

            Dim row_source As Integer = 0
            Dim col_source As Integer = 0
            Dim row_destination As Integer = 0
            Dim col_destination As Integer = 0

            If source_DGV.RowCount > 0 Then
                row_source = source_DGV.CurrentCell.RowIndex
                col_source = source_DGV.CurrentCell.ColumnIndex
                source_DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                source_DGV.Rows(row_source).Selected = True
            End If
            If destination_DGV.RowCount > 0 Then
                row_destination = destination_DGV.CurrentCell.RowIndex
                col_destination = destination_DGV.CurrentCell.ColumnIndex
                destination_DGV.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                ' Selecting a destination row does not change where new rows go, because Rows.Add
                ' appends at the end.
                destination_DGV.Rows(row_destination).Selected = True
            End If

            For Each r In source_DGV.SelectedRows
                Dim selRowCells As DataGridViewCellCollection = r.cells
                Dim row As String() = New String() {CStr(selRowCells(0).Value), CStr(selRowCells(1).Value)}
                ' Rows.Add with a String array fills the new row's cells in column order.
                destination_DGV.Rows.Add(row)
                source_DGV.Rows.RemoveAt(r.index)
            Next

            'If the original table is empty then there is noone selected rows
            'so no need to use set selectionmode to FullRow.

            source_DGV.SelectionMode = DataGridViewSelectionMode.CellSelect
            destination_DGV.SelectionMode = DataGridViewSelectionMode.CellSelect
            If source_DGV.RowCount > 0 Then
                source_DGV.Rows(Math.Min(row_source, source_DGV.RowCount - 1)).Cells(col_source).Selected = True
            End If
            If destination_DGV.RowCount > 0 Then
                destination_DGV.Rows(row_destination).Cells(col_destination).Selected = True
            End If


        End Sub

    End Class


    ''' <summary>
    ''' Loads an image file as the control's BackgroundImage and disposes the image it replaces,
    ''' as the window chrome does on every maximise-button swap.
    ''' </summary>
    Public Shared Sub replaceBackgroundImage(target As Control, path As String)
        Dim oldImage As Image = target.BackgroundImage
        target.BackgroundImage = Image.FromFile(path)
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Colour conversions; convertHexToRGB and convertRGBtoHex form the pair that StringOperations
    ''' uses to store colours as text.
    ''' </summary>
    Public Class ColorOperations

        ''' <summary>
        ''' Paints a linear gradient from color1 to color2, at an angle given in degrees, over the
        ''' client rectangle of a bitmap the size of p. The bitmap becomes p's BackgroundImage and
        ''' stays with the control, so it is not disposed here. Because the bitmap has a
        ''' fixed size, a resized control needs another call.
        ''' </summary>
        Public Shared Sub drawLinearGradientBg(ByRef p As Control, color1 As Color, color2 As Color, angle As Single)
            Dim B As New Bitmap(p.Width, p.Height)
            Dim g As Graphics = Graphics.FromImage(B)

            Using brush As New System.Drawing.Drawing2D.LinearGradientBrush(p.ClientRectangle, color1, color2, angle)
                g.FillRectangle(brush, p.ClientRectangle)
            End Using


            p.BackgroundImage = B
            g.Dispose()
        End Sub

        ''' <summary>
        ''' Accepts input with or without "#" in three forms: 8 digits AARRGGBB, 6 digits RRGGBB
        ''' with alpha 255, and 3 digits RGB with each digit doubled. Any other length returns
        ''' opaque black, and non-hex characters make Integer.Parse throw. Example: "#80FF0000"
        ''' gives A 128, R 255, G 0, B 0, and "F0A" gives R 255, G 0, B 170.
        ''' </summary>
        Public Shared Function convertHexToRGB(hexColor As String) As Color
            'Convert Hex to RGB or ARGB
            If hexColor.IndexOf("#"C) <> -1 Then
                ' Replace removes every "#" in the string, not only a leading one.
                hexColor = hexColor.Replace("#", "")
            End If

            Dim _a As Integer = 255
            Dim _r As Integer = 0
            Dim _g As Integer = 0
            Dim _b As Integer = 0

            If hexColor.Length = 8 Then
                _a = Integer.Parse(hexColor.Substring(0, 2), System.Globalization.NumberStyles.AllowHexSpecifier)
                _r = Integer.Parse(hexColor.Substring(2, 2), System.Globalization.NumberStyles.AllowHexSpecifier)
                _g = Integer.Parse(hexColor.Substring(4, 2), System.Globalization.NumberStyles.AllowHexSpecifier)
                _b = Integer.Parse(hexColor.Substring(6, 2), System.Globalization.NumberStyles.AllowHexSpecifier)
            ElseIf hexColor.Length = 6 Then
                _r = Integer.Parse(hexColor.Substring(0, 2), System.Globalization.NumberStyles.AllowHexSpecifier)
                _g = Integer.Parse(hexColor.Substring(2, 2), System.Globalization.NumberStyles.AllowHexSpecifier)
                _b = Integer.Parse(hexColor.Substring(4, 2), System.Globalization.NumberStyles.AllowHexSpecifier)
            ElseIf hexColor.Length = 3 Then
                _r = Integer.Parse(hexColor.Chars(0).ToString & hexColor.Chars(0).ToString, System.Globalization.NumberStyles.AllowHexSpecifier)
                _g = Integer.Parse(hexColor.Chars(1).ToString & hexColor.Chars(1).ToString, System.Globalization.NumberStyles.AllowHexSpecifier)
                _b = Integer.Parse(hexColor.Chars(2).ToString & hexColor.Chars(2).ToString, System.Globalization.NumberStyles.AllowHexSpecifier)
            End If

            Return Color.FromArgb(_a, _r, _g, _b)
        End Function

        ''' <summary>
        ''' Always produces the uppercase 8-digit "#AARRGGBB" form, which convertHexToRGB reads back
        ''' through its 8-digit branch. Example: opaque pure red gives "#FFFF0000".
        ''' </summary>
        Public Shared Function convertRGBtoHex(rgb As Color) As String
            'Convert RGB to Hex
            Dim _a As String = rgb.A.ToString("X2")
            Dim _r As String = rgb.R.ToString("X2")
            Dim _g As String = rgb.G.ToString("X2")
            Dim _b As String = rgb.B.ToString("X2")
            Return "#" + _a + _r + _g + _b
        End Function

    End Class


    Public Class NumberOperations
        ''' <summary>
        ''' Convert a 10 base integer number into 16 base (HEX) number
        ''' </summary>
        ''' <param name="dec">Integer number which will convert</param>
        ''' <returns>Return the value as String</returns>
        ''' <remarks></remarks>
        Public Shared Function DecToHex(ByVal dec As Integer) As String
            Dim i As Integer
            Dim h_nr As String = String.Empty

            ' Zero and negative input both return "00", while positive input gets no padding, so
            ' 10 returns "A".
            If dec <= 0 Then
                Return "00"
            End If

            i = dec

            ' Repeated division by 16 yields the digits from lowest to highest, so each one is
            ' inserted at the front. Remainders 0 to 9 plus 48 give characters '0' to '9', and 10
            ' to 15 plus 55 give 'A' to 'F'. Example: 255 mod 16 = 15 gives 'F', and 255 \ 16 = 15
            ' gives another 'F', so the result is "FF".
            Do While dec > 0
                i = dec Mod 16
                If i < 10 Then
                    h_nr = h_nr.Insert(0, Convert.ToChar(i + 48).ToString)
                Else
                    h_nr = h_nr.Insert(0, Convert.ToChar(i + 55).ToString)
                End If
                dec = dec \ 16
            Loop

            Return h_nr
        End Function
        
    End Class


    Public Class StringOperations

        ''' <summary>
        ''' Shared by every getRandomString call, with a default of 10; changing it through
        ''' Set_RandonStringLenght affects all callers.
        ''' </summary>
        Private Shared _RandonStringLenght As Integer = 10

        Public Shared Property Set_RandonStringLenght As Integer
            Get
                Return _RandonStringLenght
            End Get
            Set(value As Integer)
                _RandonStringLenght = value
            End Set
        End Property

    
        ''' <summary>
        ''' Builds a string of Set_RandonStringLenght characters, each picked from ch by a new
        ''' Random created on every call.
        ''' </summary>
        Public Shared Function getRandomString()
            '(getRandomString) Returns a random string. 
            'The string can contains number and ASCII characters

            Dim builder As StringBuilder = New StringBuilder()
            ' In .NET Framework, a Random created without a seed is seeded from the system tick
            ' count. The 50 ms pause before returning keeps back-to-back calls from starting with
            ' the same seed.
            Dim random As Random = New Random()
            Dim ch As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxy0123456789"
            For i As Integer = 1 To Set_RandonStringLenght
                ' The upper bound of Next is exclusive, so c runs from 0 to ch.Length - 2.
                Dim c As Integer = random.[Next](0, ch.Length - 1)
                builder.Append(ch.Substring(c, 1))
            Next
            Threading.Thread.Sleep(50)
            Return builder.ToString
        End Function

        ''' <summary>
        ''' Parses text such as "['a','b','c']" into {"a", "b", "c"} by splitting on commas and
        ''' dropping empty parts. In each part, "[", "]" and quotes become spaces and the result is
        ''' trimmed. Trace for "['a'": "[" becomes a space and trimming leaves "'a'", then the
        ''' quotes become spaces and trimming leaves "a". Inner spaces survive, but a value
        ''' containing a comma is split in two.
        ''' </summary>
        Public Shared Function getValuesArrayFromMySettingsString(settingsString As String)
            ''' <summary>
            ''' This Function reads instructions from string variable <paramref name="settingsString"/> and 
            ''' clear the Chars in the multidimension arrays and create an new arrays in it.
            ''' </summary>
            ''' <example> <code>
            ''' - Initialize multi-dimenstion arrays
            '''    settings = ['ParameterName1','ParameterName2','ParameterName3']
            ''' - To get String Array full with items from String: Settings use this functions like below:
            ''' settings = StringOperations.getValuesArrayFromMySettingsString(settings)
            ''' </code></example>
            Dim delimiterChars As Char() = {","c}
            Dim settingsElements() As String = settingsString.Split(delimiterChars, StringSplitOptions.RemoveEmptyEntries)


            For i As Integer = 0 To settingsElements.Length - 1
                settingsElements(i) = replaceCharsFromString(settingsElements(i), New String() {"[", "]", "'"}, New String() {" "})
            Next
            Return settingsElements
        End Function

        ''' <summary>
        ''' Reverses getValuesArrayFromMySettingsString: wraps each value in single quotes, joins
        ''' them with commas and encloses the whole in brackets. Example: {"x", "y"} gives
        ''' "['x','y']", and an empty array gives "[]". Values that contain commas, brackets or
        ''' quotes do not come back intact when parsed again.
        ''' </summary>
        Public Shared Function setMySettingsStringFromValuesArray(ByVal array As String()) As String
            ''' <summary>
            ''' This Function reads from settings arrays and create an instuctions 
            ''' for string variable <paramref name="array"/>.
            ''' </summary>
            ''' <example> <code>
            ''' - Initialize multi-dimenstion arrays
            '''    settingsArray = ['ParameterName1','ParameterName2','ParameterName3']
            ''' - To get String with instructions from String Array:
            '''    settings = StringOperations.setMySettingsStringFromValuesArray(settingsArray)
            ''' </code></example>

            Dim settingsTxt As String = "["

            For i As Integer = 0 To array.Length - 1
                settingsTxt &= "'" & array(i) & "'"
                If i < array.Length - 1 Then
                    settingsTxt &= ","
                End If
            Next

            settingsTxt &= "]"

            Return settingsTxt

        End Function

        ''' <summary>
        ''' Replaces each string in oldCharArray, in order, with a single character and trims the
        ''' result after every step. With one entry in newCharArray, that character is used for
        ''' every replacement. With more entries, entry i pairs with oldCharArray(i), so
        ''' newCharArray must then be at least as long. newCharArray must not be empty, and because
        ''' newChar is a Char, only the first character of each entry is used.
        ''' </summary>
        Public Shared Function replaceCharsFromString(ByVal text As String, ByVal oldCharArray As String(), ByVal newCharArray As String()) As String
            'This function delete all chars which reads from ignoreChars from text and replace by newChars
            Dim newChar As Char = newCharArray(0)
            Dim result As String = text

            For i As Integer = 0 To oldCharArray.Length - 1
                If newCharArray.Length > 1 Then
                    newChar = newCharArray(i)
                End If
                result = result.Replace(oldCharArray(i), newChar).Trim
            Next
            Return result
        End Function

        ''' <summary>
        ''' Dispatches on the exact text "Double()" or "Color()" and returns the matching array as
        ''' Object. Any other text returns an empty string, so callers must cast the result to the
        ''' type they expect.
        ''' </summary>
        Public Shared Function convertStringArrayTo(stringArray As String(), parseTo As String)
            'These function convert an String array to selected array (Double(), Color())
            Select Case parseTo
                Case "Double()"
                    Return stringArrayToDoubleArray(stringArray)
                Case "Color()"
                    Return stringArrayToColorArray(stringArray)
                Case Else
                    Return ""
            End Select
        End Function


        ''' <summary>
        ''' Val reads a leading number with "." as the decimal point in any culture, ignores spaces
        ''' and stops at the first character it cannot use. So "1.5abc" gives 1.5 and "abc" gives 0.
        ''' CStr and Double.Parse then both use the current culture, so the decimal separator
        ''' matches in both steps.
        ''' </summary>
        Public Shared Function stringArrayToDoubleArray(stringArray As String())
            'This function convert a String Array into Double Array
            Dim doubleArray(stringArray.Length - 1) As Double

            For i As Integer = 0 To stringArray.Length - 1
                doubleArray(i) = Double.Parse(CStr(Val(stringArray(i))))
            Next

            Return doubleArray
        End Function

        ''' <summary>
        ''' ToString uses the current culture, so commas are turned into dots to let Val in
        ''' stringArrayToDoubleArray read the text back. Example: 1.5 under a decimal-comma culture
        ''' is "1,5" and becomes "1.5".
        ''' </summary>
        Public Shared Function convertDoubleArrayToStringArray(doubleArray As Double()) As String()
            'This function convert a Double Array into String Array
            Dim stringArray(doubleArray.Length - 1) As String

            For i As Integer = 0 To doubleArray.Length - 1
                stringArray(i) = doubleArray(i).ToString().Replace(",", ".")
            Next

            Return stringArray

        End Function


        ''' <summary>
        ''' Each entry goes through convertHexToRGB, so entries must use one of the forms that
        ''' method accepts.
        ''' </summary>
        Public Shared Function stringArrayToColorArray(stringArray As String())
            'This function convert a String Array into Color Array
            Dim colorArray(stringArray.Length - 1) As Color

            For i As Integer = 0 To stringArray.Length - 1
                colorArray(i) = ColorOperations.convertHexToRGB(stringArray(i))
            Next

            Return colorArray
        End Function

        ''' <summary>
        ''' Each colour is written as "#AARRGGBB", the form stringArrayToColorArray reads back.
        ''' </summary>
        Public Shared Function convertColorArrayToStringArray(colorArray As Color()) As String()
            'This function convert a Color Array into String Array
            Dim stringArray(colorArray.Length - 1) As String

            For i As Integer = 0 To colorArray.Length - 1
                stringArray(i) = ColorOperations.convertRGBtoHex(colorArray(i))
            Next

            Return stringArray
        End Function



    End Class


    Public Class ArrayOperations
        ''' <summary>
        ''' These Function need to perform a lot of tasks with arrays  
        ''' </summary>

        Public Shared Function isArrayContainElements(Of T)(array As T(), ByVal element_array As T())
            '(isArraysContainSameElements) Check if an array have all an element of other array?

            Dim isContain As Boolean = True

            ' Returns True when every element of element_array occurs somewhere in array, stopping
            ' at the first one missing. Counts are not compared, so {1} contains {1, 1}, and an
            ' empty element_array gives True.
            For i As Integer = 0 To element_array.Length - 1
                If Not array.Contains(element_array(i)) Then
                    isContain = False
                    Exit For
                End If
            Next

            Return isContain
        End Function

        'New method to add a new element to the end of an existing array
        Public Function addElementToArray(Of T)(ByVal arr As T(), ByVal element As T)
            ' All you have to do is to resize your array to 1 element bigger
            ' and set the new element into the last position.
            Array.Resize(arr, arr.Length + 1)
            ' Array.Resize puts a new, longer array into arr. Since arr is passed ByVal, the
            ' caller's variable still refers to the old array, and the new one is reachable only
            ' through the return value. Example: {1, 2} with 3 returns {1, 2, 3}.
            arr(arr.Length - 1) = element
            Return arr
        End Function
        'Overloading method that adds an item (array) to the end of an 2 dimension array of type T
        Public Function addElementToArray(Of T)(ByVal arr As T(,), ByVal element As T())

            Dim result As T(,) = New T(-1, -1) {}

            ' A one-row arr whose first cell is Nothing counts as empty, and the result is then a
            ' single row holding element; otherwise element is appended as a new last row. The
            ' column count comes from element.Length, so arr must not have more columns. And
            ' evaluates arr(0, 0) in every case, so arr needs at least one cell.
            Dim upperb_0_arr As Integer = arr.GetUpperBound(0)
            Dim upperb_1_new As Integer = element.Length - 1

            ' If arr is empty, it does not inhibit change it
            If upperb_0_arr = 0 And arr(0, 0) Is Nothing Then
                upperb_0_arr = 0

                ' All you have to do is to resize your array to 1 element bigger
                ' and set the new element into the last position.
                ReDim result(upperb_0_arr, upperb_1_new)

                For j As Integer = 0 To element.Length - 1
                    result(0, j) = element(j)
                Next
            Else
                ' Example: a 2 × 3 arr and a 3-element element give a 3 × 3 result with element in
                ' row 2.
                ReDim result(upperb_0_arr + 1, upperb_1_new)

                For i As Integer = 0 To arr.GetUpperBound(0)
                    For j As Integer = 0 To arr.GetUpperBound(1)
                        result(i, j) = arr(i, j)
                    Next
                Next


                For j As Integer = 0 To element.Length - 1
                    result(result.GetUpperBound(0), j) = element(j)
                Next
            End If


            Return result
        End Function

        ''' <summary>
        ''' Returns a copy one element shorter that leaves out the element at index. Example: {"a",
        ''' "b", "c"} with index 1 gives {"a", "c"}. index must lie within the array; otherwise
        ''' nothing is skipped and the copy overruns result.
        ''' </summary>
        Public Function removeElementFromArray(ByVal [array] As String(), ByVal index As Integer)
            'Remove an item from string array

            Dim arrayUpperBound As Integer = [array].GetUpperBound(0)
            Dim newArrayUpperBound As Integer = arrayUpperBound - 1
            Dim result As String() = New String(newArrayUpperBound) {}
            Dim counter As Integer = 0

            For i As Integer = 0 To arrayUpperBound
                If i = index Then Continue For
                result(counter) = [array](i)
                counter += 1
            Next

            Return result
        End Function


        ''' <summary>
        ''' Works the same way for rows of a 2D array: row index is dropped, and counter advances
        ''' only after a kept row, so the remaining rows move up. Example: rows r0, r1, r2 with
        ''' index 0 give r1, r2. index must again lie within the array.
        ''' </summary>
        Public Function removeElementFromArray(ByVal [array] As String(,), ByVal index As Integer)
            'Remove row from 2 dimension string array

            Dim arrayUpperBound_0 As Integer = [array].GetUpperBound(0)
            Dim arrayUpperBound_1 As Integer = [array].GetUpperBound(1)
            Dim newArrayUpperBound As Integer = arrayUpperBound_0 - 1
            Dim result(newArrayUpperBound, arrayUpperBound_1) As String
            Dim counter As Integer = 0

            For i As Integer = 0 To arrayUpperBound_0
                For j As Integer = 0 To arrayUpperBound_1
                    If i = index Then Continue For
                    result(counter, j) = [array](i, j)
                Next
                If i = index Then Continue For
                counter += 1
            Next

            Return result
        End Function


        ''' <summary>
        ''' Sorts both arrays in place, so the caller's arrays come back reordered, then compares
        ''' lengths and elements pairwise. Example: {3, 1, 2} and {2, 3, 1} both sort to {1, 2, 3}
        ''' and give True, while {1, 1, 2} and {1, 2, 2} give False.
        ''' </summary>
        Public Function isArraysContainSameElements(arr1 As Double(), arr2 As Double()) As Object
            '(isArraysContainSameElements) Check if the two arrays containes the same elements?
            Dim n As Integer = arr1.Length - 1
            Dim m As Integer = arr2.Length - 1
            Array.Sort(arr1)
            Array.Sort(arr2)

            If Not n = m Then
                Return False
            Else

                For i As Integer = 0 To arr1.Length - 1
                    If Not arr1(i) = arr2(i) Then
                        Return False
                    End If
                Next

                Return True
            End If
        End Function

    End Class


    ''' <summary>
    ''' Shows a status message in a Label. For indicators other than Status.inprocess, it fades the
    ''' message out: after 2000 ms, two 5 ms timers lower the background alpha and raise the text
    ''' grey level by 3 per tick. Set MessagePanelName, Message and MessageIndicator before calling
    ''' Show.
    ''' </summary>
    Public Class Control_MessagePanel
        Public Enum MessageType
            Info = 0
            Success = 1
            Failed = -1
        End Enum

        ''' <summary>
        ''' This object handle the messagepanel's behaviors
        ''' </summary>
        ''' <remarks></remarks>
        Private _Message As String = ""

        ''' <summary>
        ''' Declared WithEvents so that the Handles clauses follow whichever Timer the field holds.
        ''' Assigning a new Timer moves the Tick handler to it.
        ''' </summary>
        Private WithEvents Information_Timer As New System.Windows.Forms.Timer
        Private WithEvents BackGroundColor_Timer As New System.Windows.Forms.Timer
        Private WithEvents ForeColor_Timer As New System.Windows.Forms.Timer

        Private PositiveMessage_BackgroundColor As Color = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(104, Byte), Integer))
        Private NegativeMessage_BackgroundColor As Color = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(83, Byte), Integer))
        Private bgColorOfProcessingMessage As Color = ColorOperations.convertHexToRGB("#72C4FC")
        ''' <summary>
        ''' Keeps the negative colour until MessageIndicator picks another.
        ''' </summary>
        Private _Message_BackgroundColor As Color = NegativeMessage_BackgroundColor

        ''' <summary>
        ''' Alpha of the label background: 255 is opaque, and the fade counts it down to 0.
        ''' </summary>
        Private _BackGroundColor_Transparency As Integer = 255
        ''' <summary>
        ''' Used as the red, green and blue value of the text colour, so 0 is black and the fade
        ''' raises it to 240.
        ''' </summary>
        Private _ForeColor_Transparency As Integer = 0
        Private _MessageIndicator As Integer = -1
        Private _MessagePanelName As Label


        Public Property Message() As String
            Get
                Return _Message
            End Get
            Set(ByVal value As String)
                _Message = value
            End Set
        End Property

        ''' <summary>
        ''' Setting the indicator also chooses the background colour. Values other than
        ''' Status.inprocess, positive and negative keep the previous colour.
        ''' </summary>
        Public Property MessageIndicator() As Integer
            Get
                Return _MessageIndicator
            End Get
            Set(ByVal value As Integer)
                _MessageIndicator = value
                If value = Status.inprocess Then
                    _Message_BackgroundColor = bgColorOfProcessingMessage
                End If
                If value = Status.positive Then
                    _Message_BackgroundColor = PositiveMessage_BackgroundColor
                End If
                If value = Status.negative Then
                    _Message_BackgroundColor = NegativeMessage_BackgroundColor
                End If
            End Set
        End Property

        Private ReadOnly Property Message_IndicatorColor() As Color
            Get
                Return _Message_BackgroundColor
            End Get
        End Property

        Private Property BackGroundColor_Transparency() As Integer
            Get
                Return _BackGroundColor_Transparency
            End Get
            Set(ByVal value As Integer)
                _BackGroundColor_Transparency = value
            End Set
        End Property

        Private Property ForeColor_Transparency() As Integer
            Get
                Return _ForeColor_Transparency
            End Get
            Set(ByVal value As Integer)
                _ForeColor_Transparency = value
            End Set
        End Property

        ''' <summary>
        ''' The label that Show and the timer handlers draw on; it must be set before Show.
        ''' </summary>
        Public Property MessagePanelName As Label
            Get
                Return _MessagePanelName
            End Get
            Set(ByVal value As Label)
                _MessagePanelName = value
            End Set
        End Property

        ''' <summary>
        ''' Applies the text and colours with the current transparency values and repaints the label
        ''' at once. For every indicator except Status.inprocess, it starts the 2000 ms timer that
        ''' leads into the fade.
        ''' </summary>
        Public Sub Show()
            Me.MessagePanelName.Visible = True
            Me.MessagePanelName.Text = Me.Message
            Me.MessagePanelName.BackColor = Color.FromArgb(Me.BackGroundColor_Transparency, Me.Message_IndicatorColor)
            Me.MessagePanelName.ForeColor = Color.FromArgb(Me.ForeColor_Transparency, Me.ForeColor_Transparency, Me.ForeColor_Transparency)

            Me.MessagePanelName.Visible = True
            ' Refresh paints the label immediately, so the message appears even if the caller
            ' keeps the UI thread busy afterwards.
            Me.MessagePanelName.Refresh()
            If (Not Me.MessageIndicator = Status.inprocess) Then
                Me.Information_Timer = New Timer()
                Me.Information_Timer.Enabled = True
                Me.Information_Timer.Interval = 2000
                Me.Information_Timer.Start()
            End If
        End Sub

        ''' <summary>
        ''' Only hides the label; fade timers that are already running keep ticking.
        ''' </summary>
        Public Sub Hide()
            Me.MessagePanelName.Visible = False
        End Sub


        ''' <summary>
        ''' Runs once per Show: it stops its own timer and starts the two fade timers together.
        ''' </summary>
        Private Sub Information_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Information_Timer.Tick

            Me.BackGroundColor_Timer = New Timer()
            Me.BackGroundColor_Timer.Enabled = True
            Me.BackGroundColor_Timer.Interval = 5

            Me.ForeColor_Timer = New Timer()
            Me.ForeColor_Timer.Enabled = True
            Me.ForeColor_Timer.Interval = 5


            Me.Information_Timer.Stop()
            Me.BackGroundColor_Timer.Start()
            Me.ForeColor_Timer.Start()

        End Sub

        ''' <summary>
        ''' Each tick lowers alpha by 3. From 255 it reaches 0 after 85 ticks, and the 86th tick
        ''' gives -3, which takes the Else branch, hides the label and resets alpha to 255 for the
        ''' next Show. Windows Forms timers cannot tick faster than the system timer resolution, so
        ''' the fade lasts longer than 86 × 5 ms.
        ''' </summary>
        Private Sub BackGroundColor_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackGroundColor_Timer.Tick

            Me.BackGroundColor_Transparency = Me.BackGroundColor_Transparency - 3
            If (Not (Me.BackGroundColor_Transparency < 0)) Then
                Me.MessagePanelName.BackColor = Color.FromArgb(Me.BackGroundColor_Transparency, Me.Message_IndicatorColor)
            Else
                ' Color.FromArgb requires alpha in the range 0 to 255, so 0 is used here instead
                ' of the negative value.
                Me.MessagePanelName.BackColor = Color.FromArgb(0, Me.Message_IndicatorColor)
                Me.BackGroundColor_Timer.Stop()
                Me.MessagePanelName.Visible = False
                Me.BackGroundColor_Transparency = 255
            End If

        End Sub

        ''' <summary>
        ''' Each tick raises the grey level by 3. From 0 it reaches 240 on the 80th tick, which
        ''' takes the Else branch, fixes the colour at 240 and resets the level to 0. This fade
        ''' therefore ends before the background fade, which needs 86 ticks.
        ''' </summary>
        Private Sub ForeColor_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForeColor_Timer.Tick

            Me.ForeColor_Transparency = Me.ForeColor_Transparency + 3
            If (Not (Me.ForeColor_Transparency >= CType(CType(240, Byte), Integer))) Then
                Me.MessagePanelName.ForeColor = Color.FromArgb(Me.ForeColor_Transparency, Me.ForeColor_Transparency, Me.ForeColor_Transparency)
            Else
                Me.MessagePanelName.ForeColor = Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
                Me.ForeColor_Timer.Stop()
                Me.ForeColor_Transparency = 0

            End If

        End Sub

    End Class

End Class

Public Enum Status
    inprocess = 0
    positive = 1
    negative = -1
End Enum
