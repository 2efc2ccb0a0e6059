Imports libcore
Imports libvisualization
Imports libmanager
Imports System.Math
Imports libcalculation
Imports libtools
Imports libevaluation

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents TILTIncludeRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents TILTNoneRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents LuminousEfficacyValue As System.Windows.Forms.Label
    Friend WithEvents lbl_ballastLampFactor As System.Windows.Forms.Label
    Friend WithEvents UFF_value As System.Windows.Forms.Label
    Friend WithEvents DFF_value As System.Windows.Forms.Label
    Friend WithEvents ULOR_value As System.Windows.Forms.Label
    Friend WithEvents DLOR_value As System.Windows.Forms.Label
    Friend WithEvents FRR_value As System.Windows.Forms.Label

    ''' <summary>
    ''' Writes file identity, lamp and flux data, candela values and light output ratios into
    ''' labels, choosing label captions and visible rows by file format.
    ''' </summary>
    Private Sub FillGeneralInformation()

        Dim Filename_temp As String = String.Empty
        ' Names of up to 50 characters are shown whole; longer ones keep their first 51 characters
        ' and get "..." appended, so a 60-character name shows as 51 characters plus "...".
        If GlobalVariables.Filename.Length <= 50 Then Filename_temp = GlobalVariables.Filename
        If GlobalVariables.Filename.Length > 50 Then Filename_temp = GlobalVariables.Filename.Substring(0, 51).Insert(51, "...")
        Me.lbl_FileFormat_value.Text = GlobalVariables.IESNA_TYPE
        Me.lbl_Filename_value.AutoEllipsis = True
        Me.lbl_Filename_value.Text = Filename_temp
        ' The trailing backslash makes the label read as a folder path rather than a file name.
        Me.lbl_FilePath_value.Text = System.IO.Path.GetDirectoryName(GlobalVariables.FilePath) & "\"

        Dim Symmetrazed_IntDistrTable() As Double = {}

        ' Indexed by TypeOfPhotometric minus one, so 1 maps to Type C, 2 to Type B and 3 to Type
        ' A.
        Dim s() As String = {"Type C", "Type B", "Type A"}
        Dim usefulLumen90, usefulLumen120 As Double
        ' All inputs come from the symmetrized tables, together with the file's original angle
        ' types and candela multiplier, and must be set before TotalLumen is called.
        Dim coneFluxCalculation As New libcalculation.Calculation
        coneFluxCalculation.O_HType = GlobalVariables.Original_HType
        coneFluxCalculation.O_VType = GlobalVariables.Original_VType
        coneFluxCalculation.O_CandelaMultiplier = GlobalVariables.CandellaMultiplier

        coneFluxCalculation.O_HorizontalAngles = GlobalVariables.Symmetrized_H
        coneFluxCalculation.O_VerticalAngles = GlobalVariables.Symmetrized_V
        coneFluxCalculation.O_IntDistr = GlobalVariables.Symmetrized_IntDistrTable

        ' The horizontal range 0–360 covers every C-plane while the vertical end limits the
        ' integration to a cone; 45 here gives the 90° cone.
        coneFluxCalculation.Set_Start_HorizontalAngleIndex = 0.0
        coneFluxCalculation.Set_End_HorizontalAngleIndex = 360.0
        coneFluxCalculation.Set_Start_VerticalAngleIndex = 0.0
        coneFluxCalculation.Set_End_VerticalAngleIndex = 45.0
        usefulLumen90 = coneFluxCalculation.TotalLumen()
        ' Every bound is set again before the second integration; only the vertical end changes,
        ' to 60 for the 120° cone.
        coneFluxCalculation.Set_Start_HorizontalAngleIndex = 0.0
        coneFluxCalculation.Set_End_HorizontalAngleIndex = 360.0
        coneFluxCalculation.Set_Start_VerticalAngleIndex = 0.0
        coneFluxCalculation.Set_End_VerticalAngleIndex = 60.0
        usefulLumen120 = coneFluxCalculation.TotalLumen()
        Me.useful_lumen_90_value.Text = Round(usefulLumen90, 0).ToString & " lm"
        Me.useful_lumen_120_value.Text = Round(usefulLumen120, 0).ToString & " lm"

        'GENERAL INFORMATION/////////////////////////
        Select Case GlobalVariables.FileFormat

            Case ".IES", ".ies"

                lbl_candelaMultiplier.Text = GlobalLanguage.DEFAULT_EVO_CANDELAMULTIPLIER.Trim & ":"
                lbl_inputWatts.Text = GlobalLanguage.DEFAULT_EVO_INPUTWATTS.Trim & ":"
                lbl_lumenPerLamp.Text = GlobalLanguage.DEFAULT_EVO_LUMENSPERLAMP.Trim & ":"
                lbl_numberOfLamps.Text = GlobalLanguage.DEFAULT_EVO_NUMBEROFLAMPS.Trim & ":"

                ' Ballast factor rows appear only for IES files; LDT files hide them and relabel
                ' the lamp rows as standard-lamp values.
                lbl_BallastFactor.Visible = True
                BallastFactorValue.Visible = True
                lbl_ballastLampFactor.Visible = True
                BallastLampFactor_Value.Visible = True

            Case ".LDT", ".ldt"

                lbl_numberOfLamps.Text = GlobalLanguage.DEFAULT_EVO_NUMBER_OF_STD_LAMPS.Trim & ":"
                lbl_candelaMultiplier.Text = GlobalLanguage.DEFAULT_EVO_CONVERSION_FACTOR.Trim & ":"
                lbl_inputWatts.Text = GlobalLanguage.DEFAULT_EVO_TOTALCONNPOWER.Trim & ":"
                lbl_lumenPerLamp.Text = GlobalLanguage.DEFAULT_EVO_TOTALLUMEN_STD_LAMPS.Trim & ":"

                lbl_BallastFactor.Visible = False
                BallastFactorValue.Visible = False
                lbl_ballastLampFactor.Visible = False
                BallastLampFactor_Value.Visible = False

        End Select

        Select Case GlobalVariables.LumensPerLamp
            ' -1 is the marker value; it is tested before the format so absolute photometry
            ' overrides both IES and LDT branches.
            Case -1.0 'Absolute photometry
                Me.LumenPerLamp_Value.Text = "n.a (Absolute photometry)"
            Case Else
                Select Case GlobalVariables.FileFormat

                    Case ".IES", ".ies"
                        Me.LumenPerLamp_Value.Text = Round(GlobalVariables.LumensPerLamp, 0).ToString & " lm"
                    Case ".LDT", ".ldt"

                        ' LDT files show REL_TotalFlux whatever the number of lamp-information
                        ' sets.
                        If GlobalVariables.LDT_LampInformations.GetUpperBound(0) = 0 Then
                            Me.LumenPerLamp_Value.Text = Round(GlobalVariables.REL_TotalFlux, 0).ToString & " lm"
                        Else
                            Me.LumenPerLamp_Value.Text = Round(GlobalVariables.REL_TotalFlux, 0).ToString & " lm"
                        End If

                End Select

        End Select

        ' The number of decimals for each flux value comes from the user's default properties in
        ' LocalVariables.
        Me.TF_value.Text = Round(GlobalVariables.ABS_TotalFlux, LocalVariables.DefaultProperties_TotalLumFlux_Round_ToValue).ToString & " lm"
        Me.DFL_value.Text = Round(GlobalVariables.DownLightFlux, LocalVariables.DefaultProperties_DownLumFlux_Round_ToValue).ToString & " lm"
        Me.UplightLumensValue.Text = Round(GlobalVariables.UpLightFlux, LocalVariables.DefaultProperties_UpLumFlux_Round_ToValue).ToString & " lm"
        ' Nadir candela is scaled by the candela multiplier before display.
        Me.CBCPValue.Text = Round((GlobalVariables.NadirCandela * GlobalVariables.CandellaMultiplier), LocalVariables.DefaultProperties_CBCP_Round_ToValue).ToString & " cd"
        ' The cd/klm figure divides the scaled candela by total flux in thousands of lumens, e.g.
        ' 500 cd at 2000 lm gives 500 / 2 = 250 cd/klm.
        With Me.CBCPValue : .Text += " (" + Round((GlobalVariables.NadirCandela * GlobalVariables.CandellaMultiplier) / (GlobalVariables.ABS_TotalFlux / 1000), LocalVariables.DefaultProperties_CBCP_Round_ToValue).ToString & " cd/klm)" : End With

        Me.MaxCandellaPowerValue.Text = Round((GlobalVariables.MBCP * GlobalVariables.CandellaMultiplier), LocalVariables.DefaultProperties_MBCP_Round_ToValue).ToString & " cd"
        ' Same normalisation as the nadir value, applied to the maximum candela.
        With Me.MaxCandellaPowerValue : .Text += " (" + Round((GlobalVariables.MBCP * GlobalVariables.CandellaMultiplier) / (GlobalVariables.ABS_TotalFlux / 1000), LocalVariables.DefaultProperties_MBCP_Round_ToValue).ToString & " cd/klm)" : End With
        ' LocationOfMBCP holds the C-plane angle at index 0 and the gamma angle at index 1.
        With Me.MaxCandellaPowerValue : .Text += " @ C" + GlobalVariables.LocationOfMBCP(0).ToString + " G" + GlobalVariables.LocationOfMBCP(1).ToString() : End With

        Me.NumberOfLampsValue.Text = Round(GlobalVariables.NumberOfLamps, 0).ToString
        Me.CandellaMultiplierValue.Text = Round(GlobalVariables.CandellaMultiplier, 3).ToString
        Me.InputWatts_value.Text = Round(GlobalVariables.InputWatts, 3).ToString & " W"
        Me.BallastFactorValue.Text = GlobalVariables.BallastFactor.ToString
        Me.BallastLampFactor_Value.Text = GlobalVariables.BallastLampFactor.ToString
        ' TypeOfPhotometric must be 1, 2 or 3 to fall inside the array s.
        Me.PhotometricTypeValue.Text = s(GlobalVariables.TypeOfPhotometric - 1).ToString

        'LIGHT OUTPUT RATIO///////////////////////////
        Me.grp_LightOutputRatio.Visible = True
        ' Efficacy is total absolute flux over input power, e.g. 3000 lm at 40 W gives 75 lm/W;
        ' the value is rounded to two places here and again when shown.
        Dim LuminousEfficiency As Double = Math.Round(GlobalVariables.ABS_TotalFlux / GlobalVariables.InputWatts, 2)
        Me.LuminousEfficacyValue.Text = Math.Round(LuminousEfficiency, 2).ToString & " lm/W"

        ' The ratios are held as fractions and shown as percentages with one decimal, e.g. 0.853
        ' becomes 85.3 %.
        Me.LOR_value.Text = Math.Round(GlobalVariables.LOR * 100, 1).ToString & " %"
        Me.DLOR_value.Text = Math.Round(GlobalVariables.DLOR * 100, 1).ToString & "%"
        Me.ULOR_value.Text = Math.Round(GlobalVariables.ULOR * 100, 1).ToString & " %"
        Me.UFF_value.Text = Math.Round(GlobalVariables.UFF * 100, 1).ToString & " %"
        Me.DFF_value.Text = Math.Round(GlobalVariables.DFF * 100, 1).ToString & " %"
        Me.FRR_value.Text = Math.Round(GlobalVariables.FRR * 100, 1).ToString & " %"

    End Sub

    ''' <summary>
    ''' Shows or hides the auto-correction box according to whether correction was applied to the
    ''' loaded file.
    ''' </summary>
    Private Sub FillAutoCorr()

        If GlobalVariables.AutoCorr = True Then
            Me.grp_AutoCorrInfoBox.Visible = True
            Me.Label28.Text = GlobalVariables.AutoCorr_Info
            ' A corrected file differs from what is on disk, so its entry at
            ' currentLoadedFileIndex is given the unsaved font style.
            UnSavedFileFontStyle(GlobalFunctions.currentLoadedFileIndex)
        Else
            Me.grp_AutoCorrInfoBox.Visible = False
            ' Clearing the text keeps a previous file's correction note from showing after a file
            ' that needed none.
            Me.Label28.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the keyword grid from GlobalVariables.KEYWORDS and renames the tab and menu item to
    ''' suit the file format.
    ''' </summary>
    Private Sub FillKeywords()

        Me.grp_Tilt.Visible = True

        ' Rows are cleared first so keywords from a previously shown file do not stay above the
        ' new ones.
        Me.Keywords_DGV.Rows.Clear()

        Select Case GlobalVariables.FileFormat

            Case ".ies", ".IES"
                ' IES files use a fixed tab title, while LDT files take the same language string
                ' for both the tab and the menu item.
                Me.tabpage_Keywords.Text = "Keywords"
                Me.tsmi_KeywordsManager.Text = GlobalLanguage.MENU_ITEMNAME_34.Trim

            Case ".ldt", ".LDT"
                Me.tabpage_Keywords.Text = GlobalLanguage.MENU_ITEMNAME_56.Trim
                Me.tsmi_KeywordsManager.Text = GlobalLanguage.MENU_ITEMNAME_56.Trim

        End Select

        ' KEYWORDS is a two-dimensional array with one row per keyword; column 0 goes to the first
        ' grid column and column 1 to the second. With no rows the upper bound is -1 and the loop
        ' does nothing.
        For i = 0 To GlobalVariables.KEYWORDS.GetUpperBound(0)

            ' Rows.Add returns the index of the new row, which is used to address its cells.
            Dim Row = Me.Keywords_DGV.Rows.Add

            Me.Keywords_DGV.Rows(Row).Cells(0).Value = GlobalVariables.KEYWORDS(i, 0).ToString
            Me.Keywords_DGV.Rows(Row).Cells(1).Value = GlobalVariables.KEYWORDS(i, 1).ToString

        Next

    End Sub

    ''' <summary>
    ''' Reflects the file's TILT setting in the two radio buttons.
    ''' </summary>
    Private Sub FillTILT()

        'TILT Value............................................................

        Select Case GlobalVariables.TILT
            Case "NONE"
                ' In both known cases the include button is disabled, so the user can look at the
                ' setting but not switch it to INCLUDE.
                Me.TILTNoneRadioButton.Checked = True
                Me.TILTIncludeRadioButton.Enabled = False
            Case "INCLUDE"
                Me.TILTIncludeRadioButton.Enabled = False
                Me.TILTIncludeRadioButton.Checked = True
            ' Any other TILT value leaves both buttons exactly as the previous file left them.
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Shows the luminaire dimensions for the file's format and stores the luminous base, end and
    ''' side areas in square metres in the shared Abase, Aend and Aside values.
    ''' </summary>
    Private Sub FillDimension()

        ' If TypeOfUnits is neither 1 nor 2, the unit stays "ft" and w, l and h stay 0, so every
        ' computed IES area is 0.
        Dim measureUnit As String = "ft"
        Dim w, l, h As Double

        ' Removing the old control first keeps only one dimension control in the panel when the
        ' format changes between files.
        DimensionControlPanel.Controls.Clear()

        Select Case GlobalVariables.FileFormat

            Case ".IES", ".ies"

                Me.DimensionControlPanel.Controls.Add(IES_Dimensions_Control)

                Select Case GlobalVariables.TypeOfUnits

                    ' Unit type 1 means feet; multiplying by 0.3048 gives metres, so 2 ft becomes
                    ' 0.6096 m and every area below comes out in square metres.
                    Case 1

                        measureUnit = "ft"
                        ' Absolute values are taken because in the IES format the sign of a
                        ' dimension marks the shape, while the areas need the magnitudes; w is
                        ' taken from LenghtOfLuminaire and l from WidthOfLuminaire.
                        w = (Math.Abs(GlobalVariables.LenghtOfLuminaire)) * 0.3048
                        l = (Math.Abs(GlobalVariables.WidthOfLuminaire)) * 0.3048
                        h = (Math.Abs(GlobalVariables.HeightOfLuminaire)) * 0.3048

                    Case 2

                        measureUnit = "m"
                        w = Math.Abs(GlobalVariables.LenghtOfLuminaire)
                        l = Math.Abs(GlobalVariables.WidthOfLuminaire)
                        h = Math.Abs(GlobalVariables.HeightOfLuminaire)

                End Select

                ' The signed, unconverted values are passed on because the shape is decided from
                ' their signs and zeros, and the classifier must run before IES_LuminousShape is
                ' read.
                Me.DimensionManagerForm_IES.IES_LuminousWidth = GlobalVariables.WidthOfLuminaire
                Me.DimensionManagerForm_IES.IES_LuminousLenght = GlobalVariables.LenghtOfLuminaire
                Me.DimensionManagerForm_IES.IES_LuminousHeight = GlobalVariables.HeightOfLuminaire
                Me.DimensionManagerForm_IES.Get_LuminousShape_From_Dimensions_IES()

                Me.IES_Dimensions_Control.lblLuminousShape.Text = Me.DimensionManagerForm_IES.IES_LuminousShape

                ' IES_Dimension_Selection receives the shape name and the unit chosen above.
                IES_Dimension_Selection(Me.DimensionManagerForm_IES.IES_LuminousShape, measureUnit)

                Dim oldLumShape As Image = Me.IES_Dimensions_Control.pbxLumShape.Image

                Select Case Me.DimensionManagerForm_IES.IES_LuminousShape

                    ' The image for each shape is loaded from a path relative to the working
                    ' directory, and each case overwrites all three areas so no value from a
                    ' previous file survives.
                    Case "Point"

                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-01.png")
                        GlobalVariables.Abase = 0
                        GlobalVariables.Aend = 0
                        GlobalVariables.Aside = 0

                    Case "Rectangular"

                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-02.png")
                        ' A flat rectangle emits only downward, e.g. 0.6 m by 0.3 m gives Abase
                        ' 0.18 m².
                        GlobalVariables.Abase = l * w
                        GlobalVariables.Aend = 0
                        GlobalVariables.Aside = 0

                    Case "Rectangular with Luminous Sides"

                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-03.png")
                        GlobalVariables.Abase = l * w
                        GlobalVariables.Aend = h * l
                        GlobalVariables.Aside = h * w

                    Case "Circular"

                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-04.png")
                        ' The base is a disc of diameter w, e.g. 0.2 m gives 0.04 × π / 4 ≈ 0.0314
                        ' m².
                        GlobalVariables.Abase = (w ^ 2) * PI / 4
                        GlobalVariables.Aend = 0
                        GlobalVariables.Aside = 0

                    Case "Ellipse"

                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-05.png")
                        ' Uses the half dimensions as semi-axes, e.g. 0.4 m by 0.2 m gives 0.2 ×
                        ' 0.1 × π ≈ 0.0628 m².
                        GlobalVariables.Abase = (w / 2) * (l / 2) * PI
                        GlobalVariables.Aend = 0
                        GlobalVariables.Aside = 0

                    Case "Vertical Cylinder"

                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-06.png")
                        GlobalVariables.Abase = (w ^ 2) * PI / 4
                        ' The end and side of a cylinder are its vertical projections, plain
                        ' rectangles of height h.
                        GlobalVariables.Aend = l * h
                        GlobalVariables.Aside = w * h

                    Case "Vertical Ellipsoidal Cylinder"

                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-07.png")
                        GlobalVariables.Abase = (w / 2) * (l / 2) * PI
                        GlobalVariables.Aend = l * h
                        GlobalVariables.Aside = w * h

                    Case "Sphere"
                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-08.png")
                        ' For a sphere every view is a disc; the base and side use diameter w and
                        ' the end uses l.
                        GlobalVariables.Abase = (w ^ 2) * Math.PI / 4
                        GlobalVariables.Aend = (l ^ 2) * Math.PI / 4
                        GlobalVariables.Aside = (w ^ 2) * Math.PI / 4

                    Case "Ellipsoidal Spheriod"
                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-09.png")
                        ' Each projection of the spheroid is an ellipse whose semi-axes are half
                        ' of two of the three dimensions.
                        GlobalVariables.Abase = w / 2 * l / 2 * Math.PI
                        GlobalVariables.Aend = l / 2 * h / 2 * Math.PI
                        GlobalVariables.Aside = w / 2 * h / 2 * Math.PI

                    Case "Horizontal Cylinder along Photometric Horizontal"
                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-10.png")
                        ' Lying horizontally, the cylinder projects a rectangle downward and
                        ' sideways but a disc of diameter l at its end.
                        GlobalVariables.Abase = w * l
                        GlobalVariables.Aend = (l ^ 2) * Math.PI / 4
                        GlobalVariables.Aside = w * h

                    Case "Horizontal Ellipsoidal Cylinder along Photometric Horizontal"
                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-11.png")
                        GlobalVariables.Abase = w * l
                        GlobalVariables.Aend = l / 2 * h / 2 * Math.PI
                        GlobalVariables.Aside = w * h

                    Case "Horizontal Cylinder Perpendicular to Photometric Horizontal"
                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-12.png")
                        GlobalVariables.Abase = w * l
                        GlobalVariables.Aend = l * h
                        ' Here the disc appears on the side view instead, with diameter w.
                        GlobalVariables.Aside = (w ^ 2) * Math.PI / 4

                    Case "Horizontal Ellipsoidal Cylinder Perpendicular to Photometric Horizontal"
                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-13.png")
                        GlobalVariables.Abase = w * l
                        GlobalVariables.Aend = l * h
                        GlobalVariables.Aside = w / 2 * h / 2 * Math.PI

                    Case "Vertical Circle Facing Photometric Horizontal"
                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-14.png")
                        ' A vertical disc facing the horizontal shows only in the end view, with
                        ' diameter l.
                        GlobalVariables.Abase = 0
                        GlobalVariables.Aend = (l ^ 2) * Math.PI / 4
                        GlobalVariables.Aside = 0

                    Case "Vertical Ellipse Facing Photometric Horizontal"
                        Me.IES_Dimensions_Control.pbxLumShape.Image = Image.FromFile("img/lumshape-15.png")
                        GlobalVariables.Abase = 0
                        GlobalVariables.Aend = l / 2 * h / 2 * Math.PI
                        GlobalVariables.Aside = 0
                End Select
                If oldLumShape IsNot Nothing AndAlso oldLumShape IsNot Me.IES_Dimensions_Control.pbxLumShape.Image Then oldLumShape.Dispose()
                ' Stretching is set after any image change so each shape image fills the picture
                ' box.
                Me.IES_Dimensions_Control.pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage

            Case ".LDT", ".ldt"

                Me.DimensionControlPanel.Controls.Add(LDT_Dimensions_Control)

                ' In the LDT format a width of 0 marks a round luminaire, so the length field
                ' holds the diameter and the width fields are disabled.
                If GlobalVariables.LDT_WidthOfLuminaire = 0 Then
                    Me.LDT_Dimensions_Control.lbl_LengthOfLuminare.Text = "Diameter of luminaire:"
                    Me.LDT_Dimensions_Control.lbl_WidthOfLuminare.Enabled = False
                    Me.LDT_Dimensions_Control.LDT_WidthOfLuminaire.Enabled = False

                Else
                    Me.LDT_Dimensions_Control.lbl_LengthOfLuminare.Text = "Lenght of luminaire"
                    Me.LDT_Dimensions_Control.lbl_WidthOfLuminare.Enabled = True
                    Me.LDT_Dimensions_Control.LDT_WidthOfLuminaire.Enabled = True
                End If

                ' The same zero-width rule applies separately to the luminous area, which can be
                ' round even when the housing is rectangular.
                If GlobalVariables.LDT_WidthOfLuminousArea = 0 Then
                    Me.LDT_Dimensions_Control.lbl_LengthOfLuminousArea.Text = "Diameter of luminous area:"
                    Me.LDT_Dimensions_Control.lbl_WidthOfLuminousArea.Enabled = False
                    Me.LDT_Dimensions_Control.LDT_WidthOfLuminousArea.Enabled = False
                Else
                    Me.LDT_Dimensions_Control.lbl_LengthOfLuminousArea.Text = "Lenght of luminous area:"
                    Me.LDT_Dimensions_Control.lbl_WidthOfLuminousArea.Enabled = True
                    Me.LDT_Dimensions_Control.LDT_WidthOfLuminousArea.Enabled = True
                End If

                Me.LDT_Dimensions_Control.LDT_WidthOfLuminaire.Text = GlobalVariables.LDT_WidthOfLuminaire.ToString & " mm"
                Me.LDT_Dimensions_Control.LDT_LengthDiameterOfLuminaire.Text = GlobalVariables.LDT_LengthDiameterOfLuminaire.ToString & " mm"
                Me.LDT_Dimensions_Control.LDT_HeightOfLuminaire.Text = GlobalVariables.LDT_HeightOfLuminaire.ToString & " mm"
                Me.LDT_Dimensions_Control.LDT_WidthOfLuminousArea.Text = GlobalVariables.LDT_WidthOfLuminousArea.ToString & " mm"
                Me.LDT_Dimensions_Control.LDT_LengthDiameterOfLuminousArea.Text = GlobalVariables.LDT_LengthDiameterOfLuminousArea.ToString & " mm"
                Me.LDT_Dimensions_Control.LDT_HeightOfLuminousAreaC0.Text = GlobalVariables.LDT_HeightOfLuminousArea_C0.ToString & " mm"
                Me.LDT_Dimensions_Control.LDT_HeightOfLuminousAreaC90.Text = GlobalVariables.LDT_HeightOfLuminousArea_C90.ToString & " mm"
                Me.LDT_Dimensions_Control.LDT_HeightOfLuminousAreaC180.Text = GlobalVariables.LDT_HeightOfLuminousArea_C180.ToString & " mm"
                Me.LDT_Dimensions_Control.LDT_HeightOfLuminousAreaC270.Text = GlobalVariables.LDT_HeightOfLuminousArea_C270.ToString & " mm"

                ' LDT sizes are in millimetres; dividing by 1,000,000 turns mm² into m², e.g. a
                ' 200 mm diameter gives 100² × π / 1,000,000 ≈ 0.0314 m².
                If GlobalVariables.LDT_WidthOfLuminousArea = 0 Then

                    GlobalVariables.Abase = ((GlobalVariables.LDT_LengthDiameterOfLuminousArea / 2) ^ 2 * Math.PI) / 1000000
                    ' The end area uses the luminous height in the C0 plane and the side area the
                    ' height in the C90 plane; the C180 and C270 heights are only displayed.
                    GlobalVariables.Aend = (GlobalVariables.LDT_HeightOfLuminousArea_C0 * GlobalVariables.LDT_LengthDiameterOfLuminousArea) / 1000000
                    GlobalVariables.Aside = (GlobalVariables.LDT_HeightOfLuminousArea_C90 * GlobalVariables.LDT_LengthDiameterOfLuminousArea) / 1000000

                Else

                    ' A rectangular luminous area of 600 mm by 300 mm gives Abase 0.18 m².
                    GlobalVariables.Abase = (GlobalVariables.LDT_WidthOfLuminousArea * GlobalVariables.LDT_LengthDiameterOfLuminousArea) / 1000000
                    GlobalVariables.Aend = (GlobalVariables.LDT_HeightOfLuminousArea_C0 * GlobalVariables.LDT_WidthOfLuminousArea) / 1000000
                    GlobalVariables.Aside = (GlobalVariables.LDT_HeightOfLuminousArea_C90 * GlobalVariables.LDT_LengthDiameterOfLuminousArea) / 1000000

                End If

            ' Any other format leaves the panel empty after the clear above and keeps the areas
            ' unchanged.
            Case Else

        End Select

    End Sub

End Class
