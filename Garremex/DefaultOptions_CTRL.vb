Imports libcore
''' <summary>
''' Binds a panel of check boxes, spin boxes and a combo box to shared program settings held in
''' GlobalVariables and LocalVariables. On load, the controls are filled from those settings. Each
''' auto-correction check box then enables or disables its own target control as the user toggles
''' it. A host calls Save_BTN, SaveAs_BTN or Restore_BTN and then reads EventMessageText and
''' EventMessageIndicator to report the outcome. Save copies the controls into the shared settings,
''' Save As also persists them through DefaultControls, and Restore reloads factory values and
''' pushes them back through the controls.
''' </summary>
Public Class DefaultOptions_CTRL

#Region "Feedback Message"

    Private ReadOnly GlobalLanguage As New GlobalLanguage
    ''' <summary>
    ''' Outcome text of the last public operation; it keeps this placeholder until Save_BTN,
    ''' SaveAs_BTN or Restore_BTN runs.
    ''' </summary>
    Public EventMessageText As String = "Message is missing."
    ''' <summary>
    ''' Status of the last operation: False converts to 0 at start, then 1 marks success and -1
    ''' failure, so 0 means no operation has run yet.
    ''' </summary>
    Public EventMessageIndicator As Short = False
#End Region

#Region "Initilization"

    Private Sub DefaultOptions_CTRL_Load(sender As Object, e As EventArgs) Handles Me.Load
        Load_Properties_From_GlobalVariables()
    End Sub

    ''' <summary>
    ''' Copies the shared settings into the controls, with auto-correction flags and targets from
    ''' GlobalVariables and rounding digits from LocalVariables. Assigning NumericUpDown.Value
    ''' outside Minimum..Maximum throws ArgumentOutOfRangeException, so each stored target must lie
    ''' between 1 and 100 (the designer Minimum and the default Maximum). Nothing here catches that,
    ''' although Restore_BTN does.
    ''' </summary>
    Private Sub Load_Properties_From_GlobalVariables()

        ' Nadir and zenith corrections are plain on/off flags with no target value.
        If GlobalVariables.AutoCorr_NadirCandela = True Then AutoCorr_NadirCandela.Checked = True Else AutoCorr_NadirCandela.Checked = False
        If GlobalVariables.AutoCorr_ZenithCandela = True Then AutoCorr_ZenithCandela.Checked = True Else AutoCorr_ZenithCandela.Checked = False

        If GlobalVariables.AutoCorr_InputWatts = True Then
            AutoCorr_InputWatts.Checked = True
            AutoCorr_InputWatts_ToValue.Enabled = True
        Else
            AutoCorr_InputWatts.Checked = False
            AutoCorr_InputWatts_ToValue.Enabled = False
        End If
        ' The target is loaded even when its box is disabled, so ticking the check box later shows
        ' the stored value rather than the designer default of 1.
        AutoCorr_InputWatts_ToValue.Value = GlobalVariables.AutoCorr_InputWatts_ToValue

        If GlobalVariables.AutoCorr_NumberOfLamps = True Then
            AutoCorr_NumberOfLamps.Checked = True
            AutoCorr_NumberOfLamps_ToValue.Enabled = True
        Else
            AutoCorr_NumberOfLamps.Checked = False
            AutoCorr_NumberOfLamps_ToValue.Enabled = False
        End If
        AutoCorr_NumberOfLamps_ToValue.Value = GlobalVariables.AutoCorr_NumberOfLamps_ToValue


        If GlobalVariables.AutoCorr_BallastFactor = True Then
            AutoCorr_BallastFactor.Checked = True
            AutoCorr_BallastFactor_ToValue.Enabled = True
        Else
            AutoCorr_BallastFactor.Checked = False
            AutoCorr_BallastFactor_ToValue.Enabled = False
        End If
        AutoCorr_BallastFactor_ToValue.Value = GlobalVariables.AutoCorr_BallastFactor_ToValue

        If GlobalVariables.AutoCorr_BallastLampFactor = True Then
            AutoCorr_BallastLampFactor.Checked = True
            AutoCorr_BallastLampFactor_ToValue.Enabled = True
        Else
            AutoCorr_BallastLampFactor.Checked = False
            AutoCorr_BallastLampFactor_ToValue.Enabled = False
        End If
        AutoCorr_BallastLampFactor_ToValue.Value = GlobalVariables.AutoCorr_BallastLampFactor_ToValue

        If GlobalVariables.AutoCorr_CandellaMultiplier = True Then
            AutoCorr_CandellaMultiplier.Checked = True
            AutoCorr_CandellaMultiplier_ToValue.Enabled = True
        Else
            AutoCorr_CandellaMultiplier.Checked = False
            AutoCorr_CandellaMultiplier_ToValue.Enabled = False
        End If
        AutoCorr_CandellaMultiplier_ToValue.Value = GlobalVariables.AutoCorr_CandellaMultiplier_ToValue

        If GlobalVariables.AutoCorr_NegativeIntensity = True Then
            AutoCorr_NegativeIntensity.Checked = True
            AutoCorr_NegativeIntensity_ToValue.Enabled = True
        Else
            AutoCorr_NegativeIntensity.Checked = False
            AutoCorr_NegativeIntensity_ToValue.Enabled = False
        End If
        ' The setting is stored as a number mapped to the combo items: 0 selects "0" and 1 selects
        ' "ABS", the reverse of the mapping in Save_Program_Default_Properties_To_GlobalVariables.
        Select Case GlobalVariables.AutoCorr_NegativeIntensity_ToValue
            Case 0
                AutoCorr_NegativeIntensity_ToValue.SelectedItem = "0"
            Case 1
                AutoCorr_NegativeIntensity_ToValue.SelectedItem = "ABS"
            Case Else
                AutoCorr_NegativeIntensity_ToValue.SelectedItem = "0"
        End Select

        ' Rounding digit counts must lie between 0 and 5, the Maximum set on these spin boxes; a
        ' stored 6 would make this assignment throw.
        TotalLumFlux_Round_ToValue.Value = LocalVariables.DefaultProperties_TotalLumFlux_Round_ToValue
        DownLumFlux_Round_ToValue.Value = LocalVariables.DefaultProperties_DownLumFlux_Round_ToValue
        UpLumFlux_Round_ToValue.Value = LocalVariables.DefaultProperties_UpLumFlux_Round_ToValue
        CBCP_Round_ToValue.Value = LocalVariables.DefaultProperties_CBCP_Round_ToValue
        MBCP_Round_ToValue.Value = LocalVariables.DefaultProperties_MBCP_Round_ToValue
        ZonalLumensTable_Round_ToValue.Value = LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue
        IntensityTable_Round_ToValue.Value = LocalVariables.DefaultProperties_IntensityTable_Round_ToValue

    End Sub

