Imports libcore.GlobalVariables
Imports Garremex.LocalVariables

''' <summary>
''' Groups three nested classes that hold no state of their own. LoadProperties copies values from
''' My.Settings into the shared variables imported from libcore.GlobalVariables. RestoreProperties
''' overwrites those same variables with hard-coded defaults. SaveProperties writes the variables
''' back into My.Settings and persists them. A setting therefore changes on disk only through a Save
''' method; a Restore on its own affects the running session until a matching Save follows.
''' </summary>
Public Class DefaultControls

    ''' <summary>
    ''' Every member is Shared and only assigns shared variables, so callers invoke the methods
    ''' directly without an instance. The values must be loaded before any table or diagram code
    ''' reads these variables.
    ''' </summary>
    Public Class LoadProperties
        ''' <summary>
        ''' Reads only the update-check interval and the date of the last check.
        ''' LoadAppAllProperties does not read these two values, so code that needs them must call
        ''' this method too.
        ''' </summary>
        Public Shared Sub LoadAppStartProperties()
            update_check_interval_property = My.Settings.update_check_interval_property
            update_check_last_date = My.Settings.update_check_last_date
        End Sub

        ''' <summary>
        ''' Runs the group loaders in a fixed sequence. Each loader writes a separate set of
        ''' variables, so their relative order does not change the values loaded. The exception is
        ''' the first call, which may also write to the settings store.
        ''' </summary>
        Public Shared Sub LoadAppAllProperties()
            ' Runs first because it may create the product key and then call Save and Reload on
            ' the whole settings store. That happens before any other group has read its values.
            Load_Start_Properties()
            Load_ZonalLumensTable_Properties()
            Load_IntensityTable_Properties()
            Load_ProgramDefault_Properties()
            Load_PolarDiagram_Start_Properties()
            Load_LCSDiagram_Start_Properties()
            Load_CUDiagram_Start_Properties()
            Load_Comparation_Start_Properties()
            Load_KeywordsManager_Start_Properties()

            ' The roadway isolux loader differs from the others: two of its values are arrays kept
            ' as text, and they are parsed here rather than copied directly.
            loadRoadwayIsoluxDiagramProperties()
        End Sub

        ''' <summary>
        ''' Makes sure a product key exists in the settings and exposes its decrypted form. When the
        ''' stored key is empty, the product ID from Garremex.ProductID is encrypted, saved and
        ''' reloaded. The decryption that follows therefore always works on a value read back from
        ''' the store.
        ''' </summary>
        Public Shared Sub Load_Start_Properties()

            ' The same Simple3Des instance both encrypts a new key and decrypts the stored one, so
            ' both directions are built from one constructor argument.
            Dim decrypt As New Simple3Des("YOUR_ENCRYPTION_KEY")
            ' In Visual Basic, comparing a String to "" with = is also True when the value is
            ' Nothing. An unset setting therefore leads to a new key, just as an empty one does.
            If My.Settings.ProductKey = "" Then
                Dim _product_id As String = Garremex.ProductID.Value()
                Dim encrypted_product_ID As String = decrypt.EncryptData(_product_id)
                My.Settings.ProductKey = encrypted_product_ID
                ' Save writes the new key to the user settings file at once, so it persists even
                ' if no later save happens. Reload then re-reads every setting from storage, which
                ' also discards any other in-memory setting change not yet saved.
                My.Settings.Save()
                My.Settings.Reload()
            End If
            ' Decrypts the stored key on every call, whether it was just created or already
            ' present. The plain result is kept in LocalVariables.ProductID for the rest of the
            ' session.
            LocalVariables.ProductID = decrypt.DecryptData(My.Settings.ProductKey)
            ' The license file path is copied exactly as stored, with no existence check.
            LicenseFilePath = My.Settings.System_LicenseFilePath

        End Sub


        ''' <summary>
        ''' This and the following group loaders are straight field-for-field copies from a typed
        ''' My.Settings property to a shared variable. No conversion, range check or validation
        ''' happens, so whatever the settings file holds reaches the variables unchanged.
        ''' </summary>
        Public Shared Sub Load_ZonalLumensTable_Properties()
            ZonalLumensTable_TableView_Default = My.Settings.ZonalLumensTable_TableView_Default
            ZonalLumensTable_TableView_Advanced = My.Settings.ZonalLumensTable_TableView_Advanced
        End Sub

        ''' <summary>
        ''' Loads two choices, each kept as a pair of separate Booleans: the table view (default or
        ''' advanced) and the value unit (CD or CDKLM). Both flags of each pair are read and written
        ''' independently.
        ''' </summary>
        Public Shared Sub Load_IntensityTable_Properties()
            IntensityTable_TableView_Default = My.Settings.IntensityTable_TableView_Default
            IntensityTable_TableView_Advanced = My.Settings.IntensityTable_TableView_Advanced
            IntensityTable_TableValues_CD = My.Settings.IntensityTable_TableValues_CD
            IntensityTable_TableValues_CDKLM = My.Settings.IntensityTable_TableValues_CDKLM
        End Sub

        ''' <summary>
        ''' Direct copy for the angles-and-lumens group. It pairs with
        ''' Save_AnglesAndLumens_Properties and Restore_AnglesAndLumens_Properties, which use the
        ''' same names.
        ''' </summary>
        Public Shared Sub Load_AnglesAndLumens_Properties()
            AnglesAndLumens_InverseCalculation = My.Settings.AnglesAndLumens_InverseCalculation
            AnglesAndLumens_TableView_Default = My.Settings.AnglesAndLumens_TableView_Default
            AnglesAndLumens_TableView_Advanced = My.Settings.AnglesAndLumens_TableView_Advanced
            AnglesAndLumens_AngleCalculation_MBCP = My.Settings.AnglesAndLumens_AngleCalculation_MBCP
            AnglesAndLumens_AngleCalculation_CBCP = My.Settings.AnglesAndLumens_AngleCalculation_CBCP
        End Sub

        ''' <summary>
        ''' Loads the automatic-correction switches, each with its _ToValue partner, and the
        ''' rounding values for the computed quantities. The setting names carry a
        ''' Properties_Default_ prefix that the variables lack. A new entry needs that prefix on the
        ''' settings side here and in Save_ProgramDefault_Properties.
        ''' </summary>
        Public Shared Sub Load_ProgramDefault_Properties()
            AutoCorr_NadirCandela = My.Settings.Properties_Default_AutoCorr_NadirCandela
            AutoCorr_ZenithCandela = My.Settings.Properties_Default_AutoCorr_ZenithCandela

            AutoCorr_InputWatts = My.Settings.Properties_Default_AutoCorr_InputWatts
            AutoCorr_InputWatts_ToValue = My.Settings.Properties_Default_AutoCorr_InputWatts_ToValue
            AutoCorr_NumberOfLamps = My.Settings.Properties_Default_AutoCorr_NumberOfLamps
            AutoCorr_NumberOfLamps_ToValue = My.Settings.Properties_Default_AutoCorr_NumberOfLamps_ToValue
            AutoCorr_CandellaMultiplier = My.Settings.Properties_Default_AutoCorr_CandellaMultiplier
            AutoCorr_CandellaMultiplier_ToValue = My.Settings.Properties_Default_AutoCorr_CandellaMultiplier_ToValue
            AutoCorr_BallastFactor = My.Settings.Properties_Default_AutoCorr_BallastFactor
            AutoCorr_BallastFactor_ToValue = My.Settings.Properties_Default_AutoCorr_BallastFactor_ToValue
            AutoCorr_BallastLampFactor = My.Settings.Properties_Default_AutoCorr_BallastLampFactor
            AutoCorr_BallastLampFactor_ToValue = My.Settings.Properties_Default_AutoCorr_BallastLampFactor_ToValue
            AutoCorr_NegativeIntensity = My.Settings.Properties_Default_AutoCorr_NegativeIntensity
            AutoCorr_NegativeIntensity_ToValue = My.Settings.Properties_Default_AutoCorr_NegativeIntensity_ToValue

            ' The rounding values loaded here default to 0 after a restore, except the zonal
            ' lumens table, which defaults to 1.
            DefaultProperties_TotalLumFlux_Round_ToValue = My.Settings.Properties_Default_TotalLumFlux_Round_ToValue
            DefaultProperties_DownLumFlux_Round_ToValue = My.Settings.Properties_Default_DownLumFlux_Round_ToValue
            DefaultProperties_UpLumFlux_Round_ToValue = My.Settings.Properties_Default_UpLumFlux_Round_ToValue
            DefaultProperties_CBCP_Round_ToValue = My.Settings.Properties_Default_CBCP_Round_ToValue
            DefaultProperties_MBCP_Round_ToValue = My.Settings.Properties_Default_MBCP_Round_ToValue
            DefaultProperties_ZonalLumensTable_Round_ToValue = My.Settings.Properties_Default_ZonalLumensTable_Round_ToValue
            DefaultProperties_IntensityTable_Round_ToValue = My.Settings.Properties_Default_IntensityTable_Round_ToValue
        End Sub

        ''' <summary>
        ''' Several variable names differ from their setting names. For example,
        ''' PolarDiagram_DefaultValuesInPolarDiagram_CD is stored as
        ''' PolarDiagram_Default_IntUnit_Cd, and PolarDiagram_Diagram_SublinesColor as
        ''' PolarDiagram_Default_SublinesColor. Save_PolarDiagram_Properties uses the same pairs, so
        ''' a rename must be made in both methods.
        ''' </summary>
        Public Shared Sub Load_PolarDiagram_Start_Properties()
            PolarDiagram_DefaultValuesInPolarDiagram_CD = My.Settings.PolarDiagram_Default_IntUnit_Cd
            PolarDiagram_DefaultValuesInPolarDiagram_CDKLM = My.Settings.PolarDiagram_Default_IntUnit_CdKlm

            PolarDiagram_ShowMaxIntensity = My.Settings.PolarDiagram_Default_ShowMaxIntensity
            PolarDiagram_ShowTotalLumen = My.Settings.PolarDiagram_Default_ShowTotalLumen

            PolarDiagram_ShowIntensityValues = My.Settings.PolarDiagram_Default_ShowIntensityValues
            PolarDiagram_ShowAngles = My.Settings.PolarDiagram_Default_ShowAngles
            PolarDiagram_ShowInformationOfPlanes = My.Settings.PolarDiagram_Default_ShowInformationOfPlanes
            PolarDiagram_ShowUnit = My.Settings.PolarDiagram_Default_ShowUnit

            ' Fonts and colours are assigned whole from the typed settings, with no parsing of
            ' names or values.
            PolarDiagram_AnglesFontType = My.Settings.PolarDiagram_Default_AnglesFontType
            PolarDiagram_InformationsFontType = My.Settings.PolarDiagram_Default_InformationsFontType
            PolarDiagram_ValuesFontType = My.Settings.PolarDiagram_Default_ValuesFontType
            PolarDiagram_UnitInformationFontType = My.Settings.PolarDiagram_Default_UnitFontType

            PolarDiagram_AnglesColor = My.Settings.PolarDiagram_Default_AnglesColor
            PolarDiagram_ValuesColor = My.Settings.PolarDiagram_Default_ValuesColor
            PolarDiagram_Values_BackGroundColor = My.Settings.PolarDiagram_Default_Values_BackgroundColor
            PolarDiagram_InformationsColor = My.Settings.PolarDiagram_Default_InformationsColor
            PolarDiagram_UnitInformation_Color = My.Settings.PolarDiagram_Default_UnitInformation_Color
            PolarDiagram_UnitInformation_BackgroundColor = My.Settings.PolarDiagram_Default_UnitInformation_BackgroundColor

            ' The two plane-pair pen colours are restored as black for C0–C180 and red for
            ' C90–C270, so the loaded values can give each pair its own colour.
            PolarDiagram_DefaultColorOfC0_180 = My.Settings.PolarDiagram_Default_PenColor_For_C0_C180
            PolarDiagram_DefaultColorOfC90_270 = My.Settings.PolarDiagram_Default_PenColor_For_C90_C270
            PolarDiagram_DefaultColor_RotatedDiagram = My.Settings.PolarDiagram_DefaultColor_RotatedDiagram
            PolarDiagram_BackGroundColor = My.Settings.PolarDiagram_BackGroundColor
            PolarDiagram_Diagram_BackgroundColor = My.Settings.PolarDiagram_Diagram_BackGroundColor
            PolarDiagram_Diagram_MainLines_Color = My.Settings.PolarDiagram_Diagram_MainLines_Color
            PolarDiagram_Diagram_BorderLines_Color = My.Settings.PolarDiagram_Diagram_BorderLinesColor
            PolarDiagram_Diagram_SublinesColor = My.Settings.PolarDiagram_Default_SublinesColor
        End Sub

        ''' <summary>
        ''' The ten LCS_*_FillColor variables are read from settings named LCSDiagram_*_FillColor,
        ''' which add "Diagram" to the prefix. Save_LCSDiagram_Properties uses the same mapping.
        ''' </summary>
        Public Shared Sub Load_LCSDiagram_Start_Properties()
            LCS_Diagram_BackGroundColor = My.Settings.LCS_Diagram_BackGroundColor
            LCS_Diagram_LineColor = My.Settings.LCS_Diagram_LineColor
            LCS_Diagram_ValueBackGroundColor = My.Settings.LCS_Diagram_ValueBackGroundColor

            LCS_Diagram_ShowAreaInformations = My.Settings.LCS_Diagram_ShowAreaInformations
            LCS_Diagram_ShowAngleInformations = My.Settings.LCS_Diagram_ShowAngleInformations
            LCS_Diagram_ShowValueInformations = My.Settings.LCS_Diagram_ShowValueInformations
            LCS_Diagram_ShowSideInformations = My.Settings.LCS_Diagram_ShowSideInformations

            LCS_Diagram_AreaInformationFontType = My.Settings.LCS_Diagram_AreaInformationFontType
            LCS_Diagram_SideInformationFontType = My.Settings.LCS_Diagram_SideInformationFontType
            LCS_Diagram_FluxValueInformationFontType = My.Settings.LCS_Diagram_FluxValueInformationFontType
            LCS_Diagram_AngleInformationFontType = My.Settings.LCS_Diagram_AngleInformationFontType

            LCS_Diagram_AreaInformationFontColor = My.Settings.LCS_Diagram_AreaInformationFontColor
            LCS_Diagram_SideInformationFontColor = My.Settings.LCS_Diagram_SideInformationFontColor
            LCS_Diagram_FluxValueInformationFontColor = My.Settings.LCS_Diagram_FluxValueInformationFontColor
            LCS_Diagram_AngleInformationFontColor = My.Settings.LCS_Diagram_AngleInformationFontColor

            LCS_FL_FillColor = My.Settings.LCSDiagram_FL_FillColor
            LCS_FM_FillColor = My.Settings.LCSDiagram_FM_FillColor
            LCS_FH_FillColor = My.Settings.LCSDiagram_FH_FillColor
            LCS_FVH_FillColor = My.Settings.LCSDiagram_FVH_FillColor
            LCS_BL_FillColor = My.Settings.LCSDiagram_BL_FillColor
            LCS_BM_FillColor = My.Settings.LCSDiagram_BM_FillColor
            LCS_BH_FillColor = My.Settings.LCSDiagram_BH_FillColor
            LCS_BVH_FillColor = My.Settings.LCSDiagram_BVH_FillColor
            LCS_UL_FillColor = My.Settings.LCSDiagram_UL_FillColor
            LCS_UH_FillColor = My.Settings.LCSDiagram_UH_FillColor

        End Sub

        ''' <summary>
        ''' The mounting-ratio variables are stored under settings named
        ''' CUDiagram_MountingStreetDIV…. The side-information colour uses the spelling CUDIagram in
        ''' both the variable and the setting. Keep these pairs identical here and in
        ''' Save_CUDiagram_Properties.
        ''' </summary>
        Public Shared Sub Load_CUDiagram_Start_Properties()

            CUDiagram_DiagramBackGroundColor = My.Settings.CUDiagram_DiagramBackGroundColor
            CUDiagram_PictureBoxBackGroundColor = My.Settings.CUDiagram_PictureBoxBackGroundColor
            CUDiagram_AxisLineColor = My.Settings.CUDiagram_AxisLineColor
            CUDiagram_SubLinesColor = My.Settings.CUDiagram_SubLinesColor
            CUDiagram_MainLinesColor = My.Settings.CUDiagram_MainLinesColor
            CUDiagram_HouseLineColor = My.Settings.CUDiagram_HouseLineColor
            CUDiagram_StreetLineColor = My.Settings.CUDiagram_StreetLineColor

            CUDiagram_InformationShow = My.Settings.CUDiagram_InformationShow
            CUDiagram_SideInformationShow = My.Settings.CUDiagram_SideInformationShow
            CUDiagram_FluxRatioInformationShow = My.Settings.CUDiagram_FluxRatioInformationShow
            CUDiagram_MountingRatioInformationShow = My.Settings.CUDiagram_MountingStreetDIVInformationShow

            CUDiagram_InformationFont = My.Settings.CUDiagram_InformationFont
            CUDiagram_SideInformationFont = My.Settings.CUDiagram_SideInformationFont
            CUDiagram_FluxRatioInformationFont = My.Settings.CUDiagram_FluxRatioInformationFont
            CUDiagram_MountingRatioInformationFont = My.Settings.CUDiagram_MountingStreetDIVInformationFont

            CUDiagram_InformationColor = My.Settings.CUDiagram_InformationColor
            CUDIagram_SideInformationColor = My.Settings.CUDIagram_SideInformationColor
            CUDiagram_FluxRatioInformationFontColor = My.Settings.CUDiagram_FluxRatioInformationFontColor
            CUDiagram_MountingRatioInformationColor = My.Settings.CUDiagram_MountingStreetDIVInformationColor

        End Sub

        ''' <summary>
        ''' Reads twelve Show flags for the comparison view, one per statistic or quantity. The
        ''' names match the settings exactly.
        ''' </summary>
        Public Shared Sub Load_Comparation_Start_Properties()
            Comparation_ShowAverage = My.Settings.Comparation_ShowAverage
            Comparation_ShowSTDEV = My.Settings.Comparation_ShowSTDEV
            Comparation_ShowSTDEVPercent = My.Settings.Comparation_ShowSTDEVPercent
            Comparation_ShowMAX = My.Settings.Comparation_ShowMAX
            Comparation_ShowMIN = My.Settings.Comparation_ShowMIN
            Comparation_ShowMAX_MIN = My.Settings.Comparation_ShowMAX_MIN
            Comparation_ShowTotalFlux = My.Settings.Comparation_ShowTotalFlux
            Comparation_ShowDownFlux = My.Settings.Comparation_ShowDownFlux
            Comparation_ShowUpFlux = My.Settings.Comparation_ShowUpFlux
            Comparation_ShowMBCP = My.Settings.Comparation_ShowMBCP
            Comparation_ShowCBCP = My.Settings.Comparation_ShowCBCP
            Comparation_ShowZonalLumens = My.Settings.Comparation_ShowZonalLumens
        End Sub

        ''' <summary>
        ''' Rebuilds the two-column keyword table from one text setting. The text is a flat list of
        ''' pieces joined by "//---+++---//", read in pairs of keyword then value. This is the
        ''' format Save_KeywordsManager_Properties writes.
        ''' </summary>
        Public Shared Sub Load_KeywordsManager_Start_Properties()

            Dim _temp_defaultKeywords As String = My.Settings.KeywordsManager_DefaultKeywords
            Dim _merge_tempDefaultKeywords() As String = {}

            Dim _defaultKeywords(,) As String = {}

            ' RemoveEmptyEntries drops the empty piece after the trailing separator. An empty
            ' value still survives, because the save writes it as a single space, which is not
            ' empty. Example: "[TEST]//---+++---// //---+++---//[LAMP]//---+++---//X//---+++---//"
            ' splits into "[TEST]", " ", "[LAMP]" and "X".
            _merge_tempDefaultKeywords = _temp_defaultKeywords.Split(New String() {"//---+++---//"}, StringSplitOptions.RemoveEmptyEntries)

            ' Sizes the table to one row per pair, with two columns. With the four pieces above, 4
            ' / 2 - 1 = 1, giving rows 0 and 1. An empty setting gives zero pieces and an upper
            ' bound of -1: a table with no rows, and the loop below does not run.
            ReDim _defaultKeywords(_merge_tempDefaultKeywords.Length / 2 - 1, 1)

            ' Steps through the pieces two at a time. Piece i is the keyword and piece i + 1 its
            ' value, and both go into row i / 2. In the example, i = 2 puts "[LAMP]" and "X" into
            ' row 1.
            For i As Integer = 0 To _merge_tempDefaultKeywords.Length - 1 Step 2

                ' Trim removes the single space written for an empty value, so the value comes
                ' back as "". It also removes any padding around keywords.
                _defaultKeywords(i / 2, 0) = _merge_tempDefaultKeywords(i).Trim
                _defaultKeywords(i / 2, 1) = _merge_tempDefaultKeywords(i + 1).Trim

            Next

            ' Replaces the shared table as a whole rather than editing the previous array in
            ' place.
            KeywordsManager_DefaultKeywords = _defaultKeywords
        End Sub

        ''' <summary>
        ''' Loads the roadway isolux diagram values. Scalars and colours are copied directly. The
        ''' house-and-street flag is the exception: its setting keeps the
        ''' RoadwayIsoluxDiagramProperty_ prefix, unlike the other settings in this group.
        ''' </summary>
        Public Shared Sub loadRoadwayIsoluxDiagramProperties()

            RoadwayIsoluxDiagramProperty_MH = My.Settings.RoadwayIsoluxDiagram_MH
            RoadwayIsoluxDiagramProperty_unitOfMH = My.Settings.RoadwayIsoluxDiagram_unitOfMH
            RoadwayIsoluxDiagramProperty_rangeOfMH = My.Settings.RoadwayIsoluxDiagram_rangeOfMH
            RoadwayIsoluxDiagramProperty_showPositionOfMBCP = My.Settings.RoadwayIsoluxDiagram_showPositionOfMBCP
            RoadwayIsoluxDiagramProperty_MBCPColor = My.Settings.RoadwayIsoluxDiagram_MBCPColor
            RoadwayIsoluxDiagramProperty_bgColor = My.Settings.RoadwayIsoluxDiagram_bgColor
            RoadwayIsoluxDiagramProperty_bgDiagramColor = My.Settings.RoadwayIsoluxDiagram_bgDiagramColor
            RoadwayIsoluxDiagramProperty_diagramFrameColor = My.Settings.RoadwayIsoluxDiagram_diagramFrameColor
            RoadwayIsoluxDiagramProperty_subLineColor = My.Settings.RoadwayIsoluxDiagram_subLineColor
            RoadwayIsoluxDiagramProperty_mainLineColor = My.Settings.RoadwayIsoluxDiagram_mainLineColor
            RoadwayIsoluxDiagramProperty_fontStyle = My.Settings.RoadwayIsoluxDiagram_fontStyle
            RoadwayIsoluxDiagramProperty_fontColor = My.Settings.RoadwayIsoluxDiagram_fontColor
            RoadwayIsoluxDiagramProperty_showHouseAndStreetSide = My.Settings.RoadwayIsoluxDiagramProperty_showHouseAndStreetSide

            ' The contour levels are kept as one text setting. The library helper first splits it
            ' into a string array, and convertStringArrayTo then produces the array type named by
            ' its second argument, here Double(). saveRoadwayIsoluxDiagramProperties writes this
            ' text, so both methods must agree on its format.
            Dim _roadwayIsoluxDiagramProperty_contourLines() As String = libcore.GlobalFunctions.StringOperations.getValuesArrayFromMySettingsString(My.Settings.RoadwayIsoluxDiagram_contourLines)
            Dim _roadwayIsoluxDiagramProperty_contourLines_double() As Double = libcore.GlobalFunctions.StringOperations.convertStringArrayTo(_roadwayIsoluxDiagramProperty_contourLines, "Double()")
            RoadwayIsoluxDiagramProperty_contourLines = _roadwayIsoluxDiagramProperty_contourLines_double


            ' The contour colours take the same two-step path, with "Color()" as the target type.
            ' The text comes from convertColorArrayToStringArray and
            ' setMySettingsStringFromValuesArray on the save side.
            Dim _roadwayIsoluxDiagramProperty_contourLineColors() As String = libcore.GlobalFunctions.StringOperations.getValuesArrayFromMySettingsString(My.Settings.RoadwayIsoluxDiagram_contourLineColors)
            Dim _roadwayIsoluxDiagramProperty_contourLineColors_colors() As Color = libcore.GlobalFunctions.StringOperations.convertStringArrayTo(_roadwayIsoluxDiagramProperty_contourLineColors, "Color()")
            RoadwayIsoluxDiagramProperty_contourLineColors = _roadwayIsoluxDiagramProperty_contourLineColors_colors
        End Sub

    End Class


    ''' <summary>
    ''' Puts the shared variables back to hard-coded factory values. Nothing here touches
    ''' My.Settings, so a restore is lost at the next start unless a SaveProperties method runs
    ''' afterwards. The update-check date and the product key are left as they are.
    ''' </summary>
    Public Class RestoreProperties

        ''' <summary>
        ''' Resets each group in turn. Every group assigns constants to its own variables, so the
        ''' order does not change the result.
        ''' </summary>
        Public Shared Sub RestoreAppAllProperties()
            Restore_ProgramDefault_Properties()
            Restore_ZonalLumensTable_Properties()
            Restore_IntensityTable_Properties()
            Restore_CUDiagram_Properties()
            Restore_LCSDiagram_Properties()
            Restore_PolarDiagram_Properties()
            Restore_KeywordsManager_Properties()
            Restore_Comparation_Properties()
            Restore_KeywordsManager_Properties()
            Restore_UpdateManager_Properties()

            restoreRoadwayIsoluxDiagramProperties()
        End Sub

        ''' <summary>
        ''' Restores only the interval; update_check_last_date keeps its current value.
        ''' Restore_ProgramDefault_Properties also sets this interval to 10.
        ''' </summary>
        Public Shared Sub Restore_UpdateManager_Properties()
            update_check_interval_property = 10
        End Sub

        ''' <summary>
        ''' Exactly one flag of the pair is set True: the default view is on and the advanced view
        ''' is off.
        ''' </summary>
        Public Shared Sub Restore_ZonalLumensTable_Properties()
            ZonalLumensTable_TableView_Default = True
            ZonalLumensTable_TableView_Advanced = False
        End Sub

        ''' <summary>
        ''' Default view and CD values are on; the advanced view and CDKLM are off.
        ''' </summary>
        Public Shared Sub Restore_IntensityTable_Properties()
            IntensityTable_TableView_Default = True
            IntensityTable_TableView_Advanced = False
            IntensityTable_TableValues_CD = True
            IntensityTable_TableValues_CDKLM = False
        End Sub

        ''' <summary>
        ''' Defaults are inverse calculation off, the default table view, and angle calculation from
        ''' MBCP rather than CBCP.
        ''' </summary>
        Public Shared Sub Restore_AnglesAndLumens_Properties()
            AnglesAndLumens_InverseCalculation = False
            AnglesAndLumens_TableView_Default = True
            AnglesAndLumens_TableView_Advanced = False
            AnglesAndLumens_AngleCalculation_MBCP = True
            AnglesAndLumens_AngleCalculation_CBCP = False
        End Sub

        ''' <summary>
        ''' Turns every correction switch on. Their _ToValue partners become 1 for the lamp count;
        ''' 1.0 for the watts, candela multiplier, ballast factor and ballast-lamp factor; and 0 for
        ''' negative intensity.
        ''' </summary>
        Public Shared Sub Restore_ProgramDefault_Properties()

            AutoCorr_NadirCandela = True
            AutoCorr_ZenithCandela = True
            AutoCorr_InputWatts = True
            AutoCorr_InputWatts_ToValue = 1.0
            AutoCorr_NumberOfLamps = True
            AutoCorr_NumberOfLamps_ToValue = 1
            AutoCorr_CandellaMultiplier = True
            AutoCorr_CandellaMultiplier_ToValue = 1.0
            AutoCorr_BallastFactor = True
            AutoCorr_BallastFactor_ToValue = 1.0
            AutoCorr_BallastLampFactor = True
            AutoCorr_BallastLampFactor_ToValue = 1.0
            AutoCorr_NegativeIntensity = True
            AutoCorr_NegativeIntensity_ToValue = 0

            ' All rounding values go to 0 except the zonal lumens table, which is set to 1 a few
            ' lines below.
            DefaultProperties_TotalLumFlux_Round_ToValue = 0
            DefaultProperties_DownLumFlux_Round_ToValue = 0
            DefaultProperties_UpLumFlux_Round_ToValue = 0
            DefaultProperties_CBCP_Round_ToValue = 0
            DefaultProperties_MBCP_Round_ToValue = 0
            DefaultProperties_ZonalLumensTable_Round_ToValue = 1
            DefaultProperties_IntensityTable_Round_ToValue = 0

            ' Also resets the update-check interval, so a restore of this group touches update
            ' behaviour as well as photometric defaults.
            update_check_interval_property = 10

        End Sub

        ''' <summary>
        ''' Restores units, visibility flags, fonts and colours for the polar diagram. Each Font is
        ''' a new object, so the shared variables end up holding new fonts rather than modified
        ''' ones.
        ''' </summary>
        Public Shared Sub Restore_PolarDiagram_Properties()

            PolarDiagram_DefaultValuesInPolarDiagram_CD = True
            PolarDiagram_DefaultValuesInPolarDiagram_CDKLM = False

            PolarDiagram_ShowMaxIntensity = True
            PolarDiagram_ShowTotalLumen = True
            PolarDiagram_ShowIntensityValues = True
            PolarDiagram_ShowAngles = True
            PolarDiagram_ShowInformationOfPlanes = True
            PolarDiagram_ShowUnit = True

            ' All four text elements use 8-point regular Microsoft Sans Serif.
            PolarDiagram_AnglesFontType = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            PolarDiagram_InformationsFontType = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            PolarDiagram_ValuesFontType = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            PolarDiagram_UnitInformationFontType = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

            PolarDiagram_AnglesColor = Color.Black
            PolarDiagram_ValuesColor = Color.Black
            PolarDiagram_Values_BackGroundColor = Color.White
            PolarDiagram_InformationsColor = Color.Black
            PolarDiagram_UnitInformation_Color = Color.Black
            PolarDiagram_UnitInformation_BackgroundColor = Color.White

            PolarDiagram_DefaultColorOfC0_180 = Color.Black
            ' The two main plane pairs get different default pens, black and red, so the two
            ' curves are drawn in different colours.
            PolarDiagram_DefaultColorOfC90_270 = Color.Red
            PolarDiagram_DefaultColor_RotatedDiagram = Color.Black
            PolarDiagram_BackGroundColor = Color.White
            PolarDiagram_Diagram_BackgroundColor = Color.White
            PolarDiagram_Diagram_MainLines_Color = Color.Black
            PolarDiagram_Diagram_BorderLines_Color = Color.Black
            ' Sublines use light grey (224, 224, 224), the same value that
            ' Restore_CUDiagram_Properties uses for its sublines.
            PolarDiagram_Diagram_SublinesColor = Color.FromArgb(224, 224, 224)
        End Sub

        ''' <summary>
        ''' Defaults are white backgrounds, black lines and text, and all four information layers
        ''' shown. Area and side labels are bold; flux-value and angle labels are regular.
        ''' </summary>
        Public Shared Sub Restore_LCSDiagram_Properties()

            LCS_Diagram_BackGroundColor = Color.White
            LCS_Diagram_LineColor = Color.Black
            LCS_Diagram_ValueBackGroundColor = Color.White

            LCS_Diagram_ShowAreaInformations = True
            LCS_Diagram_ShowAngleInformations = True
            LCS_Diagram_ShowValueInformations = True
            LCS_Diagram_ShowSideInformations = True

            LCS_Diagram_AreaInformationFontType = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            LCS_Diagram_SideInformationFontType = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            LCS_Diagram_FluxValueInformationFontType = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            LCS_Diagram_AngleInformationFontType = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

            LCS_Diagram_AreaInformationFontColor = Color.Black
            LCS_Diagram_SideInformationFontColor = Color.Black
            LCS_Diagram_FluxValueInformationFontColor = Color.Black
            LCS_Diagram_AngleInformationFontColor = Color.Black

            ' Each zone fill colour is an explicit RGB triple. Changing one here changes only the
            ' restore default, not a value already saved in settings.
            LCS_FL_FillColor = Color.FromArgb(101, 192, 71)
            LCS_FM_FillColor = Color.FromArgb(49, 174, 73)
            LCS_FH_FillColor = Color.FromArgb(64, 142, 70)
            LCS_FVH_FillColor = Color.FromArgb(39, 86, 43)
            LCS_BL_FillColor = Color.FromArgb(58, 88, 173)
            LCS_BM_FillColor = Color.FromArgb(66, 83, 172)
            LCS_BH_FillColor = Color.FromArgb(38, 48, 100)
            LCS_BVH_FillColor = Color.FromArgb(20, 26, 54)
            LCS_UL_FillColor = Color.FromArgb(227, 40, 45)
            LCS_UH_FillColor = Color.FromArgb(120, 16, 18)

        End Sub

        ''' <summary>
        ''' Defaults are a red house line, a blue street line and all information shown. Side
        ''' information uses bold 8-point Microsoft Sans Serif; the other labels use the regular
        ''' style.
        ''' </summary>
        Public Shared Sub Restore_CUDiagram_Properties()

            CUDiagram_PictureBoxBackGroundColor = Color.White
            CUDiagram_DiagramBackGroundColor = Color.White
            CUDiagram_AxisLineColor = Color.Black
            CUDiagram_SubLinesColor = Color.FromArgb(224, 224, 224)
            CUDiagram_MainLinesColor = Color.Black
            CUDiagram_HouseLineColor = Color.Red
            CUDiagram_StreetLineColor = Color.Blue

            CUDiagram_InformationShow = True
            CUDiagram_FluxRatioInformationShow = True
            CUDiagram_MountingRatioInformationShow = True
            CUDiagram_SideInformationShow = True

            CUDiagram_InformationFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            CUDiagram_SideInformationFont = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
            CUDiagram_FluxRatioInformationFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
            CUDiagram_MountingRatioInformationFont = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)

            CUDiagram_InformationColor = Color.Black
            CUDiagram_MountingRatioInformationColor = Color.Black
            CUDiagram_FluxRatioInformationFontColor = Color.Black
            CUDIagram_SideInformationColor = Color.Black

        End Sub

        ''' <summary>
        ''' Turns on every comparison column.
        ''' </summary>
        Public Shared Sub Restore_Comparation_Properties()
            Comparation_ShowAverage = True
            Comparation_ShowSTDEV = True
            Comparation_ShowSTDEVPercent = True
            Comparation_ShowMAX = True
            Comparation_ShowMIN = True
            Comparation_ShowMAX_MIN = True
            Comparation_ShowTotalFlux = True
            Comparation_ShowDownFlux = True
            Comparation_ShowUpFlux = True
            Comparation_ShowMBCP = True
            Comparation_ShowCBCP = True
            Comparation_ShowZonalLumens = True
        End Sub

        ''' <summary>
        ''' Replaces the keyword table with twenty fixed bracketed keywords, each with an empty
        ''' value. Save_KeywordsManager_Properties writes empty values as a space, so this table
        ''' keeps its twenty rows through a save and load.
        ''' </summary>
        Public Shared Sub Restore_KeywordsManager_Properties()
            Dim _defaultKeywords(,) As String = {{"[TEST]", ""}, {"[TESTLAB]", ""}, {"[TESTDATE]", ""}, {"[NEARFIELD]", ""},
                                                                    {"[MANUFAC]", ""}, {"[LUMCAT]", ""}, {"[LUMINAIRE]", ""}, {"[LAMPCAT]", ""}, {"[LAMP]", ""}, {"[BALLAST]", ""},
                                                                    {"[BALLASTCAT]", ""}, {"[MAINTCAT]", ""}, {"[DISTRIBUTION]", ""}, {"[FLASHAREA]", ""}, {"[COLORCONSTANT]", ""},
                                                                    {"[LAMPPOSITION]", ""}, {"[ISSUEDATE]", ""}, {"[OTHER]", ""}, {"[SEARCH]", ""}, {"[MORE]", ""}}

            ' The result is 20 rows by 2 columns: column 0 holds the keyword and column 1 its
            ' value.
            KeywordsManager_DefaultKeywords = _defaultKeywords
        End Sub

        ''' <summary>
        ''' Defaults are mounting height 25 in "ft" with a range of 5, the MBCP position shown in
        ''' red, white backgrounds, a black frame, gray grid lines, and black 12-point Arial text.
        ''' </summary>
        Public Shared Sub restoreRoadwayIsoluxDiagramProperties()

            RoadwayIsoluxDiagramProperty_MH = 25
            RoadwayIsoluxDiagramProperty_unitOfMH = "ft"
            RoadwayIsoluxDiagramProperty_rangeOfMH = 5
            RoadwayIsoluxDiagramProperty_showPositionOfMBCP = True
            RoadwayIsoluxDiagramProperty_MBCPColor = Color.Red
            ' The contour levels rise from 0.1 to 50 in a 1-2-5 step per decade. On save they are
            ' turned into text through convertDoubleArrayToStringArray.
            RoadwayIsoluxDiagramProperty_contourLines = {0.1, 0.2, 0.5, 1, 2, 5, 10, 20, 50}
            ' The contour colours are built from ARGB hex strings by the library helper each time
            ' this runs, producing a new Color array.
            RoadwayIsoluxDiagramProperty_contourLineColors = {libcore.GlobalFunctions.ColorOperations.convertHexToRGB("#ffcf1d1d"), libcore.GlobalFunctions.ColorOperations.convertHexToRGB("#ffbe212e"), libcore.GlobalFunctions.ColorOperations.convertHexToRGB("#ffae253f"), libcore.GlobalFunctions.ColorOperations.convertHexToRGB("#ff9d284c"), libcore.GlobalFunctions.ColorOperations.convertHexToRGB("#ff8c2c60"), libcore.GlobalFunctions.ColorOperations.convertHexToRGB("#ff7c3071"), libcore.GlobalFunctions.ColorOperations.convertHexToRGB("#ff6b3482"), libcore.GlobalFunctions.ColorOperations.convertHexToRGB("#ff5a3792"), libcore.GlobalFunctions.ColorOperations.convertHexToRGB("#ff4a3ba3"), libcore.GlobalFunctions.ColorOperations.convertHexToRGB("#ff393fb4")}
            RoadwayIsoluxDiagramProperty_bgColor = Color.White
            RoadwayIsoluxDiagramProperty_bgDiagramColor = Color.White
            RoadwayIsoluxDiagramProperty_diagramFrameColor = Color.Black
            RoadwayIsoluxDiagramProperty_subLineColor = Color.Gray
            RoadwayIsoluxDiagramProperty_mainLineColor = Color.Gray
            ' This Font constructor takes no style argument, so the style is regular.
            RoadwayIsoluxDiagramProperty_fontStyle = New Font("Arial", 12)
            RoadwayIsoluxDiagramProperty_fontColor = Color.Black
            RoadwayIsoluxDiagramProperty_showHouseAndStreetSide = True

        End Sub

    End Class


    ''' <summary>
    ''' Writes the shared variables back into My.Settings. Every group method ends with its own Save
    ''' and Reload, so one dialog can call its group's method alone and still reach disk. The
    ''' product key and the update-check date are not written by any method here.
    ''' </summary>
    Public Class SaveProperties

        ''' <summary>
        ''' Calls the group savers in order. Because each one saves and reloads, the settings file
        ''' is written once per group rather than once overall.
        ''' </summary>
        Public Shared Sub SaveAppAllProperties()
            Save_ProgramDefault_Properties()
            Save_ZonalLumensTable_Properties()
            Save_IntensityTable_Properties()
            Save_PolarDiagram_Properties()
            Save_LCSDiagram_Properties()
            Save_CUDiagram_Properties()
            Save_Comparation_Properties()
            Save_KeywordsManager_Properties()
            Save_UpdateManager_Properties()

            saveRoadwayIsoluxDiagramProperties()
        End Sub

        ''' <summary>
        ''' Mirrors Load_ProgramDefault_Properties, sending each variable to its Properties_Default_
        ''' setting. A value added to only one of the two methods is either not persisted or not
        ''' read back at start.
        ''' </summary>
        Public Shared Sub Save_ProgramDefault_Properties()

            My.Settings.Properties_Default_AutoCorr_NadirCandela = AutoCorr_NadirCandela
            My.Settings.Properties_Default_AutoCorr_ZenithCandela = AutoCorr_ZenithCandela
            My.Settings.Properties_Default_AutoCorr_InputWatts = AutoCorr_InputWatts
            My.Settings.Properties_Default_AutoCorr_InputWatts_ToValue = AutoCorr_InputWatts_ToValue
            My.Settings.Properties_Default_AutoCorr_NumberOfLamps = AutoCorr_NumberOfLamps
            My.Settings.Properties_Default_AutoCorr_NumberOfLamps_ToValue = AutoCorr_NumberOfLamps_ToValue
            My.Settings.Properties_Default_AutoCorr_CandellaMultiplier = AutoCorr_CandellaMultiplier
            My.Settings.Properties_Default_AutoCorr_CandellaMultiplier_ToValue = AutoCorr_CandellaMultiplier_ToValue
            My.Settings.Properties_Default_AutoCorr_BallastFactor = AutoCorr_BallastFactor
            My.Settings.Properties_Default_AutoCorr_BallastFactor_ToValue = AutoCorr_BallastFactor_ToValue
            My.Settings.Properties_Default_AutoCorr_BallastLampFactor = AutoCorr_BallastLampFactor
            My.Settings.Properties_Default_AutoCorr_BallastLampFactor_ToValue = AutoCorr_BallastLampFactor_ToValue
            My.Settings.Properties_Default_AutoCorr_NegativeIntensity = AutoCorr_NegativeIntensity
            My.Settings.Properties_Default_AutoCorr_NegativeIntensity_ToValue = AutoCorr_NegativeIntensity_ToValue
            My.Settings.Properties_Default_TotalLumFlux_Round_ToValue = DefaultProperties_TotalLumFlux_Round_ToValue
            My.Settings.Properties_Default_DownLumFlux_Round_ToValue = DefaultProperties_DownLumFlux_Round_ToValue
            My.Settings.Properties_Default_UpLumFlux_Round_ToValue = DefaultProperties_UpLumFlux_Round_ToValue
            My.Settings.Properties_Default_CBCP_Round_ToValue = DefaultProperties_CBCP_Round_ToValue
            My.Settings.Properties_Default_MBCP_Round_ToValue = DefaultProperties_MBCP_Round_ToValue
            My.Settings.Properties_Default_ZonalLumensTable_Round_ToValue = DefaultProperties_ZonalLumensTable_Round_ToValue
            My.Settings.Properties_Default_IntensityTable_Round_ToValue = DefaultProperties_IntensityTable_Round_ToValue

            ' Save persists the changed user settings. Reload then reads them back, so later reads
            ' of My.Settings match what is on disk, and any unsaved change to another setting is
            ' discarded.
            My.Settings.Save()
            My.Settings.Reload()
        End Sub

        ''' <summary>
        ''' Writes only the interval; update_check_last_date is not saved by this method.
        ''' </summary>
        Public Shared Sub Save_UpdateManager_Properties()
            My.Settings.update_check_interval_property = update_check_interval_property

            My.Settings.Save()
            My.Settings.Reload()
        End Sub

        ''' <summary>
        ''' Writes both view flags as they are, even if both are True or both False; the pairing is
        ''' not enforced here.
        ''' </summary>
        Public Shared Sub Save_ZonalLumensTable_Properties()
            My.Settings.ZonalLumensTable_TableView_Default = ZonalLumensTable_TableView_Default
            My.Settings.ZonalLumensTable_TableView_Advanced = ZonalLumensTable_TableView_Advanced

            My.Settings.Save()
            My.Settings.Reload()
        End Sub

        ''' <summary>
        ''' Writes the view flags and unit flags exactly as held in the shared variables.
        ''' </summary>
        Public Shared Sub Save_IntensityTable_Properties()
            My.Settings.IntensityTable_TableView_Default = IntensityTable_TableView_Default
            My.Settings.IntensityTable_TableView_Advanced = IntensityTable_TableView_Advanced
            My.Settings.IntensityTable_TableValues_CD = IntensityTable_TableValues_CD
            My.Settings.IntensityTable_TableValues_CDKLM = IntensityTable_TableValues_CDKLM

            My.Settings.Save()
            My.Settings.Reload()
        End Sub

        ''' <summary>
        ''' Save counterpart of Load_AnglesAndLumens_Properties, using identical names on both
        ''' sides.
        ''' </summary>
        Public Shared Sub Save_AnglesAndLumens_Properties()
            My.Settings.AnglesAndLumens_InverseCalculation = AnglesAndLumens_InverseCalculation
            My.Settings.AnglesAndLumens_TableView_Default = AnglesAndLumens_TableView_Default
            My.Settings.AnglesAndLumens_TableView_Advanced = AnglesAndLumens_TableView_Advanced
            My.Settings.AnglesAndLumens_AngleCalculation_MBCP = AnglesAndLumens_AngleCalculation_MBCP
            My.Settings.AnglesAndLumens_AngleCalculation_CBCP = AnglesAndLumens_AngleCalculation_CBCP

            My.Settings.Save()
            My.Settings.Reload()
        End Sub

        ''' <summary>
        ''' Uses the same variable-to-setting pairs as Load_PolarDiagram_Start_Properties, including
        ''' the renamed IntUnit, PenColor and Sublines settings.
        ''' </summary>
        Public Shared Sub Save_PolarDiagram_Properties()
            My.Settings.PolarDiagram_Default_IntUnit_Cd = PolarDiagram_DefaultValuesInPolarDiagram_CD
            My.Settings.PolarDiagram_Default_IntUnit_CdKlm = PolarDiagram_DefaultValuesInPolarDiagram_CDKLM

            My.Settings.PolarDiagram_Default_ShowMaxIntensity = PolarDiagram_ShowMaxIntensity
            My.Settings.PolarDiagram_Default_ShowTotalLumen = PolarDiagram_ShowTotalLumen

            My.Settings.PolarDiagram_Default_ShowIntensityValues = PolarDiagram_ShowIntensityValues
            My.Settings.PolarDiagram_Default_ShowAngles = PolarDiagram_ShowAngles
            My.Settings.PolarDiagram_Default_ShowInformationOfPlanes = PolarDiagram_ShowInformationOfPlanes
            My.Settings.PolarDiagram_Default_ShowUnit = PolarDiagram_ShowUnit

            My.Settings.PolarDiagram_Default_AnglesFontType = PolarDiagram_AnglesFontType
            My.Settings.PolarDiagram_Default_InformationsFontType = PolarDiagram_InformationsFontType
            My.Settings.PolarDiagram_Default_ValuesFontType = PolarDiagram_ValuesFontType
            My.Settings.PolarDiagram_Default_UnitFontType = PolarDiagram_UnitInformationFontType

            My.Settings.PolarDiagram_Default_AnglesColor = PolarDiagram_AnglesColor
            My.Settings.PolarDiagram_Default_ValuesColor = PolarDiagram_ValuesColor
            My.Settings.PolarDiagram_Default_Values_BackgroundColor = PolarDiagram_Values_BackGroundColor
            My.Settings.PolarDiagram_Default_InformationsColor = PolarDiagram_InformationsColor
            My.Settings.PolarDiagram_Default_UnitInformation_Color = PolarDiagram_UnitInformation_Color
            My.Settings.PolarDiagram_Default_UnitInformation_BackgroundColor = PolarDiagram_UnitInformation_BackgroundColor

            My.Settings.PolarDiagram_Default_PenColor_For_C0_C180 = PolarDiagram_DefaultColorOfC0_180
            My.Settings.PolarDiagram_Default_PenColor_For_C90_C270 = PolarDiagram_DefaultColorOfC90_270
            My.Settings.PolarDiagram_DefaultColor_RotatedDiagram = PolarDiagram_DefaultColor_RotatedDiagram
            My.Settings.PolarDiagram_BackGroundColor = PolarDiagram_BackGroundColor
            My.Settings.PolarDiagram_Diagram_BackGroundColor = PolarDiagram_Diagram_BackgroundColor
            My.Settings.PolarDiagram_Diagram_MainLines_Color = PolarDiagram_Diagram_MainLines_Color
            My.Settings.PolarDiagram_Diagram_BorderLinesColor = PolarDiagram_Diagram_BorderLines_Color
            My.Settings.PolarDiagram_Default_SublinesColor = PolarDiagram_Diagram_SublinesColor

            My.Settings.Save()
            My.Settings.Reload()
        End Sub

        ''' <summary>
        ''' Writes the LCS variables to their LCS_Diagram_ and LCSDiagram_ settings, matching
        ''' Load_LCSDiagram_Start_Properties name for name.
        ''' </summary>
        Public Shared Sub Save_LCSDiagram_Properties()
            My.Settings.LCS_Diagram_BackGroundColor = LCS_Diagram_BackGroundColor
            My.Settings.LCS_Diagram_LineColor = LCS_Diagram_LineColor
            My.Settings.LCS_Diagram_ValueBackGroundColor = LCS_Diagram_ValueBackGroundColor

            My.Settings.LCS_Diagram_ShowAngleInformations = LCS_Diagram_ShowAngleInformations
            My.Settings.LCS_Diagram_ShowAreaInformations = LCS_Diagram_ShowAreaInformations
            My.Settings.LCS_Diagram_ShowValueInformations = LCS_Diagram_ShowValueInformations
            My.Settings.LCS_Diagram_ShowSideInformations = LCS_Diagram_ShowSideInformations

            My.Settings.LCS_Diagram_AreaInformationFontType = LCS_Diagram_AreaInformationFontType
            My.Settings.LCS_Diagram_SideInformationFontType = LCS_Diagram_SideInformationFontType
            My.Settings.LCS_Diagram_FluxValueInformationFontType = LCS_Diagram_FluxValueInformationFontType
            My.Settings.LCS_Diagram_AngleInformationFontType = LCS_Diagram_AngleInformationFontType

            My.Settings.LCS_Diagram_AreaInformationFontColor = LCS_Diagram_AreaInformationFontColor
            My.Settings.LCS_Diagram_SideInformationFontColor = LCS_Diagram_SideInformationFontColor
            My.Settings.LCS_Diagram_FluxValueInformationFontColor = LCS_Diagram_FluxValueInformationFontColor
            My.Settings.LCS_Diagram_AngleInformationFontColor = LCS_Diagram_AngleInformationFontColor

            My.Settings.LCSDiagram_FL_FillColor = LCS_FL_FillColor
            My.Settings.LCSDiagram_FM_FillColor = LCS_FM_FillColor
            My.Settings.LCSDiagram_FH_FillColor = LCS_FH_FillColor
            My.Settings.LCSDiagram_FVH_FillColor = LCS_FVH_FillColor
            My.Settings.LCSDiagram_BL_FillColor = LCS_BL_FillColor
            My.Settings.LCSDiagram_BM_FillColor = LCS_BM_FillColor
            My.Settings.LCSDiagram_BH_FillColor = LCS_BH_FillColor
            My.Settings.LCSDiagram_BVH_FillColor = LCS_BVH_FillColor
            My.Settings.LCSDiagram_UL_FillColor = LCS_UL_FillColor
            My.Settings.LCSDiagram_UH_FillColor = LCS_UH_FillColor

            My.Settings.Save()
            My.Settings.Reload()
        End Sub

        ''' <summary>
        ''' Writes the mounting-ratio values to the MountingStreetDIV settings, the same ones
        ''' Load_CUDiagram_Start_Properties reads.
        ''' </summary>
        Public Shared Sub Save_CUDiagram_Properties()
            My.Settings.CUDiagram_DiagramBackGroundColor = CUDiagram_DiagramBackGroundColor
            My.Settings.CUDiagram_PictureBoxBackGroundColor = CUDiagram_PictureBoxBackGroundColor
            My.Settings.CUDiagram_AxisLineColor = CUDiagram_AxisLineColor
            My.Settings.CUDiagram_SubLinesColor = CUDiagram_SubLinesColor
            My.Settings.CUDiagram_MainLinesColor = CUDiagram_MainLinesColor
            My.Settings.CUDiagram_HouseLineColor = CUDiagram_HouseLineColor
            My.Settings.CUDiagram_StreetLineColor = CUDiagram_StreetLineColor

            My.Settings.CUDiagram_InformationShow = CUDiagram_InformationShow
            My.Settings.CUDiagram_SideInformationShow = CUDiagram_SideInformationShow
            My.Settings.CUDiagram_FluxRatioInformationShow = CUDiagram_FluxRatioInformationShow
            My.Settings.CUDiagram_MountingStreetDIVInformationShow = CUDiagram_MountingRatioInformationShow

            My.Settings.CUDiagram_InformationFont = CUDiagram_InformationFont
            My.Settings.CUDiagram_SideInformationFont = CUDiagram_SideInformationFont
            My.Settings.CUDiagram_FluxRatioInformationFont = CUDiagram_FluxRatioInformationFont
            My.Settings.CUDiagram_MountingStreetDIVInformationFont = CUDiagram_MountingRatioInformationFont

            My.Settings.CUDiagram_InformationColor = CUDiagram_InformationColor
            My.Settings.CUDIagram_SideInformationColor = CUDIagram_SideInformationColor
            My.Settings.CUDiagram_FluxRatioInformationFontColor = CUDiagram_FluxRatioInformationFontColor
            My.Settings.CUDiagram_MountingStreetDIVInformationColor = CUDiagram_MountingRatioInformationColor

            My.Settings.Save()
            My.Settings.Reload()
        End Sub

        ''' <summary>
        ''' Writes all twelve comparison flags; their names match the settings exactly.
        ''' </summary>
        Public Shared Sub Save_Comparation_Properties()
            My.Settings.Comparation_ShowAverage = Comparation_ShowAverage
            My.Settings.Comparation_ShowSTDEV = Comparation_ShowSTDEV
            My.Settings.Comparation_ShowSTDEVPercent = Comparation_ShowSTDEVPercent
            My.Settings.Comparation_ShowMAX = Comparation_ShowMAX
            My.Settings.Comparation_ShowMIN = Comparation_ShowMIN
            My.Settings.Comparation_ShowMAX_MIN = Comparation_ShowMAX_MIN
            My.Settings.Comparation_ShowTotalFlux = Comparation_ShowTotalFlux
            My.Settings.Comparation_ShowDownFlux = Comparation_ShowDownFlux
            My.Settings.Comparation_ShowUpFlux = Comparation_ShowUpFlux
            My.Settings.Comparation_ShowMBCP = Comparation_ShowMBCP
            My.Settings.Comparation_ShowCBCP = Comparation_ShowCBCP
            My.Settings.Comparation_ShowZonalLumens = Comparation_ShowZonalLumens

            My.Settings.Save()
            My.Settings.Reload()
        End Sub

        ''' <summary>
        ''' Flattens the two-column keyword table into one string. Each keyword and each value is
        ''' followed by the separator, the format Load_KeywordsManager_Start_Properties splits
        ''' apart.
        ''' </summary>
        Public Shared Sub Save_KeywordsManager_Properties()
            Dim _defaultKeywords As String = ""
            ' GetUpperBound(0) is the last row index. An empty table gives -1, so the loop does
            ' not run and "" is saved, which loads back as a table with no rows.
            For i As Integer = 0 To KeywordsManager_DefaultKeywords.GetUpperBound(0)
                ' A row without a keyword is left out, as the keyword page leaves it out.
                If KeywordsManager_DefaultKeywords(i, 0) = "" Then Continue For
                ' A non-empty value is written unchanged between separators.
                If KeywordsManager_DefaultKeywords(i, 1) <> "" Then
                    _defaultKeywords = _defaultKeywords & KeywordsManager_DefaultKeywords(i, 0) & "//---+++---//" & KeywordsManager_DefaultKeywords(i, 1) & "//---+++---//"
                Else
                    ' An empty value is written as a single space between two separators. Without
                    ' the space, RemoveEmptyEntries in the loader would drop the piece and shift
                    ' every later pair by one. Example: the row ("[TEST]", "") becomes
                    ' "[TEST]//---+++---// //---+++---//".
                    _defaultKeywords = _defaultKeywords & KeywordsManager_DefaultKeywords(i, 0) & "//---+++---// //---+++---//"
                End If
            Next

            ' The new string replaces the old setting completely, so rows removed from the table
            ' also disappear from storage.
            My.Settings.KeywordsManager_DefaultKeywords = _defaultKeywords

            My.Settings.Save()
            My.Settings.Reload()
        End Sub

        ''' <summary>
        ''' Writes the roadway isolux values, the reverse of loadRoadwayIsoluxDiagramProperties. The
        ''' house-and-street flag goes to the setting that keeps the RoadwayIsoluxDiagramProperty_
        ''' prefix.
        ''' </summary>
        Public Shared Sub saveRoadwayIsoluxDiagramProperties()
            My.Settings.RoadwayIsoluxDiagram_MH = RoadwayIsoluxDiagramProperty_MH

            My.Settings.RoadwayIsoluxDiagram_unitOfMH = RoadwayIsoluxDiagramProperty_unitOfMH
            My.Settings.RoadwayIsoluxDiagram_rangeOfMH = RoadwayIsoluxDiagramProperty_rangeOfMH
            My.Settings.RoadwayIsoluxDiagram_showPositionOfMBCP = RoadwayIsoluxDiagramProperty_showPositionOfMBCP
            My.Settings.RoadwayIsoluxDiagram_MBCPColor = RoadwayIsoluxDiagramProperty_MBCPColor
            My.Settings.RoadwayIsoluxDiagram_bgColor = RoadwayIsoluxDiagramProperty_bgColor
            My.Settings.RoadwayIsoluxDiagram_bgDiagramColor = RoadwayIsoluxDiagramProperty_bgDiagramColor
            My.Settings.RoadwayIsoluxDiagram_diagramFrameColor = RoadwayIsoluxDiagramProperty_diagramFrameColor
            My.Settings.RoadwayIsoluxDiagram_subLineColor = RoadwayIsoluxDiagramProperty_subLineColor
            My.Settings.RoadwayIsoluxDiagram_mainLineColor = RoadwayIsoluxDiagramProperty_mainLineColor
            My.Settings.RoadwayIsoluxDiagram_fontStyle = RoadwayIsoluxDiagramProperty_fontStyle
            My.Settings.RoadwayIsoluxDiagram_fontColor = RoadwayIsoluxDiagramProperty_fontColor
            My.Settings.RoadwayIsoluxDiagramProperty_showHouseAndStreetSide = RoadwayIsoluxDiagramProperty_showHouseAndStreetSide


            ' Turns the contour levels into a string array and then into one settings string. The
            ' loader reads it back with getValuesArrayFromMySettingsString and
            ' convertStringArrayTo, so both pairs of helpers must use the same text format.
            Dim _roadwayIsoluxDiagramProperty_contourLines() As String = libcore.GlobalFunctions.StringOperations.convertDoubleArrayToStringArray(RoadwayIsoluxDiagramProperty_contourLines)
            Dim _roadwayIsoluxDiagramProperty_contourLines_str As String = libcore.GlobalFunctions.StringOperations.setMySettingsStringFromValuesArray(_roadwayIsoluxDiagramProperty_contourLines)
            My.Settings.RoadwayIsoluxDiagram_contourLines = _roadwayIsoluxDiagramProperty_contourLines_str


            ' The contour colours take the same path through convertColorArrayToStringArray. Their
            ' text is read back with the "Color()" target type.
            Dim _roadwayIsoluxDiagramProperty_contourLineColors() As String = libcore.GlobalFunctions.StringOperations.convertColorArrayToStringArray(RoadwayIsoluxDiagramProperty_contourLineColors)
            Dim _roadwayIsoluxDiagramProperty_contourLineColors_str As String = libcore.GlobalFunctions.StringOperations.setMySettingsStringFromValuesArray(_roadwayIsoluxDiagramProperty_contourLineColors)
            My.Settings.RoadwayIsoluxDiagram_contourLineColors = _roadwayIsoluxDiagramProperty_contourLineColors_str


            ' One Save and Reload covers all the roadway values written above, including both
            ' text-encoded arrays.
            My.Settings.Save()
            My.Settings.Reload()
        End Sub

    End Class
End Class
