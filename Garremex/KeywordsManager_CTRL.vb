''' <summary>
''' Holds the keyword grid and reports the outcome of each public action through EventMessageText
''' and EventMessageIndicator, which the caller reads after calling Save_BTN, SaveAs_BTN or
''' Restore_BTN.
''' </summary>
Public Class KeywordsManager_CTRL
    Private ReadOnly GlobalLanguage As New libcore.GlobalLanguage
    Public EventMessageText As String = "Message is missing."
    ''' <summary>
    ''' Zero until an action runs, then 1 after success or -1 after a caught exception;
    ''' EventMessageText is set alongside it.
    ''' </summary>
    Public EventMessageIndicator As Short = 0

    Private Sub KeywordsManager_CTRL_Load(sender As Object,
                                          e As EventArgs) Handles MyBase.Load

        Load_KeywordsManager_DataTable_Parameters()
    End Sub

    Private Sub Load_KeywordsManager_DataTable_Parameters()
        ' Clearing first means a reload after a restore replaces the rows instead of appending to
        ' them.
        KeywordsDataTable.Rows.Clear()
        SetKeywordsDataTable_Style()

        ' The upper bound of the first dimension is the last row index, so an array with three
        ' keyword rows gives n = 2 and the loop fills grid rows 0, 1 and 2.
        Dim n As Integer =
            libcore.GlobalVariables.KeywordsManager_DefaultKeywords.GetUpperBound(0)

        For row = 0 To n Step 1
            ' Grid row indexes match array row indexes because the grid was just cleared and has
            ' no user new-row placeholder.
            KeywordsDataTable.Rows.Add()
            KeywordsDataTable.Rows(row).Cells(0).Value =
                libcore.GlobalVariables.KeywordsManager_DefaultKeywords(row, 0)

            ' A stored value of "null" is shown as an empty cell.
            If libcore.GlobalVariables.KeywordsManager_DefaultKeywords(row, 1) = "null" Then
                KeywordsDataTable.Rows(row).Cells(1).Value = String.Empty
            Else
                KeywordsDataTable.Rows(row).Cells(1).Value =
                    libcore.GlobalVariables.KeywordsManager_DefaultKeywords(row, 1)
            End If
        Next
    End Sub

    Private Sub SetKeywordsDataTable_Style()
        With KeywordsDataTable
            .ColumnCount = 2
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .ColumnHeadersVisible = True

            .Columns(0).Name = "Keywords Name"
            .Columns(1).Name = "Keywords Value"

            .BackgroundColor = SystemColors.Control
            .BorderStyle = BorderStyle.None

            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .RowHeadersVisible = False

            .AllowUserToResizeRows = False
            ' Rows only appear through the Add button, so RowCount counts real keyword rows, which
            ' the save loop depends on.
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .AllowUserToOrderColumns = False

            .RowHeadersDefaultCellStyle.BackColor =
                Color.FromArgb(51, 153, 255)

            .Columns(0).DefaultCellStyle.Font =
                New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
            .Columns(0).DefaultCellStyle.BackColor = Color.FromArgb(236, 236, 236)

            .Columns(0).DefaultCellStyle.Format = 1
            .Columns(0).Width = 135

            .Columns(1).Width = 235

            .MultiSelect = False
            ' This later setting replaces the FullRowSelect set above, so single cells are
            ' selected.
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ReadOnly = False
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .RowTemplate.Height = 20
            .Columns(0).ReadOnly = False

            .ReadOnly = False
        End With
    End Sub

    Private Sub MoveUp_Keyword_Click(sender As Object,
                                     e As EventArgs) Handles MoveUp_Keyword.Click

        ' MoveRow does the actual move and gets -1 here and +1 for Move Down.
        libcore.GlobalFunctions.DataTableEvents.MoveRow(KeywordsDataTable, -1)
    End Sub

    Private Sub MoveDown_Keyword_Click(sender As Object,
                                       e As EventArgs) Handles MoveDown_Keyword.Click

        libcore.GlobalFunctions.DataTableEvents.MoveRow(KeywordsDataTable, 1)
    End Sub

    Private Sub Add_Keyword_Click(sender As Object,
                                  e As EventArgs) Handles Add_Keyword.Click

        libcore.GlobalFunctions.DataTableEvents.AddNewRow(KeywordsDataTable)
    End Sub

    Private Sub Delete_Keyword_Click(sender As Object,
                                     e As EventArgs) Handles Delete_Keyword.Click

        libcore.GlobalFunctions.DataTableEvents.DeleteRow(KeywordsDataTable)
    End Sub

    ''' <summary>
    ''' Copies the grid into the in-memory global array only; nothing is persisted.
    ''' </summary>
    Public Sub Save_BTN()
        Try
            Save_Keywords_Parameters_To_GlobalVariables()

            EventMessageText = libcore.GlobalLanguage.OPERATION_MESSAGE_1
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = libcore.GlobalLanguage.ERROR_MESSAGE_1
            EventMessageIndicator = -1
        End Try
    End Sub

    ''' <summary>
    ''' The global array is updated before persisting, so if persisting throws, the in-memory change
    ''' stays but the indicator is -1.
    ''' </summary>
    Public Sub SaveAs_BTN()
        Try
            Save_Keywords_Parameters_To_GlobalVariables()
            DefaultControls.SaveProperties.Save_KeywordsManager_Properties()

            EventMessageText = libcore.GlobalLanguage.OPERATION_MESSAGE_2
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = libcore.GlobalLanguage.ERROR_MESSAGE_2
            EventMessageIndicator = -1
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: stored defaults are restored, the grid is reloaded from them, and then
    ''' they are written back. SaveAs_BTN catches its own exceptions, so its failure is passed on
    ''' to this Catch.
    ''' </summary>
    Public Sub Restore_BTN()
        Try
            DefaultControls.RestoreProperties.Restore_KeywordsManager_Properties()
            Load_KeywordsManager_DataTable_Parameters()
            SaveAs_BTN()
            If EventMessageIndicator = -1 Then Throw New Exception(EventMessageText)

            EventMessageText = libcore.GlobalLanguage.OPERATION_MESSAGE_3
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = libcore.GlobalLanguage.ERROR_MESSAGE_3
            EventMessageIndicator = -1
        End Try
    End Sub

    ''' <summary>
    ''' Only rows with a non-empty name are kept, in grid order. The array starts as a single row
    ''' before elements are added.
    ''' </summary>
    Public Sub Save_Keywords_Parameters_To_GlobalVariables()
        Dim Arrays As New libcore.GlobalFunctions.ArrayOperations
        Dim Arr(0, 1) As String
        Dim value As String = ""
        Dim value2 As String = ""

        Dim n As Integer =
            KeywordsDataTable.RowCount - 1

        For row As Integer = 0 To n Step 1
            value = KeywordsDataTable.Rows(row).Cells(0).Value
            value2 = KeywordsDataTable.Rows(row).Cells(1).Value

            If value IsNot Nothing And value <> "" Then
                If value2 IsNot Nothing Then
                    Arr = Arrays.addElementToArray(Arr, {value, value2})
                Else
                    Arr = Arrays.addElementToArray(Arr, {value, String.Empty})
                End If
            End If

            value = ""
            value2 = ""
        Next

        ' This replaces the whole global array, which the grid loader reads. Empty values are
        ' written back as they are, not as "null".
        libcore.GlobalVariables.KeywordsManager_DefaultKeywords = Arr
    End Sub

End Class
