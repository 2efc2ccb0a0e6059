Imports System.IO
Imports System.Windows.Forms

Public Class DefaultFunctions

    ''' <summary>
    ''' Builds the text cell by cell, adding each cell's value and then the delimiter chosen by
    ''' ExportType: "csv" adds a comma, "txt" adds a space, and any other value adds nothing. Both
    ''' loops start at 0, and the grid's new-row placeholder is not exported.
    ''' </summary>
    Public Shared Function GetExportedDataTableInString(DataGridView_Table As DataGridView, ExportType As String)
        Dim Content As String = ""
        For x As Integer = 0 To DataGridView_Table.Rows.Count - 1
            If DataGridView_Table.Rows(x).IsNewRow Then Continue For
            For y As Integer = 0 To DataGridView_Table.Columns.Count - 1
                ' Every cell gets a delimiter after it, the last one in the row included, so a csv
                ' row with cells a and b becomes "a,b," and then a line break.
                Content = Content & DataGridView_Table.Rows(x).Cells(y).Value.ToString
                Select Case ExportType
                    Case "csv"
                        Content = Content & ","
                    Case "txt"
                        Content = Content & " "
                End Select
            Next
            Content = Content & vbNewLine
        Next
        Return Content
    End Function

    Public Shared Sub WriteContentToFile(FileContent As String, FilePath As String, FileType As String)
        ' GetBytes returns only the encoded text; the byte-order mark that the constructor flag
        ' enables is not written here.
        Dim ByteString = New System.Text.UTF8Encoding(True).GetBytes(FileContent)
        ' File.Create makes or empties the file before FileType is checked.
        Dim objwriter As FileStream = File.Create(FilePath)

        Select Case FileType
            Case "csv"
                ' If Write or Close fails, the error text is shown in a message box and the
                ' exception does not reach the caller.
                Try
                    objwriter.Write(ByteString, 0, ByteString.Length)
                    objwriter.Close()
                    MsgBox("Succesfully export.")
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    objwriter.Dispose()
                End Try

            Case "txt"
                Try
                    objwriter.Write(ByteString, 0, ByteString.Length)
                    objwriter.Close()
                    MsgBox("Succesfully export.")
                Catch ex As Exception
                    MsgBox(ex.Message)
                Finally
                    objwriter.Dispose()
                End Try
        End Select
    End Sub


End Class
