Imports libcore
Imports libcore.GlobalLanguage

''' <summary>
''' Keeps the two intensity-table combo boxes in step with pairs of boolean flags in
''' GlobalVariables, one pair for the view and one for the unit. On load the flags set the combo
''' selections. The public button methods copy the selections back to the flags, optionally persist
''' or restore them, and record the outcome in EventMessageText and EventMessageIndicator instead of
''' throwing. Each button method overwrites both fields, so they describe only the latest call.
''' </summary>
Public Class IntensityTable_CTRL
    Private ReadOnly GlobalLanguage As New libcore.GlobalLanguage
    Public EventMessageText As String = "Message is missing."
    ''' <summary>
    ''' Stays 0 until a button method runs, then becomes 1 after success and -1 after any exception.
    ''' </summary>
    Public EventMessageIndicator As Int16 = 0 '' No event
#Region "Basic Setting"

    Public Sub IntensityTable_CTRL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Load_IntensityTable_Properties_From_GlobalVariables()
    End Sub

    Private Sub Load_IntensityTable_Properties_From_GlobalVariables()
        ' The checks run in order, so if both flags of a pair are True the later item wins, giving
        ' Advanced and cd/klm; if both are False the previous selection stays.
        If GlobalVariables.IntensityTable_TableView_Default = True Then IntensityTableView_Selector.SelectedItem = "Default"
        If GlobalVariables.IntensityTable_TableView_Advanced = True Then IntensityTableView_Selector.SelectedItem = "Advanced"
        If GlobalVariables.IntensityTable_TableValues_CD = True Then IntensityTableValues_Selector.SelectedItem = "cd"
        If GlobalVariables.IntensityTable_TableValues_CDKLM = True Then IntensityTableValues_Selector.SelectedItem = "cd/klm"
    End Sub

#End Region

#Region "Internal Button Events"

    Public Sub Save_BTN()
        Try
            Save_IntensityTable_Properties_Into_GlobalVariables()
            EventMessageText = OPERATION_MESSAGE_1
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = ERROR_MESSAGE_1
            EventMessageIndicator = -1
        End Try
    End Sub

    Public Sub SaveAs_BTN()
        Try
            Save_IntensityTable_Properties_Into_GlobalVariables()
            DefaultControls.SaveProperties.Save_IntensityTable_Properties()
            EventMessageText = OPERATION_MESSAGE_2
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = ERROR_MESSAGE_2
            EventMessageIndicator = -1
        End Try
    End Sub

    ''' <summary>
    ''' A selection matching no case, such as no selection, leaves that flag pair unchanged;
    ''' otherwise exactly one flag of the pair ends up True.
    ''' </summary>
    Private Sub Save_IntensityTable_Properties_Into_GlobalVariables()
        Select IntensityTableView_Selector.SelectedItem
            Case "Default"
                GlobalVariables.IntensityTable_TableView_Default = True
                GlobalVariables.IntensityTable_TableView_Advanced = False
            Case "Advanced"
                GlobalVariables.IntensityTable_TableView_Default = False
                GlobalVariables.IntensityTable_TableView_Advanced = True
        End Select

        Select IntensityTableValues_Selector.SelectedItem
            Case "cd"
                GlobalVariables.IntensityTable_TableValues_CD = True
                GlobalVariables.IntensityTable_TableValues_CDKLM = False
            Case "cd/klm"
                GlobalVariables.IntensityTable_TableValues_CD = False
                GlobalVariables.IntensityTable_TableValues_CDKLM = True
        End Select
    End Sub

    Public Sub Restore_BTN()
        Try
            DefaultControls.RestoreProperties.Restore_IntensityTable_Properties()
            Load_IntensityTable_Properties_From_GlobalVariables()
            ' Writing the shown selections back makes each flag pair exclusive again, even if the
            ' restored flags were both True.
            Save_IntensityTable_Properties_Into_GlobalVariables()
            EventMessageText = OPERATION_MESSAGE_3
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = ERROR_MESSAGE_3
            EventMessageIndicator = -1
        End Try
    End Sub

#End Region
End Class
