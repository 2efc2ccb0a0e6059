Imports libcore

''' <summary>
''' Shows the update-check settings held in LocalVariables and writes the combo box choice back to
''' them. Results are left in EventMessageText and EventMessageIndicator for the caller to read.
''' </summary>
Public Class UpdateManager_CTRL

    Private ReadOnly GlobalLanguage As New GlobalLanguage

    ' EVENTARGS / UC EVENTS
    Public EventMessageText As String = "Message is missing."
    ''' <summary>
    ''' Stays 0 until an action runs, then becomes 1 on success or -1 on failure, alongside the
    ''' matching EventMessageText.
    ''' </summary>
    Public EventMessageIndicator As Int16 = 0

#Region "Load events"


    Sub UpdateManager_CTRL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fills the combo box and the date label from the session values each time the control
        ' loads.
        Load_UpdateManager_Properties_From_GlobalVariables()

    End Sub
#End Region

#Region "Persistent-Toolbox Load"

    ''' <summary>
    ''' Turns the stored day count back into a combo box entry. A value with no matching entry
    ''' leaves the selection as it was.
    ''' </summary>
    Private Sub Load_UpdateManager_Properties_From_GlobalVariables()

        ' 1000000000 is the number this control stores for "never", as the save mapping below
        ' shows.
        If LocalVariables.update_check_interval_property = 1000000000 Then select_update_check_interval.SelectedItem = "never"
        If LocalVariables.update_check_interval_property = 0 Then select_update_check_interval.SelectedItem = "every start"
        If LocalVariables.update_check_interval_property = 1 Then select_update_check_interval.SelectedItem = "every day"
        If LocalVariables.update_check_interval_property = 5 Then select_update_check_interval.SelectedItem = "every 5 days"
        If LocalVariables.update_check_interval_property = 10 Then select_update_check_interval.SelectedItem = "every 10 days"
        If LocalVariables.update_check_interval_property = 15 Then select_update_check_interval.SelectedItem = "every 15 days"
        If LocalVariables.update_check_interval_property = 30 Then select_update_check_interval.SelectedItem = "every 30 days"
        ' END

        lbl_last_update_check_date.Text = LocalVariables.update_check_last_date.ToString("MMMM dd, yyyy")

    End Sub

#End Region

#Region "Persistent-Toolbox Save"


    Sub Save_BTN()
        Try

            ' If this throws, the message and indicator are set to the save error instead.
            Save_UpdateManager_Properties_Into_GlobalVariables()
            EventMessageText = libcore.GlobalLanguage.OPERATION_MESSAGE_1
            EventMessageIndicator = 1

        Catch ex As Exception
            EventMessageText = libcore.GlobalLanguage.ERROR_MESSAGE_1
            EventMessageIndicator = -1
        End Try
        '##################################################
    End Sub
    Sub SaveAs_BTN()
        Try

            Save_UpdateManager_Properties_Into_GlobalVariables()
            ' The session values are updated first, so the persistent save is called only after
            ' LocalVariables holds the new choice.
            DefaultControls.SaveProperties.Save_UpdateManager_Properties()
            EventMessageText = libcore.GlobalLanguage.OPERATION_MESSAGE_2
            EventMessageIndicator = 1

        Catch ex As Exception
            EventMessageText = libcore.GlobalLanguage.ERROR_MESSAGE_2
            EventMessageIndicator = -1
        End Try
        '##################################################
    End Sub
    Private Sub Save_UpdateManager_Properties_Into_GlobalVariables()

        ' SelectedItem is an Object compared with strings. If nothing is selected or the entry is
        ' unknown, no case matches and the stored interval stays unchanged.
        Select Case select_update_check_interval.SelectedItem

            Case "never"
                LocalVariables.update_check_interval_property = 1000000000
            Case "every start"
                LocalVariables.update_check_interval_property = 0
            Case "every day"
                LocalVariables.update_check_interval_property = 1
            Case "every 5 days"
                LocalVariables.update_check_interval_property = 5
            Case "every 10 days"
                LocalVariables.update_check_interval_property = 10
            Case "every 15 days"
                LocalVariables.update_check_interval_property = 15
            Case "every 30 days"
                LocalVariables.update_check_interval_property = 30

        End Select

    End Sub

#End Region

#Region "Persistent-Toolbox Restore"

    Sub Restore_BTN()

        Try

            DefaultControls.RestoreProperties.Restore_UpdateManager_Properties()
            ' Reloads so the combo box and label show the restored defaults before they are saved
            ' back.
            Load_UpdateManager_Properties_From_GlobalVariables()
            ' SaveAs_BTN catches its own errors, so its indicator is checked and a failure is
            ' reported as the restore error.
            SaveAs_BTN()
            If EventMessageIndicator = -1 Then Throw New Exception(EventMessageText)
            EventMessageText = libcore.GlobalLanguage.OPERATION_MESSAGE_3
            EventMessageIndicator = 1

        Catch ex As Exception
            EventMessageText = libcore.GlobalLanguage.ERROR_MESSAGE_3
            EventMessageIndicator = -1
        End Try

    End Sub

#End Region

End Class
