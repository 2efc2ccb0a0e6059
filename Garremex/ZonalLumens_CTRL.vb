Imports libcore
Imports libcore.GlobalLanguage

''' <summary>
''' Keeps the zonal lumens table view combo box in step with the Default/Advanced flag pair in
''' GlobalVariables. On load the flags set the combo selection. The public button methods copy the
''' selection back to the flags, optionally persist or restore them, and record the outcome in
''' EventMessageText and EventMessageIndicator instead of throwing.
''' </summary>
Public Class ZonalLumens_CTRL
    Public EventMessageText As String = "Message is missing."
    ''' <summary>
    ''' Stays 0 until a button method runs, then becomes 1 after success and -1 after any exception.
    ''' </summary>
    Public EventMessageIndicator As Int16 = 0 '' No event
#Region "Basic Setting"

    Public Sub ZonalLumens_CTRL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Load_ZonalLumensTable_Properties_From_GlobalVariables()
    End Sub

    ''' <summary>
    ''' If both flags are True the later check wins and Advanced is shown; if both are False the
    ''' previous selection stays.
    ''' </summary>
    Private Sub Load_ZonalLumensTable_Properties_From_GlobalVariables()
        If GlobalVariables.ZonalLumensTable_TableView_Default = True Then ZonalLumensTableView_Selector.SelectedItem = "Default"
        If GlobalVariables.ZonalLumensTable_TableView_Advanced = True Then ZonalLumensTableView_Selector.SelectedItem = "Advanced"
    End Sub

#End Region

#Region "Internal Button Events"

    Public Sub Save_BTN()
        Try
            Save_ZonalLumensTable_Properties_Into_GlobalVariables()
            EventMessageText = OPERATION_MESSAGE_1
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = ERROR_MESSAGE_1
            EventMessageIndicator = -1
        End Try
    End Sub

    Public Sub SaveAs_BTN()
        Try
            Save_ZonalLumensTable_Properties_Into_GlobalVariables()
            DefaultControls.SaveProperties.Save_ZonalLumensTable_Properties()
            EventMessageText = OPERATION_MESSAGE_2
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = ERROR_MESSAGE_2
            EventMessageIndicator = -1
        End Try
    End Sub

    ''' <summary>
    ''' A selection matching no case, such as no selection, leaves the flag pair unchanged;
    ''' otherwise exactly one flag of the pair ends up True.
    ''' </summary>
    Private Sub Save_ZonalLumensTable_Properties_Into_GlobalVariables()
        Select ZonalLumensTableView_Selector.SelectedItem
            Case "Default"
                GlobalVariables.ZonalLumensTable_TableView_Default = True
                GlobalVariables.ZonalLumensTable_TableView_Advanced = False
            Case "Advanced"
                GlobalVariables.ZonalLumensTable_TableView_Default = False
                GlobalVariables.ZonalLumensTable_TableView_Advanced = True
        End Select
    End Sub

    Public Sub Restore_BTN()
        Try
            DefaultControls.RestoreProperties.Restore_ZonalLumensTable_Properties()
            Load_ZonalLumensTable_Properties_From_GlobalVariables()
            Save_ZonalLumensTable_Properties_Into_GlobalVariables()
            EventMessageText = OPERATION_MESSAGE_3
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = ERROR_MESSAGE_3
            EventMessageIndicator = -1
        End Try
    End Sub

#End Region
End Class
