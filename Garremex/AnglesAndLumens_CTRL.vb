Imports libcore
Imports libcore.GlobalLanguage

''' <summary>
''' Keeps the angles-and-lumens controls in step with the AnglesAndLumens_* flags in
''' GlobalVariables: the inverse-calculation switch, the Default/Advanced table view pair and the
''' MBCP/CBCP angle-calculation pair. On load the flags set the controls. The public button methods
''' copy the controls back to the flags, optionally persist or restore them, and record the outcome
''' in EventMessageText and EventMessageIndicator instead of throwing.
''' </summary>
Public Class AnglesAndLumens_CTRL
    Public EventMessageText As String = "Message is missing."
    ''' <summary>
    ''' Stays 0 until a button method runs, then becomes 1 after success and -1 after any exception.
    ''' </summary>
    Public EventMessageIndicator As Int16 = 0 '' No event
#Region "Basic Setting"

    Public Sub AnglesAndLumens_CTRL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Load_AnglesAndLumens_Properties_From_GlobalVariables()
    End Sub

    ''' <summary>
    ''' The checks of each pair run in order, so if both flags are True the later item wins
    ''' (Advanced, CBCP); if both are False the previous selection stays.
    ''' </summary>
    Private Sub Load_AnglesAndLumens_Properties_From_GlobalVariables()
        InverseCalculation_CBX.Checked = GlobalVariables.AnglesAndLumens_InverseCalculation
        If GlobalVariables.AnglesAndLumens_TableView_Default = True Then AnglesAndLumensTableView_Selector.SelectedItem = "Default"
        If GlobalVariables.AnglesAndLumens_TableView_Advanced = True Then AnglesAndLumensTableView_Selector.SelectedItem = "Advanced"
        If GlobalVariables.AnglesAndLumens_AngleCalculation_MBCP = True Then AngleCalculation_Selector.SelectedItem = "MBCP"
        If GlobalVariables.AnglesAndLumens_AngleCalculation_CBCP = True Then AngleCalculation_Selector.SelectedItem = "CBCP"
    End Sub

#End Region

#Region "Internal Button Events"

    Public Sub Save_BTN()
        Try
            Save_AnglesAndLumens_Properties_Into_GlobalVariables()
            EventMessageText = OPERATION_MESSAGE_1
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = ERROR_MESSAGE_1
            EventMessageIndicator = -1
        End Try
    End Sub

    Public Sub SaveAs_BTN()
        Try
            Save_AnglesAndLumens_Properties_Into_GlobalVariables()
            DefaultControls.SaveProperties.Save_AnglesAndLumens_Properties()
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
    Private Sub Save_AnglesAndLumens_Properties_Into_GlobalVariables()
        GlobalVariables.AnglesAndLumens_InverseCalculation = InverseCalculation_CBX.Checked

        Select AnglesAndLumensTableView_Selector.SelectedItem
            Case "Default"
                GlobalVariables.AnglesAndLumens_TableView_Default = True
                GlobalVariables.AnglesAndLumens_TableView_Advanced = False
            Case "Advanced"
                GlobalVariables.AnglesAndLumens_TableView_Default = False
                GlobalVariables.AnglesAndLumens_TableView_Advanced = True
        End Select

        Select AngleCalculation_Selector.SelectedItem
            Case "MBCP"
                GlobalVariables.AnglesAndLumens_AngleCalculation_MBCP = True
                GlobalVariables.AnglesAndLumens_AngleCalculation_CBCP = False
            Case "CBCP"
                GlobalVariables.AnglesAndLumens_AngleCalculation_MBCP = False
                GlobalVariables.AnglesAndLumens_AngleCalculation_CBCP = True
        End Select
    End Sub

    Public Sub Restore_BTN()
        Try
            DefaultControls.RestoreProperties.Restore_AnglesAndLumens_Properties()
            Load_AnglesAndLumens_Properties_From_GlobalVariables()
            Save_AnglesAndLumens_Properties_Into_GlobalVariables()
            EventMessageText = OPERATION_MESSAGE_3
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = ERROR_MESSAGE_3
            EventMessageIndicator = -1
        End Try
    End Sub

#End Region
End Class