#End Region

#Region "Auto-corrections"

    ''' <summary>
    ''' Each handler below keeps a target control editable only while its check box is ticked. They
    ''' also fire when Load_Properties_From_GlobalVariables changes Checked from its current value,
    ''' and in that case they set the same Enabled state the loader sets.
    ''' </summary>
    Private Sub AutoCorr_InputWatts_CheckedChanged(sender As Object, e As EventArgs) Handles AutoCorr_InputWatts.CheckedChanged
        If AutoCorr_InputWatts.Checked = True Then
            AutoCorr_InputWatts_ToValue.Enabled = True
        Else
            AutoCorr_InputWatts_ToValue.Enabled = False
        End If
    End Sub

    Private Sub AutoCorr_NumberOfLamps_CheckedChanged(sender As Object, e As EventArgs) Handles AutoCorr_NumberOfLamps.CheckedChanged
        If AutoCorr_NumberOfLamps.Checked = True Then
            AutoCorr_NumberOfLamps_ToValue.Enabled = True
        Else
            AutoCorr_NumberOfLamps_ToValue.Enabled = False
        End If
    End Sub

    Private Sub AutoCorr_BallastFactor_CheckedChanged(sender As Object, e As EventArgs) Handles AutoCorr_BallastFactor.CheckedChanged
        If AutoCorr_BallastFactor.Checked = True Then
            AutoCorr_BallastFactor_ToValue.Enabled = True
        Else
            AutoCorr_BallastFactor_ToValue.Enabled = False
        End If
    End Sub

    Private Sub AutoCorr_BallastLampFactor_CheckedChanged(sender As Object, e As EventArgs) Handles AutoCorr_BallastLampFactor.CheckedChanged
        If AutoCorr_BallastLampFactor.Checked = True Then
            AutoCorr_BallastLampFactor_ToValue.Enabled = True
        Else
            AutoCorr_BallastLampFactor_ToValue.Enabled = False
        End If
    End Sub

    Private Sub AutoCorr_CandellaMultiplier_CheckedChanged(sender As Object, e As EventArgs) Handles AutoCorr_CandellaMultiplier.CheckedChanged
        If AutoCorr_CandellaMultiplier.Checked = True Then
            AutoCorr_CandellaMultiplier_ToValue.Enabled = True
        Else
            AutoCorr_CandellaMultiplier_ToValue.Enabled = False
        End If
    End Sub

    Private Sub AutoCorr_NegativeIntensity_CheckedChanged(sender As Object, e As EventArgs) Handles AutoCorr_NegativeIntensity.CheckedChanged
        If AutoCorr_NegativeIntensity.Checked = True Then
            AutoCorr_NegativeIntensity_ToValue.Enabled = True
        Else
            AutoCorr_NegativeIntensity_ToValue.Enabled = False
        End If
    End Sub

#End Region

#Region "Options Mangement"

    ''' <summary>
    ''' Saves for the session only: the shared settings are updated, but nothing is persisted. If
    ''' the copy throws, the indicator is set to -1, and any settings copied before the failure stay
    ''' changed.
    ''' </summary>
    Public Sub Save_BTN()
        Try
            Save_Program_Default_Properties_To_GlobalVariables()
            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_1
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_1
            EventMessageIndicator = -1
        End Try
    End Sub

    ''' <summary>
    ''' Updates the shared settings first and only then calls Save_ProgramDefault_Properties. If
    ''' that call throws, the session settings are already changed while the indicator reports -1.
    ''' </summary>
    Public Sub SaveAs_BTN()
        Try
            Save_Program_Default_Properties_To_GlobalVariables()
            DefaultControls.SaveProperties.Save_ProgramDefault_Properties()
            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_2
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_2
            EventMessageIndicator = -1
        End Try
    End Sub

    ''' <summary>
    ''' Reverse of Load_Properties_From_GlobalVariables: every check box state and every target
    ''' value is written back, so a disabled target still overwrites the stored one.
    ''' </summary>
    Private Sub Save_Program_Default_Properties_To_GlobalVariables()

        GlobalVariables.AutoCorr_NadirCandela = GlobalFunctions.CheckStateOfCheckBox(AutoCorr_NadirCandela)
        GlobalVariables.AutoCorr_ZenithCandela = GlobalFunctions.CheckStateOfCheckBox(AutoCorr_ZenithCandela)
        GlobalVariables.AutoCorr_InputWatts = GlobalFunctions.CheckStateOfCheckBox(AutoCorr_InputWatts)
        GlobalVariables.AutoCorr_InputWatts_ToValue = AutoCorr_InputWatts_ToValue.Value
        GlobalVariables.AutoCorr_CandellaMultiplier = GlobalFunctions.CheckStateOfCheckBox(AutoCorr_CandellaMultiplier)
        GlobalVariables.AutoCorr_CandellaMultiplier_ToValue = AutoCorr_CandellaMultiplier_ToValue.Value
        GlobalVariables.AutoCorr_BallastFactor = GlobalFunctions.CheckStateOfCheckBox(AutoCorr_BallastFactor)
        GlobalVariables.AutoCorr_BallastFactor_ToValue = AutoCorr_BallastFactor_ToValue.Value
        GlobalVariables.AutoCorr_BallastLampFactor = GlobalFunctions.CheckStateOfCheckBox(AutoCorr_BallastLampFactor)
        GlobalVariables.AutoCorr_BallastLampFactor_ToValue = AutoCorr_BallastLampFactor_ToValue.Value
        GlobalVariables.AutoCorr_NumberOfLamps = GlobalFunctions.CheckStateOfCheckBox(AutoCorr_NumberOfLamps)
        GlobalVariables.AutoCorr_NumberOfLamps_ToValue = AutoCorr_NumberOfLamps_ToValue.Value

        GlobalVariables.AutoCorr_NegativeIntensity = GlobalFunctions.CheckStateOfCheckBox(AutoCorr_NegativeIntensity)
        ' With no Case Else, an empty combo selection leaves the stored number unchanged instead
        ' of resetting it.
        Select Case AutoCorr_NegativeIntensity_ToValue.SelectedItem
            Case "0"
                GlobalVariables.AutoCorr_NegativeIntensity_ToValue = 0
            Case "ABS"
                GlobalVariables.AutoCorr_NegativeIntensity_ToValue = 1
        End Select

        LocalVariables.DefaultProperties_TotalLumFlux_Round_ToValue = TotalLumFlux_Round_ToValue.Value
        LocalVariables.DefaultProperties_DownLumFlux_Round_ToValue = DownLumFlux_Round_ToValue.Value
        LocalVariables.DefaultProperties_UpLumFlux_Round_ToValue = UpLumFlux_Round_ToValue.Value
        LocalVariables.DefaultProperties_CBCP_Round_ToValue = CBCP_Round_ToValue.Value
        LocalVariables.DefaultProperties_MBCP_Round_ToValue = MBCP_Round_ToValue.Value
        LocalVariables.DefaultProperties_ZonalLumensTable_Round_ToValue = ZonalLumensTable_Round_ToValue.Value
        LocalVariables.DefaultProperties_IntensityTable_Round_ToValue = IntensityTable_Round_ToValue.Value

    End Sub

    ''' <summary>
    ''' Order matters: factory values are restored first, the controls are refilled from them, and
    ''' the controls are then written back so the shared settings match exactly what the panel
    ''' shows. A restored value outside a spin box's range makes the Value assignment throw, and the
    ''' indicator then reports -1.
    ''' </summary>
    Public Sub Restore_BTN()
        Try
            DefaultControls.RestoreProperties.Restore_ProgramDefault_Properties()
            Load_Properties_From_GlobalVariables()
            Save_Program_Default_Properties_To_GlobalVariables()
            EventMessageText = GlobalLanguage.OPERATION_MESSAGE_3
            EventMessageIndicator = 1
        Catch ex As Exception
            EventMessageText = GlobalLanguage.ERROR_MESSAGE_3
            EventMessageIndicator = -1
        End Try
    End Sub

#End Region

End Class
