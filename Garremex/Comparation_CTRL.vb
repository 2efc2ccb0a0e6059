Imports libcore
Imports Garremex.DefaultControls

''' <summary>
''' Nothing here raises an event. A host calls Save_BTN, SaveAs_BTN or Restore_BTN and then reads
''' EventMessageText and EventMessageIndicator to report the outcome.
''' </summary>
Public Class Comparation_CTRL
    ' LANGUAGE
    Private ReadOnly GlobalLanguage As New GlobalLanguage()
    'MESSAAGE HANDLING
    Public EventMessageText As String = "Message is missing."
    ''' <summary>
    ''' 0 until the first action, then 1 after success and -1 after a caught exception. No call
    ''' resets it, so it keeps the last action's result until the next one.
    ''' </summary>
    Public EventMessageIndicator As Short = 0
    ''' <summary>
    ''' The designer starts every box checked, so the real state appears only once Load has copied
    ''' the shared settings onto the boxes.
    ''' </summary>
    Private Sub Comparation_CTRL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'LOAD INITIAL ATTRIBUTES
        Load_Comparation_Properties_From_GlobalVariables()
    End Sub
#Region "Control Functions"
    ''' <summary>
    ''' Copies each of the twelve shared flags onto its box, one flag per box. Restore_BTN calls it
    ''' again so the boxes show the restored defaults.
    ''' </summary>
    Private Sub Load_Comparation_Properties_From_GlobalVariables()
        If GlobalVariables.Comparation_ShowAverage = True Then
            Show_Average.Checked = True
        Else
            Show_Average.Checked = False
        End If
        If GlobalVariables.Comparation_ShowSTDEV = True Then
            Show_STDEV.Checked = True
        Else
            Show_STDEV.Checked = False
        End If
        If GlobalVariables.Comparation_ShowSTDEVPercent = True Then
            Show_STDEVPercent.Checked = True
        Else
            Show_STDEVPercent.Checked = False
        End If

        If GlobalVariables.Comparation_ShowMAX = True Then
            Show_Maximum.Checked = True
        Else
            Show_Maximum.Checked = False
        End If
        If GlobalVariables.Comparation_ShowMIN = True Then
            Show_Minimum.Checked = True
        Else
            Show_Minimum.Checked = False
        End If
        If GlobalVariables.Comparation_ShowMAX_MIN = True Then
            Show_MaxMin.Checked = True
        Else
            Show_MaxMin.Checked = False
        End If
        If GlobalVariables.Comparation_ShowTotalFlux = True Then
            Show_TotalLumens.Checked = True
        Else
            Show_TotalLumens.Checked = False
        End If
        If GlobalVariables.Comparation_ShowDownFlux = True Then
            Show_DownFlux.Checked = True
        Else
            Show_DownFlux.Checked = False
        End If
        If GlobalVariables.Comparation_ShowUpFlux = True Then
            Show_Upflux.Checked = True
        Else
            Show_Upflux.Checked = False
        End If
        If GlobalVariables.Comparation_ShowMBCP = True Then
            Show_MBCP.Checked = True
        Else
            Show_MBCP.Checked = False
        End If
        If GlobalVariables.Comparation_ShowCBCP = True Then
            Show_CBCP.Checked = True
        Else
            Show_CBCP.Checked = False
        End If
        If GlobalVariables.Comparation_ShowZonalLumens = True Then
            Show_ZonalLumens.Checked = True
        Else
            Show_ZonalLumens.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Applies the boxes to the shared settings only, without persisting them, so the choices last
    ''' only for the running session unless SaveAs_BTN is used.
    ''' </summary>
    Public Sub Save_BTN()
        Try
            'SAVE COMPARATION Properties
            Save_Comparation_Properties_To_GlobalVariables()
            'ASSIGN MESSAGE
            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_1
            EventMessageIndicator = 1
        Catch ex As Exception
            'ASSIGN MESSAGE
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_1
            EventMessageIndicator = -1
        End Try
    End Sub
    ''' <summary>
    ''' Copies the boxes into the shared settings first, so the persisting step stores what the user
    ''' sees. If that step throws, the shared values already changed and stay changed.
    ''' </summary>
    Public Sub SaveAs_BTN()
        Try
            'SAVE COMPARATION Properties
            Save_Comparation_Properties_To_GlobalVariables()
            SaveProperties.Save_Comparation_Properties()
            'ASSIGN MESSAGE
            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_2
            EventMessageIndicator = 1
        Catch ex As Exception
            'ASSIGN MESSAGE
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_2
            EventMessageIndicator = -1
        End Try
    End Sub
    ''' <summary>
    ''' The mirror of Load_Comparation_Properties_From_GlobalVariables. A box added to one method
    ''' needs the matching line in the other, or its choice is lost on apply or on reload.
    ''' </summary>
    Private Sub Save_Comparation_Properties_To_GlobalVariables()
        'RESET ATTRIBUTE STORE IN GLOBAL VARIABLES
        GlobalVariables.Comparation_ShowAverage = CheckStateOfCheckBox(Show_Average)
        GlobalVariables.Comparation_ShowSTDEV = CheckStateOfCheckBox(Show_STDEV)
        GlobalVariables.Comparation_ShowSTDEVPercent = CheckStateOfCheckBox(Show_STDEVPercent)
        GlobalVariables.Comparation_ShowMAX = CheckStateOfCheckBox(Show_Maximum)
        GlobalVariables.Comparation_ShowMIN = CheckStateOfCheckBox(Show_Minimum)
        GlobalVariables.Comparation_ShowMAX_MIN = CheckStateOfCheckBox(Show_MaxMin)
        GlobalVariables.Comparation_ShowTotalFlux = CheckStateOfCheckBox(Show_TotalLumens)
        GlobalVariables.Comparation_ShowDownFlux = CheckStateOfCheckBox(Show_DownFlux)
        GlobalVariables.Comparation_ShowUpFlux = CheckStateOfCheckBox(Show_Upflux)
        GlobalVariables.Comparation_ShowMBCP = CheckStateOfCheckBox(Show_MBCP)
        GlobalVariables.Comparation_ShowCBCP = CheckStateOfCheckBox(Show_CBCP)
        GlobalVariables.Comparation_ShowZonalLumens = CheckStateOfCheckBox(Show_ZonalLumens)
    End Sub
    ''' <summary>
    ''' Order matters: the defaults are restored into the shared settings, then shown in the boxes,
    ''' then the boxes are read back and persisted by SaveAs_BTN.
    ''' </summary>
    Public Sub Restore_BTN()
        Try
            'RESTORE Comparation PROPERTIES
            RestoreProperties.Restore_Comparation_Properties()
            'UPDATE USER INTERFACE
            Load_Comparation_Properties_From_GlobalVariables()
            ' SaveAs_BTN handles its own exceptions and sets its own message. If it failed, that
            ' message is kept; otherwise the lines below replace it with this method's result.
            SaveAs_BTN()
            If EventMessageIndicator = -1 Then Exit Sub
            'ASSIGN MESSAGE
            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_2
            EventMessageIndicator = 1
        Catch ex As Exception
            'ASSIGN MESSAGE
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_2
            EventMessageIndicator = -1
        End Try
    End Sub
#End Region
#Region "Supporting Functions"
    ''' <summary>
    ''' Declared without a return type, so the Boolean result is returned as an Object and converted
    ''' when assigned to each shared setting.
    ''' </summary>
    Private Function CheckStateOfCheckBox(ByVal checkBox As System.Windows.Forms.CheckBox)
        If checkBox.Checked = True Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region
End Class
