#Region "IMPORTS"

Imports System.IO
Imports libcore
Imports libtools
Imports libmanager
Imports libcalculation
Imports libevaluation
Imports System.Drawing
Imports System.Windows.Forms
Imports libvisualization
Imports OpenTK.Graphics
Imports OpenTK.Graphics.OpenGL
Imports libcore.LocalVariables
Imports libcore.GlobalVariables
Imports libcore.GlobalFunctions
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar

#End Region


Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "EVENTS"

    ''' <summary>
    ''' Runs once when the form first loads. It installs the toolstrip renderer, then lays out and
    ''' configures the window and its menus, and only then replaces menu and label captions with
    ''' text from GlobalLanguage.
    ''' </summary>
    Sub Main_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Wrapping ToolStrip_CustomColorTable in a ToolStripProfessionalRenderer recolours the
        ' icon toolbar without custom painting code. Only ts_mainControl_iconPanel gets this
        ' renderer; the menu strip keeps its own.
        Dim rndr As New ToolStripProfessionalRenderer(New ToolStrip_CustomColorTable())
        ts_mainControl_iconPanel.Renderer = rndr

        setAppProperties()
        setAppLanguage()
    End Sub

    ''' <summary>
    ''' Handles shortcuts for the whole form. It only sees keystrokes aimed at child controls such
    ''' as the grid because setAppProperties sets KeyPreview to True.
    ''' </summary>
    Private Sub Me_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Delete removes the current file and leaves at once, so no other shortcut check runs
            ' for that keystroke.
            Case Keys.Delete
                Remove_Selected_File()
                Exit Sub
            Case Else
        End Select

        If e.Control AndAlso e.KeyCode = Keys.O Then
            ' Every shortcut except Delete blocks the UI thread for 100 ms before acting.
            Threading.Thread.Sleep(100)
            OpenFile()
        End If

        ' The Down and Up arrows step the file list one row at a time and open the new row with
        ' its changes shown. With 3 rows and row 2 current, Down computes 3, which is not below
        ' RowCount, so nothing happens.
        If e.KeyCode = Keys.Down AndAlso OpenedFilesDataGridView.CurrentRow IsNot Nothing Then
            Threading.Thread.Sleep(100)
            Dim maxRowCount As Integer = OpenedFilesDataGridView.RowCount
            Dim currentRowIndex As Integer = OpenedFilesDataGridView.CurrentRow.Index
            Dim nextRowIndex As Integer = currentRowIndex + 1
            If nextRowIndex < maxRowCount Then
                openFileWithShowingChanges(nextRowIndex)
            End If
        End If

        If e.KeyCode = Keys.Up AndAlso OpenedFilesDataGridView.CurrentRow IsNot Nothing Then
            Threading.Thread.Sleep(100)
            Dim maxRowCount As Integer = OpenedFilesDataGridView.RowCount
            Dim currentRowIndex As Integer = OpenedFilesDataGridView.CurrentRow.Index
            Dim nextRowIndex As Integer = currentRowIndex - 1
            ' Row 0 is the lower bound, so Up on the first row does nothing.
            If nextRowIndex >= 0 Then
                openFileWithShowingChanges(nextRowIndex)
            End If
        End If

        ' Ctrl+S without Shift saves only the current file; Ctrl+Shift+S saves all open files.
        ' Both paths first require a full licence and otherwise call setUserNotHaveLicense instead
        ' of saving.
        If e.Control AndAlso Not e.Shift AndAlso e.KeyCode = Keys.S Then
            If Not hasUserFullLicense() = True Then
                setUserNotHaveLicense()
            Else
                Threading.Thread.Sleep(100)
                Save_TemporaryFile_Into_OriginalFile()
            End If
        ElseIf e.Control And e.Shift AndAlso e.KeyCode = Keys.S Then
            If Not hasUserFullLicense() = True Then
                setUserNotHaveLicense()
            Else
                Threading.Thread.Sleep(100)
                SaveAll_TemporaryFile_Into_OriginalFile()
            End If
        ElseIf e.Alt AndAlso e.KeyCode = Keys.F4 Then
            Threading.Thread.Sleep(100)
            ExitFromTheProgram()
        End If
    End Sub

#End Region


#Region "APP PROPERTIES"

    ''' <summary>
    ''' Writes the shared MAIN_WINDOW_HEIGHT and MAIN_WINDOW_WIDTH, which setWindowElementsSize
    ''' reads. It must therefore run first, and the same values also become the form's minimum size.
    ''' </summary>
    Private Sub setWindowSize()
        MAIN_WINDOW_HEIGHT = 700
        MAIN_WINDOW_WIDTH = 1200
        MinimumSize = New Size(MAIN_WINDOW_WIDTH, MAIN_WINDOW_HEIGHT)
    End Sub

    ''' <summary>
    ''' Stacks the caption panel, menu strip, icon toolbar and split container from the top, each
    ''' positioned from the one above. With a 700×1200 window: caption height 33, menu at Y 34 with
    ''' height 30, toolbar at Y 64 with height 42.
    ''' </summary>
    Private Sub setWindowElementsSize()
        pnlCaption.Width = MAIN_WINDOW_WIDTH
        pnlCaption.Height = 33

        ' The menu strip and toolbar are 2 px narrower than the window and start at X 1, which
        ' leaves a 1 px margin on each side.
        msp_MainControl.Width = MAIN_WINDOW_WIDTH - 2
        msp_MainControl.Height = 30
        msp_MainControl.Location = New Point(1, pnlCaption.Height + 1)

        ts_mainControl_iconPanel.Width = MAIN_WINDOW_WIDTH - 2
        ts_mainControl_iconPanel.Height = 42
        ts_mainControl_iconPanel.Location = New Point(1, msp_MainControl.Location.Y + msp_MainControl.Height)

        ' Height is 700 − 64 − 42 − 16 = 578, and the top (next line but two) is 64 + 42 + 8 =
        ' 114. The bottom edge then lands at 692, 8 px above the window's bottom.
        SplitContainer1.Height = MAIN_WINDOW_HEIGHT - ts_mainControl_iconPanel.Location.Y - ts_mainControl_iconPanel.Height - 16
        ' The fixed width of 1180 at X 8 leaves 12 px in a 1200 px window. The two panel minimums
        ' add up to 1144 of those 1180 px.
        SplitContainer1.Width = 1180
        SplitContainer1.Location = New Point(8, ts_mainControl_iconPanel.Location.Y + ts_mainControl_iconPanel.Height + 8)
        SplitContainer1.Panel1MinSize = 400
        SplitContainer1.Panel2MinSize = 744
        SplitContainer1.SplitterDistance = 400

        ' The information label is sized to the left panel less 20 px, kept at a fixed height of
        ' 23, and placed HTLEFT from the left edge and HTLEFT above the panel's bottom.
        InformationLabel.BringToFront()
        InformationLabel.Size = New Size(SplitContainer1.Panel1.Width - 20, 23)
        InformationLabel.Location = New Point(HTLEFT, SplitContainer1.Panel1.Height - InformationLabel.Height - HTLEFT)

        ' AnchorStyles.None keeps the drag-and-drop hint centred relative to its container when
        ' the container resizes, instead of pinned to an edge.
        lbl_dragAndDrop.Anchor = AnchorStyles.None
        lbl_dragAndDrop.BringToFront()
    End Sub

    ''' <summary>
    ''' Builds the initial window state in order: the sizes written by setWindowSize, the element
    ''' layout that reads them, then the form and border adjustments. After that it sets icons, the
    ''' licence-dependent title, menu visibility and the empty evaluation fields.
    ''' </summary>
    Private Sub setAppProperties()
        setWindowSize()
        setWindowElementsSize()
        Normalize_WindowForm()
        create_window_borders()

        ' Image.FromFile reads the logo and window-control icons from disk paths held in
        ' LocalVariables and GlobalVariables. A missing file throws during Load.
        pnl_AppIcon.BackgroundImage = Image.FromFile(LocalVariables.AppLogo)
        pnl_AppIcon.BackgroundImageLayout = ImageLayout.Stretch

        ' The title depends on three exact licence strings. A trial shows the days left, a free
        ' licence shows its type, and a full licence shows only the app name; any other value
        ' leaves lbl_AppTitle as designed.
        If LocalVariables.LicenseType = "Trial license" Then
            ' DateDiff counts whole days from today's date to the parsed subscription end date. An
            ' end date ten days ahead gives "(Trial license - 10 days remain)"; an end date
            ' already past gives a negative count.
            Dim remainingDays As Integer = CInt(DateDiff(DateInterval.Day, Now.Date, DateTime.Parse(LocalVariables.SubscriptionEndDate)).ToString())
            lbl_AppTitle.Text = LocalVariables.AppName.ToString().Trim() & " (" & LocalVariables.LicenseType & " - " & remainingDays.ToString() & " days remain)"
        End If
        If LocalVariables.LicenseType = "Free license" Then lbl_AppTitle.Text = LocalVariables.AppName.ToString().Trim() & " (" & LocalVariables.LicenseType & ")"
        If LocalVariables.LicenseType = "Full license" Then lbl_AppTitle.Text = LocalVariables.AppName.ToString().Trim()

        pnlCaption.BackColor = GlobalVariables.WindowHeaderColor
        closePanel.BackgroundImage = Image.FromFile(GlobalVariables.ControlPanel_ClosePanel_Icon)
        minimizePanel.BackgroundImage = Image.FromFile(GlobalVariables.ControlPanel_MinimizePanel_Icon)
        maximazePanel.BackgroundImage = Image.FromFile(GlobalVariables.ControlPanel_MaximazePanel_Icon)

        ' Toolbar and menu icons come from the embedded resources by name. A name missing from the
        ' resources makes GetObject return Nothing, and the button is shown without an image.
        tsb_open.Image = CType(My.Resources.ResourceManager.GetObject("__open"), Image)
        tsb_save.Image = CType(My.Resources.ResourceManager.GetObject("__save"), Image)
        tsb_saveAs.Image = CType(My.Resources.ResourceManager.GetObject("__save_as"), Image)
        tsb_saveAll.Image = CType(My.Resources.ResourceManager.GetObject("__save_all"), Image)
        tsb_new.Image = CType(My.Resources.ResourceManager.GetObject("__new_file"), Image)
        tsb_3D_polar_plot.Image = CType(My.Resources.ResourceManager.GetObject("__3D_polar_plot"), Image)
        tsb_comparation.Image = CType(My.Resources.ResourceManager.GetObject("__comparation"), Image)
        tsb_2D_polar_diagram.Image = CType(My.Resources.ResourceManager.GetObject("__2D_polar_diagram"), Image)
        tsb_BUG_rating.Image = CType(My.Resources.ResourceManager.GetObject("__BUG_rating"), Image)
        tsb_intDistr_table.Image = CType(My.Resources.ResourceManager.GetObject("__intDistr_table"), Image)
        Properties_MenuItem.Image = CType(My.Resources.ResourceManager.GetObject("__properties"), Image)
        ExitMenuItem.Image = CType(My.Resources.ResourceManager.GetObject("__exit"), Image)
        menubtn_Remove.Image = CType(My.Resources.ResourceManager.GetObject("__remove"), Image)
        menubtn_RemoveAll.Image = CType(My.Resources.ResourceManager.GetObject("__remove_all"), Image)

        ' Fixed visibility for the toolbar and View menu entries, set here once and not by
        ' licence.
        tsb_new.Visible = False
        tss_separator6.Visible = False
        tsb_licenseManager.Visible = False
        tsmi_Undo.Visible = False
        tsmi_Redo.Visible = False
        tsmi_View.Visible = True
        tsmi_GeneralTable.Visible = False
        tsmi_Symmetry.Visible = False
        tsmi_PolarDiagram.Visible = False
        tsmi_Tilt.Visible = False
        tsmi_AVG_IntDistr.Visible = False
        tsmi_KeywordsTable.Visible = False
        tsmi_ZonalLumensTable.Visible = False
        tsmi_Dimensions.Visible = False
        tsmi_FileComment.Visible = True

        ' KeyPreview lets Me_KeyDown see keys before the focused control does, which the Delete
        ' and arrow shortcuts depend on while the grid has focus.
        KeyPreview = True
        ' The form's own Text is the assembly title, while the licence details go only to the
        ' custom caption label lbl_AppTitle.
        Me.Text = My.Application.Info.Title
        ' Starts with the evaluation fields in their default, empty-file state until a file is
        ' opened.
        showDefaultPhotometryEvaluationFields(False)

        ' Fixed visibility for the Tools menu. Roll, the Other tools group with Merge and Split,
        ' and the first Edit separator stay hidden; everything else is shown.
        tsmi_MathematicalTools.Visible = True
        tsmi_AverageTool.Visible = True
        tsmi_ScaleTool.Visible = True
        tsmi_AdjustTool.Visible = True
        tsmi_EliminateTool.Visible = True
        tsmi_RoundTool.Visible = True
        tsmi_ReflectionTools.Visible = True
        tsmi_MirrorTool.Visible = True
        tsmi_FlipTool.Visible = True
        tsmi_OrientationTools.Visible = True
        tsmi_RotateTool.Visible = True
        tsmi_TiltTool.Visible = True
        tsmi_RollTool.Visible = False
        tsmi_OtherTools.Visible = False
        tsmi_MergeTool.Visible = False
        tsmi_SplitTool.Visible = False
        tsmi_TransformTools.Visible = True
        tsmi_ResolutionTools.Visible = True
        tsmi_MountingCoverterTool.Visible = True
        tsmi_FluxConverterTool.Visible = True
        tsmi_SymmetrizationTool.Visible = True
        spr_Edit1.Visible = False

        ' The information label starts hidden. The drag-and-drop hint text is set here in English
        ' and is not touched by setAppLanguage.
        InformationLabel.Visible = False
        lbl_dragAndDrop.Text = "Open a file" & vbNewLine & "or" & vbNewLine & "drag and drop here."
    End Sub

    ''' <summary>
    ''' Replaces every menu, toolbar, group and label caption with text from GlobalLanguage,
    ''' trimmed. Top-level menu titles are upper-cased, and field labels get a trailing colon.
    ''' </summary>
    Private Sub setAppLanguage()
        FileMenuItem.Text = GlobalLanguage.MENU_ITEMNAME_1.Trim().ToUpper()
        OpenMenuItem.Text = GlobalLanguage.MENU_ITEMNAME_2.Trim()
        SaveToolStripMenuItem.Text = GlobalLanguage.MENU_ITEMNAME_3.Trim()
        Save_MenuItem.Text = GlobalLanguage.MENU_ITEMNAME_4.Trim()
        SaveAs_MenuItem.Text = GlobalLanguage.MENU_ITEMNAME_5.Trim()
        SaveAll_MenuItem.Text = GlobalLanguage.MENU_ITEMNAME_6.Trim()
        ExitMenuItem.Text = GlobalLanguage.MENU_ITEMNAME_7.Trim()
        Properties_MenuItem.Text = GlobalLanguage.MENU_ITEMNAME_8.Trim()
        ' This caption is set again under the extension menu with MENU_ITEMNAME_46, which wins
        ' because it runs later. The toolbar button tsb_comparation keeps MENU_ITEMNAME_40.
        tsmi_Comparation.Text = GlobalLanguage.MENU_ITEMNAME_40.Trim()

        tsb_open.Text = GlobalLanguage.MENU_ITEMNAME_2.Trim()
        tsb_save.Text = GlobalLanguage.MENU_ITEMNAME_4.Trim()
        tsb_saveAs.Text = GlobalLanguage.MENU_ITEMNAME_5.Trim()
        tsb_saveAll.Text = GlobalLanguage.MENU_ITEMNAME_6.Trim()
        tsb_intDistr_table.Text = GlobalLanguage.MENU_ITEMNAME_15.Trim()
        tsb_BUG_rating.Text = GlobalLanguage.MENU_ITEMNAME_18.Trim()
        tsb_2D_polar_diagram.Text = GlobalLanguage.MENU_ITEMNAME_17.Trim()
        tsb_3D_polar_plot.Text = GlobalLanguage.MENU_ITEMNAME_32.Trim()
        tsb_comparation.Text = GlobalLanguage.MENU_ITEMNAME_40.Trim()

        tsmi_Evaluation.Text = GlobalLanguage.MENU_ITEMNAME_9.Trim().ToUpper()
        tsmi_EvaluationLamp.Text = GlobalLanguage.MENU_ITEMNAME_10.Trim()
        tsmi_Lamp_ZonalLumens.Text = GlobalLanguage.MENU_ITEMNAME_14.Trim()
        tsmi_Lamp_IntTable.Text = GlobalLanguage.MENU_ITEMNAME_15.Trim()
        tsmi_Lamp_AnglesAndLumens.Text = GlobalLanguage.MENU_ITEMNAME_16.Trim()
        tsmi_Lamp_LuminanceTable.Text = GlobalLanguage.MENU_ITEMNAME_41.Trim()
        tsmi_Lamp_3DPolarPlot.Text = GlobalLanguage.MENU_ITEMNAME_32.Trim()
        tsmi_Lamp_PolarDiagram.Text = GlobalLanguage.MENU_ITEMNAME_17.Trim()

        tsmi_EvaluationIndoor.Text = GlobalLanguage.MENU_ITEMNAME_11.Trim()
        tsmi_Indoor_ZonalLumens.Text = GlobalLanguage.MENU_ITEMNAME_14.Trim()
        tsmi_Indoor_AnglesAndLumens.Text = GlobalLanguage.MENU_ITEMNAME_16.Trim()
        tsmi_Indoor_IntTable.Text = GlobalLanguage.MENU_ITEMNAME_15.Trim()
        tsmi_Indoor_LuminanceTable.Text = GlobalLanguage.MENU_ITEMNAME_41.Trim()
        tsmi_Indoor_CeilingExitance.Text = GlobalLanguage.MENU_ITEMNAME_43.Trim()
        tsmi_Indoor_CoeffUtilization.Text = GlobalLanguage.MENU_ITEMNAME_55.Trim()
        tsmi_Indoor_WallExitance.Text = GlobalLanguage.MENU_ITEMNAME_42.Trim()
        tsmi_Indoor_PolarDiagram.Text = GlobalLanguage.MENU_ITEMNAME_17.Trim()
        tsmi_Indoor_3DPolarPlot.Text = GlobalLanguage.MENU_ITEMNAME_32.Trim()
        tsmi_Indoor_UGR.Text = GlobalLanguage.MENU_ITEMNAME_44.Trim()

        tsmi_EvaluationOutdoor.Text = GlobalLanguage.MENU_ITEMNAME_12.Trim()
        tsmi_Outdoor_ZonalLumens.Text = GlobalLanguage.MENU_ITEMNAME_14.Trim()
        tsmi_Outdoor_IntTable.Text = GlobalLanguage.MENU_ITEMNAME_15.Trim()
        tsmi_Outdoor_3DPolarPlot.Text = GlobalLanguage.MENU_ITEMNAME_32.Trim()
        tsmi_Outdoor_EN13201.Text = GlobalLanguage.MENU_ITEMNAME_39.Trim()
        tsmi_Outdoor_LuminanceTable.Text = GlobalLanguage.MENU_ITEMNAME_41.Trim()
        tsmi_Outdoor_BUG.Text = GlobalLanguage.MENU_ITEMNAME_18.Trim()
        tsmi_Outdoor_CU.Text = GlobalLanguage.MENU_ITEMNAME_19.Trim()
        tsmi_Outdoor_PolarDiagram.Text = GlobalLanguage.MENU_ITEMNAME_17.Trim()
        tsmi_RoadwayIsoLuxDiagram.Text = GlobalLanguage.MENU_ITEMNAME_59.Trim()

        tsmi_EvaluationFlood.Text = GlobalLanguage.MENU_ITEMNAME_13.Trim()
        tsmi_Flood_ZonalLumens.Text = GlobalLanguage.MENU_ITEMNAME_14.Trim()
        tsmi_Flood_IntTable.Text = GlobalLanguage.MENU_ITEMNAME_15.Trim()
        tsmi_Flood_AnglesAndLumens.Text = GlobalLanguage.MENU_ITEMNAME_16.Trim()
        tsmi_Flood_3DPolarPlot.Text = GlobalLanguage.MENU_ITEMNAME_32.Trim()
        tsmi_Flood_LuminanceTable.Text = GlobalLanguage.MENU_ITEMNAME_41.Trim()
        tsmi_Flood_PolarDiagram.Text = GlobalLanguage.MENU_ITEMNAME_17.Trim()

        tsmi_Tools.Text = GlobalLanguage.MENU_ITEMNAME_31.Trim().ToUpper()
        tsmi_MathematicalTools.Text = GlobalLanguage.MENU_ITEMNAME_67.Trim()
        tsmi_AverageTool.Text = GlobalLanguage.MENU_ITEMNAME_57.Trim()
        tsmi_ScaleTool.Text = GlobalLanguage.MENU_ITEMNAME_30.Trim()
        tsmi_AdjustTool.Text = GlobalLanguage.MENU_ITEMNAME_20.Trim()
        tsmi_EliminateTool.Text = GlobalLanguage.MENU_ITEMNAME_21.Trim()
        tsmi_RoundTool.Text = GlobalLanguage.MENU_ITEMNAME_22.Trim()
        tsmi_ReflectionTools.Text = GlobalLanguage.MENU_ITEMNAME_69.Trim()
        tsmi_MirrorTool.Text = GlobalLanguage.MENU_ITEMNAME_24.Trim()
        tsmi_FlipTool.Text = GlobalLanguage.MENU_ITEMNAME_64.Trim()
        tsmi_OtherTools.Text = GlobalLanguage.MENU_ITEMNAME_66.Trim()
        tsmi_SplitTool.Text = GlobalLanguage.MENU_ITEMNAME_28.Trim()
        tsmi_MergeTool.Text = GlobalLanguage.MENU_ITEMNAME_29.Trim()
        tsmi_SymmetrizationTool.Text = GlobalLanguage.MENU_ITEMNAME_58.Trim()
        tsmi_TransformTools.Text = GlobalLanguage.MENU_ITEMNAME_60.Trim()
        tsmi_ResolutionTools.Text = GlobalLanguage.MENU_ITEMNAME_61.Trim()
        tsmi_MountingCoverterTool.Text = GlobalLanguage.MENU_ITEMNAME_62.Trim()
        tsmi_FluxConverterTool.Text = GlobalLanguage.MENU_ITEMNAME_25.Trim()
        tsmi_OrientationTools.Text = GlobalLanguage.MENU_ITEMNAME_68.Trim()
        tsmi_RotateTool.Text = GlobalLanguage.MENU_ITEMNAME_27.Trim()
        tsmi_TiltTool.Text = GlobalLanguage.MENU_ITEMNAME_63.Trim()
        ' tsmi_RollTool uses the same text key as tsmi_FlipTool; setAppProperties keeps it hidden.
        tsmi_RollTool.Text = GlobalLanguage.MENU_ITEMNAME_64.Trim()

        tsmi_Extension.Text = GlobalLanguage.MENU_ITEMNAME_45.ToUpper().Trim()
        tsmi_Comparation.Text = GlobalLanguage.MENU_ITEMNAME_46.Trim()
        tsmi_zonalLumenCalculator.Text = GlobalLanguage.MENU_ITEMNAME_47.Trim()
        tsmi_coneLumenCalculator.Text = GlobalLanguage.MENU_ITEMNAME_48.Trim()

        tsmi_Help.Text = GlobalLanguage.MENU_ITEMNAME_49.ToUpper().Trim()
        tsmi_visitWebsite.Text = GlobalLanguage.MENU_ITEMNAME_50.Trim()
        tsmi_visitDoc.Text = GlobalLanguage.MENU_ITEMNAME_51.Trim()
        tsmi_licenseManager.Text = GlobalLanguage.MENU_ITEMNAME_52.Trim()
        tsmi_Changelog.Text = GlobalLanguage.MENU_ITEMNAME_53.Trim()
        tsmi_About.Text = GlobalLanguage.MENU_ITEMNAME_54.Trim()

        tsmi_Manager.Text = GlobalLanguage.MENU_ITEMNAME_33.Trim().ToUpper()
        tsmi_KeywordsManager.Text = GlobalLanguage.MENU_ITEMNAME_34.Trim()
        tsmi_LampManager.Text = GlobalLanguage.MENU_ITEMNAME_35.Trim()
        tsmi_SymmetryManager.Text = GlobalLanguage.MENU_ITEMNAME_36.Trim()
        tsmi_DirectRatioManager.Text = GlobalLanguage.MENU_ITEMNAME_37.Trim()
        tsmi_DImensionManager.Text = GlobalLanguage.MENU_ITEMNAME_38.Trim()

        grp_FileInformations.Text = GlobalLanguage.DEFAULT_FILEINFO_GRP.Trim()
        lbl_Filename.Text = GlobalLanguage.DEFAULT_EVO_FILENAME.Trim() & ":"
        lbl_Filepath.Text = GlobalLanguage.DEFAULT_EVO_FILEPATH.Trim() & ":"
        lbl_Fileformat.Text = GlobalLanguage.DEFAULT_EVO_FILEFORMAT.Trim() & ":"

        grp_PhotometryData.Text = GlobalLanguage.DEFAULT_PHOTODATA_GRP.Trim()
        lbl_totalFlux.Text = GlobalLanguage.DEFAULT_EVO_TOTALFLUX.Trim() & ":"
        lbl_downlightFlux.Text = GlobalLanguage.DEFAULT_EVO_DOWNWARDFLUX.Trim() & ":"
        lbl_uplightFlux.Text = GlobalLanguage.DEFAULT_EVO_UPWARDFLUX.Trim() & ":"
        lbl_CBCP.Text = GlobalLanguage.DEFAULT_EVO_CBCP.Trim() & ":"
        lbl_MBCP.Text = GlobalLanguage.DEFAULT_EVO_MBCP.Trim() & ":"
        lbl_UsefulLumen_in_90.Text = GlobalLanguage.DEFAULT_EVO_USEFUL_LUMEN1.Trim() & ":"
        lbl_UsefulLumen_in_120.Text = GlobalLanguage.DEFAULT_EVO_USEFUL_LUMEN2.Trim() & ":"

        grp_LampData.Text = GlobalLanguage.DEFAULT_LAMP_LUM_DATA_GRP.Trim()
        lbl_numberOfLamps.Text = GlobalLanguage.DEFAULT_EVO_NUMBEROFLAMPS.Trim() & ":"
        lbl_photometryType.Text = GlobalLanguage.DEFAULT_EVO_PHOTOMETRY_TYPE.Trim() & ":"
        lbl_luminousEfficacy.Text = GlobalLanguage.DEFAULT_EVO_LUMINOUS_EFFICACY.Trim() & ":"
        lbl_ballastLampFactor.Text = GlobalLanguage.DEFAULT_EVO_BALLASTLAMPFACTOR.Trim() & ":"
        lbl_BallastFactor.Text = GlobalLanguage.DEFAULT_EVO_BALLASTFACTOR.Trim() & ":"
        lbl_candelaMultiplier.Text = GlobalLanguage.DEFAULT_EVO_CANDELAMULTIPLIER.Trim() & ":"

        grp_LightOutputRatio.Text = GlobalLanguage.DEFAULT_LOR_GRP.Trim()
        ' The light output ratio labels append fixed English abbreviations after the translated
        ' name, so the abbreviations stay the same in every language.
        lbl_FFR.Text = GlobalLanguage.DEFAULT_EVO_FFR.Trim() & " (FFR):"
        lbl_DFF.Text = GlobalLanguage.DEFAULT_EVO_DFFR.Trim() & " (DFFR):"
        lbl_UFF.Text = GlobalLanguage.DEFAULT_EVO_UFFR.Trim() & " (UFFR):"
        lbl_LOR.Text = GlobalLanguage.DEFAULT_EVO_LOR.Trim() & " (LOR):"
        lbl_DLOR.Text = GlobalLanguage.DEFAULT_EVO_DLOR.Trim() & " (DLOR):"
        lbl_ULOR.Text = GlobalLanguage.DEFAULT_EVO_ULOR.Trim() & " (ULOR):"

        grp_AutoCorrInfoBox.Text = GlobalLanguage.DEFAULT_AUTO_CORR_GRP.Trim()

        grp_HorizontalSymmetryTable.Text = GlobalLanguage.DEFAULT_EVO_HORIZONTALSYMMETRY_TABLE_NAME.Trim()
        rBtn_HorizontalSymmetryType1.Text = GlobalLanguage.DEFAULT_EVO_HORIZONTALSYMMETRY_TYPE1.Trim()
        rBtn_HorizontalSymmetryType2.Text = GlobalLanguage.DEFAULT_EVO_HORIZONTALSYMMETRY_TYPE2.Trim()
        rBtn_HorizontalSymmetryType3.Text = GlobalLanguage.DEFAULT_EVO_HORIZONTALSYMMETRY_TYPE3.Trim()
        rBtn_HorizontalSymmetryType4.Text = GlobalLanguage.DEFAULT_EVO_HORIZONTALSYMMETRY_TYPE4.Trim()
        rBtn_HorizontalSymmetryType5.Text = GlobalLanguage.DEFAULT_EVO_HORIZONTALSYMMETRY_TYPE5.Trim()

        grp_VerticalSymmetryTable.Text = GlobalLanguage.DEFAULT_EVO_VERTICALSYMMETRY_TABLE_NAME.Trim()
        rBtn_VerticalSymmetryType1.Text = GlobalLanguage.DEFAULT_EVO_VERTICALSYMMETRY_TYPE1.Trim()
        rBtn_VerticalSymmetryType2.Text = GlobalLanguage.DEFAULT_EVO_VERTICALSYMMETRY_TYPE2.Trim()
        rBtn_VerticalSymmetryType3.Text = GlobalLanguage.DEFAULT_EVO_VERTICALSYMMETRY_TYPE3.Trim()

        grp_IntDistrTable.Text = GlobalLanguage.DEFAULT_EVO_INTDISTR_TABLE_NAME.Trim()
        grp_ZonalLumensSummaryTable1.Text = GlobalLanguage.DEFAULT_EVO_ZONALLUMENS_TABLE_NAME.Trim()
        grp_ZonalLumensSummaryTable2.Text = GlobalLanguage.DEFAULT_EVO_ZONALLUMENS_TABLE_NAME.Trim()
    End Sub

#End Region


#Region "REMOVE SELECTED FILE"

    ''' <summary>
    ''' Removes the current row of the opened-file list after a Yes/No confirmation. With a full
    ''' licence it first offers to save a modified file; without one it removes the file straight
    ''' away. It then opens whichever row becomes current, or resets the fields when the list is
    ''' empty.
    ''' </summary>
    Private Sub Remove_Selected_File()
        Dim result As DialogResult
        Dim unsavedChanges As Boolean = True
        Dim maxRowCount As Integer = OpenedFilesDataGridView.RowCount


        ' With no rows there is no current row to name, so the empty case skips the dialog and
        ' only resets the fields and reports that nothing is loaded.
        If OpenedFilesDataGridView.RowCount > 0 Then
            ' The confirmation text shows the value of the current row's first cell.
            result = MsgBox("Are you sure to remove below mentioned opened file from the list " & vbNewLine & vbNewLine & OpenedFilesDataGridView.CurrentRow.Cells(0).Value.ToString, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Information")

            Select Case result
                Case MsgBoxResult.Yes
                    ' Only full-licence users reach the unsaved-changes check and its save offer,
                    ' matching the rule that saving needs a full licence.
                    If hasUserFullLicense() Then
                        If isFileUnsaved() Then
                            delete_unsaved_file()
                        Else
                            Delete_Selected_TempFile()
                            DeleteFileFromTheList()
                        End If
                    End If

                    ' Without a full licence the temporary file and row are removed at once, with
                    ' no save prompt. The two licence branches exclude each other as long as
                    ' hasUserFullLicense returns the same answer both times.
                    If Not hasUserFullLicense() = True Then
                        Delete_Selected_TempFile()
                        DeleteFileFromTheList()
                    End If

                    ' After RemoveAt the grid chooses a new current row, and that row is opened so
                    ' the displayed data matches the selection. When the last row has gone, the
                    ' default empty fields are shown instead.
                    If Not OpenedFilesDataGridView.RowCount <= 0 Then
                        openFileWithShowingChanges(OpenedFilesDataGridView.CurrentRow.Index)
                    Else
                        showDefaultPhotometryEvaluationFields(False)
                    End If

                    ' The list is refreshed after every confirmed removal, whether or not rows
                    ' remain.
                    updateOpenedFileList(OpenedFilesDataGridView)
                Case MsgBoxResult.No

            End Select
        Else
            showDefaultPhotometryEvaluationFields(False)
            ThereIsNoLoadedFile()
        End If
    End Sub

    ''' <summary>
    ''' Asks whether to save a modified file before removing it. Yes saves, then deletes the
    ''' temporary file, then removes the row; No skips only the save.
    ''' </summary>
    Private Sub delete_unsaved_file()
        Dim result As DialogResult
        result = MsgBox("The selected file has been modified and it is unsaved. Would you like to save the file before remove from the list?" & vbNewLine & vbNewLine, MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Information")
        Select Case result
            ' The row is removed last, so CurrentRow still points at this file while the save and
            ' temp-file deletion run, for any of those calls that read it.
            Case MsgBoxResult.Yes
                Save_TemporaryFile_Into_OriginalFile()
                Delete_Selected_TempFile()
                DeleteFileFromTheList()
            Case MsgBoxResult.No
                Delete_Selected_TempFile()
                DeleteFileFromTheList()
        End Select
    End Sub

    ''' <summary>
    ''' The fourth grid column (index 3) holds the modified flag. The function returns True only
    ''' when that cell equals 1; any other value, including an empty cell, counts as saved. It
    ''' requires a current row.
    ''' </summary>
    Private Function isFileUnsaved()
        Dim unsavedChanges As Boolean = True
        If OpenedFilesDataGridView.CurrentRow.Cells(3).Value = 1 Then
            unsavedChanges = True
        Else
            unsavedChanges = False
        End If
        Return unsavedChanges
    End Function

    ''' <summary>
    ''' Removes the current row by its index. The grid then moves the current row to a neighbour,
    ''' which Remove_Selected_File relies on when it reopens the current row.
    ''' </summary>
    Private Sub DeleteFileFromTheList()
        OpenedFilesDataGridView.Rows.RemoveAt(OpenedFilesDataGridView.CurrentRow.Index)
    End Sub

#End Region


End Class
