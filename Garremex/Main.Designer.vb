Partial Class Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim tabControl_Summary As System.Windows.Forms.TabControl
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.tabpage_General = New System.Windows.Forms.TabPage()
        Me.grp_FileInformations = New System.Windows.Forms.GroupBox()
        Me.lbl_FileFormat_value = New System.Windows.Forms.Label()
        Me.lbl_Fileformat = New System.Windows.Forms.Label()
        Me.lbl_FilePath_value = New System.Windows.Forms.Label()
        Me.lbl_Filepath = New System.Windows.Forms.Label()
        Me.lbl_Filename_value = New System.Windows.Forms.Label()
        Me.lbl_Filename = New System.Windows.Forms.Label()
        Me.grp_AutoCorrInfoBox = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.grp_LightOutputRatio = New System.Windows.Forms.GroupBox()
        Me.UFF_value = New System.Windows.Forms.Label()
        Me.DFF_value = New System.Windows.Forms.Label()
        Me.ULOR_value = New System.Windows.Forms.Label()
        Me.DLOR_value = New System.Windows.Forms.Label()
        Me.FRR_value = New System.Windows.Forms.Label()
        Me.LOR_value = New System.Windows.Forms.Label()
        Me.lbl_FFR = New System.Windows.Forms.Label()
        Me.lbl_DFF = New System.Windows.Forms.Label()
        Me.lbl_UFF = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lbl_ULOR = New System.Windows.Forms.Label()
        Me.lbl_LOR = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lbl_DLOR = New System.Windows.Forms.Label()
        Me.grp_LampData = New System.Windows.Forms.GroupBox()
        Me.BallastLampFactor_Value = New System.Windows.Forms.Label()
        Me.lbl_ballastLampFactor = New System.Windows.Forms.Label()
        Me.LuminousEfficacyValue = New System.Windows.Forms.Label()
        Me.lbl_luminousEfficacy = New System.Windows.Forms.Label()
        Me.BallastFactorValue = New System.Windows.Forms.Label()
        Me.PhotometricTypeValue = New System.Windows.Forms.Label()
        Me.LumenPerLamp_Value = New System.Windows.Forms.Label()
        Me.InputWatts_value = New System.Windows.Forms.Label()
        Me.NumberOfLampsValue = New System.Windows.Forms.Label()
        Me.lbl_candelaMultiplier = New System.Windows.Forms.Label()
        Me.lbl_photometryType = New System.Windows.Forms.Label()
        Me.lbl_lumenPerLamp = New System.Windows.Forms.Label()
        Me.CandellaMultiplierValue = New System.Windows.Forms.Label()
        Me.lbl_BallastFactor = New System.Windows.Forms.Label()
        Me.lbl_inputWatts = New System.Windows.Forms.Label()
        Me.lbl_numberOfLamps = New System.Windows.Forms.Label()
        Me.grp_PhotometryData = New System.Windows.Forms.GroupBox()
        Me.useful_lumen_90_value = New System.Windows.Forms.Label()
        Me.useful_lumen_120_value = New System.Windows.Forms.Label()
        Me.lbl_UsefulLumen_in_90 = New System.Windows.Forms.Label()
        Me.lbl_UsefulLumen_in_120 = New System.Windows.Forms.Label()
        Me.DFL_value = New System.Windows.Forms.Label()
        Me.UplightLumensValue = New System.Windows.Forms.Label()
        Me.lbl_downlightFlux = New System.Windows.Forms.Label()
        Me.lbl_uplightFlux = New System.Windows.Forms.Label()
        Me.CBCPValue = New System.Windows.Forms.Label()
        Me.MaxCandellaPowerValue = New System.Windows.Forms.Label()
        Me.TF_value = New System.Windows.Forms.Label()
        Me.lbl_CBCP = New System.Windows.Forms.Label()
        Me.lbl_MBCP = New System.Windows.Forms.Label()
        Me.lbl_totalFlux = New System.Windows.Forms.Label()
        Me.tabpage_Keywords = New System.Windows.Forms.TabPage()
        Me.Keywords_DGV = New System.Windows.Forms.DataGridView()
        Me.KeywordsName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KeywordsValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tab_Tilt = New System.Windows.Forms.TabPage()
        Me.grp_Tilt = New System.Windows.Forms.GroupBox()
        Me.TILTIncludeRadioButton = New System.Windows.Forms.RadioButton()
        Me.TILTNoneRadioButton = New System.Windows.Forms.RadioButton()
        Me.tabpage_Dimension = New System.Windows.Forms.TabPage()
        Me.DimensionControlPanel = New System.Windows.Forms.Panel()
        Me.tabpage_Symmetry = New System.Windows.Forms.TabPage()
        Me.grp_VerticalSymmetryTable = New System.Windows.Forms.GroupBox()
        Me.rBtn_VerticalSymmetryType3 = New System.Windows.Forms.RadioButton()
        Me.rBtn_VerticalSymmetryType2 = New System.Windows.Forms.RadioButton()
        Me.rBtn_VerticalSymmetryType1 = New System.Windows.Forms.RadioButton()
        Me.grp_HorizontalSymmetryTable = New System.Windows.Forms.GroupBox()
        Me.rBtn_HorizontalSymmetryType5 = New System.Windows.Forms.RadioButton()
        Me.rBtn_HorizontalSymmetryType4 = New System.Windows.Forms.RadioButton()
        Me.rBtn_HorizontalSymmetryType3 = New System.Windows.Forms.RadioButton()
        Me.rBtn_HorizontalSymmetryType1 = New System.Windows.Forms.RadioButton()
        Me.rBtn_HorizontalSymmetryType2 = New System.Windows.Forms.RadioButton()
        Me.tabpage_IntDistr = New System.Windows.Forms.TabPage()
        Me.grp_IntDistrTable = New System.Windows.Forms.GroupBox()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Angles = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabpage_ZonalLumens = New System.Windows.Forms.TabPage()
        Me.grp_ZonalLumensSummaryTable1 = New System.Windows.Forms.GroupBox()
        Me.ZonalLumensDataTable1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grp_ZonalLumensSummaryTable2 = New System.Windows.Forms.GroupBox()
        Me.ZonalLumensSummaryDataTable2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabpage_PolarDiagram = New System.Windows.Forms.TabPage()
        Me.pbx_PolarDiagram = New System.Windows.Forms.PictureBox()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.OpenFD = New System.Windows.Forms.OpenFileDialog()
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Save_MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAs_MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAll_MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Properties_MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Evaluation = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_EvaluationLamp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Lamp_ZonalLumens = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Lamp_IntTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Lamp_LuminanceTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Lamp_AnglesAndLumens = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Lamp_PolarDiagram = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Lamp_3DPolarPlot = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_EvaluationIndoor = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Indoor_ZonalLumens = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Indoor_IntTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Indoor_LuminanceTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Indoor_AnglesAndLumens = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Indoor_CoeffUtilization = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Indoor_WallExitance = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Indoor_CeilingExitance = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Indoor_UGR = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Indoor_PolarDiagram = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Indoor_3DPolarPlot = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_EvaluationOutdoor = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Outdoor_ZonalLumens = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Outdoor_IntTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Outdoor_LuminanceTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Outdoor_EN13201 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Outdoor_BUG = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Outdoor_CU = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_RoadwayIsoLuxDiagram = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Outdoor_PolarDiagram = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Outdoor_3DPolarPlot = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_EvaluationFlood = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Flood_ZonalLumens = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Flood_IntTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Flood_LuminanceTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Flood_AnglesAndLumens = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Flood_PolarDiagram = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Flood_3DPolarPlot = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Extension = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Comparation = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_zonalLumenCalculator = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_coneLumenCalculator = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_visitWebsite = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_visitDoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmi_licenseManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmi_Changelog = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.msp_MainControl = New System.Windows.Forms.MenuStrip()
        Me.EDITToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Undo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Redo = New System.Windows.Forms.ToolStripMenuItem()
        Me.spr_Edit1 = New System.Windows.Forms.ToolStripSeparator()
        Me.menubtn_Remove = New System.Windows.Forms.ToolStripMenuItem()
        Me.menubtn_RemoveAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_View = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_GeneralTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_KeywordsTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Tilt = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Dimensions = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Symmetry = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_AVG_IntDistr = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ZonalLumensTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_PolarDiagram = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_FileComment = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Manager = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_KeywordsManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_DImensionManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_LampManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_DirectRatioManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_SymmetryManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Tools = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_MathematicalTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_AverageTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ScaleTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_AdjustTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_EliminateTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_RoundTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_OrientationTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_RotateTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_TiltTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_RollTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ReflectionTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_MirrorTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_FlipTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_TransformTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ResolutionTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_MountingCoverterTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_FluxConverterTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_SymmetrizationTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_OtherTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_MergeTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_SplitTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.ts_mainControl_iconPanel = New System.Windows.Forms.ToolStrip()
        Me.tsb_new = New System.Windows.Forms.ToolStripButton()
        Me.tsb_open = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsb_save = New System.Windows.Forms.ToolStripButton()
        Me.tsb_saveAs = New System.Windows.Forms.ToolStripButton()
        Me.tsb_saveAll = New System.Windows.Forms.ToolStripButton()
        Me.tss_MenuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsb_intDistr_table = New System.Windows.Forms.ToolStripButton()
        Me.tsb_BUG_rating = New System.Windows.Forms.ToolStripButton()
        Me.tsb_2D_polar_diagram = New System.Windows.Forms.ToolStripButton()
        Me.tsb_3D_polar_plot = New System.Windows.Forms.ToolStripButton()
        Me.tss_MenuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsb_comparation = New System.Windows.Forms.ToolStripButton()
        Me.tss_separator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsb_licenseManager = New System.Windows.Forms.ToolStripButton()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenedFilesDataGridView = New System.Windows.Forms.DataGridView()
        Me.Filename = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TmpFilePath = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.version = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.extension = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.currentVersion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.comment = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.pnl_AppIcon = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.maximazePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_AppTitle = New System.Windows.Forms.Label()
        Me.dialog_FolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.lbl_dragAndDrop = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        tabControl_Summary = New System.Windows.Forms.TabControl()
        tabControl_Summary.SuspendLayout()
        Me.tabpage_General.SuspendLayout()
        Me.grp_FileInformations.SuspendLayout()
        Me.grp_AutoCorrInfoBox.SuspendLayout()
        Me.grp_LightOutputRatio.SuspendLayout()
        Me.grp_LampData.SuspendLayout()
        Me.grp_PhotometryData.SuspendLayout()
        Me.tabpage_Keywords.SuspendLayout()
        CType(Me.Keywords_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Tilt.SuspendLayout()
        Me.grp_Tilt.SuspendLayout()
        Me.tabpage_Dimension.SuspendLayout()
        Me.tabpage_Symmetry.SuspendLayout()
        Me.grp_VerticalSymmetryTable.SuspendLayout()
        Me.grp_HorizontalSymmetryTable.SuspendLayout()
        Me.tabpage_IntDistr.SuspendLayout()
        Me.grp_IntDistrTable.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpage_ZonalLumens.SuspendLayout()
        Me.grp_ZonalLumensSummaryTable1.SuspendLayout()
        CType(Me.ZonalLumensDataTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_ZonalLumensSummaryTable2.SuspendLayout()
        CType(Me.ZonalLumensSummaryDataTable2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpage_PolarDiagram.SuspendLayout()
        CType(Me.pbx_PolarDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.msp_MainControl.SuspendLayout()
        Me.ts_mainControl_iconPanel.SuspendLayout()
        CType(Me.OpenedFilesDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCaption.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl_Summary
        '
        tabControl_Summary.Controls.Add(Me.tabpage_General)
        tabControl_Summary.Controls.Add(Me.tabpage_Keywords)
        tabControl_Summary.Controls.Add(Me.tab_Tilt)
        tabControl_Summary.Controls.Add(Me.tabpage_Dimension)
        tabControl_Summary.Controls.Add(Me.tabpage_Symmetry)
        tabControl_Summary.Controls.Add(Me.tabpage_IntDistr)
        tabControl_Summary.Controls.Add(Me.tabpage_ZonalLumens)
        tabControl_Summary.Controls.Add(Me.tabpage_PolarDiagram)
        resources.ApplyResources(tabControl_Summary, "tabControl_Summary")
        tabControl_Summary.Name = "tabControl_Summary"
        tabControl_Summary.SelectedIndex = 0
        '
        'tabpage_General
        '
        resources.ApplyResources(Me.tabpage_General, "tabpage_General")
        Me.tabpage_General.Controls.Add(Me.grp_FileInformations)
        Me.tabpage_General.Controls.Add(Me.grp_AutoCorrInfoBox)
        Me.tabpage_General.Controls.Add(Me.grp_LightOutputRatio)
        Me.tabpage_General.Controls.Add(Me.grp_LampData)
        Me.tabpage_General.Controls.Add(Me.grp_PhotometryData)
        Me.tabpage_General.Name = "tabpage_General"
        Me.tabpage_General.UseVisualStyleBackColor = True
        '
        'grp_FileInformations
        '
        resources.ApplyResources(Me.grp_FileInformations, "grp_FileInformations")
        Me.grp_FileInformations.Controls.Add(Me.lbl_FileFormat_value)
        Me.grp_FileInformations.Controls.Add(Me.lbl_Fileformat)
        Me.grp_FileInformations.Controls.Add(Me.lbl_FilePath_value)
        Me.grp_FileInformations.Controls.Add(Me.lbl_Filepath)
        Me.grp_FileInformations.Controls.Add(Me.lbl_Filename_value)
        Me.grp_FileInformations.Controls.Add(Me.lbl_Filename)
        Me.grp_FileInformations.Name = "grp_FileInformations"
        Me.grp_FileInformations.TabStop = False
        '
        'lbl_FileFormat_value
        '
        resources.ApplyResources(Me.lbl_FileFormat_value, "lbl_FileFormat_value")
        Me.lbl_FileFormat_value.Name = "lbl_FileFormat_value"
        '
        'lbl_Fileformat
        '
        resources.ApplyResources(Me.lbl_Fileformat, "lbl_Fileformat")
        Me.lbl_Fileformat.Name = "lbl_Fileformat"
        '
        'lbl_FilePath_value
        '
        resources.ApplyResources(Me.lbl_FilePath_value, "lbl_FilePath_value")
        Me.lbl_FilePath_value.Name = "lbl_FilePath_value"
        '
        'lbl_Filepath
        '
        resources.ApplyResources(Me.lbl_Filepath, "lbl_Filepath")
        Me.lbl_Filepath.Name = "lbl_Filepath"
        '
        'lbl_Filename_value
        '
        resources.ApplyResources(Me.lbl_Filename_value, "lbl_Filename_value")
        Me.lbl_Filename_value.Name = "lbl_Filename_value"
        '
        'lbl_Filename
        '
        resources.ApplyResources(Me.lbl_Filename, "lbl_Filename")
        Me.lbl_Filename.Name = "lbl_Filename"
        '
        'grp_AutoCorrInfoBox
        '
        resources.ApplyResources(Me.grp_AutoCorrInfoBox, "grp_AutoCorrInfoBox")
        Me.grp_AutoCorrInfoBox.Controls.Add(Me.Label20)
        Me.grp_AutoCorrInfoBox.Controls.Add(Me.Label21)
        Me.grp_AutoCorrInfoBox.Controls.Add(Me.Label23)
        Me.grp_AutoCorrInfoBox.Controls.Add(Me.Label24)
        Me.grp_AutoCorrInfoBox.Controls.Add(Me.Label25)
        Me.grp_AutoCorrInfoBox.Controls.Add(Me.Label26)
        Me.grp_AutoCorrInfoBox.Controls.Add(Me.Label28)
        Me.grp_AutoCorrInfoBox.Controls.Add(Me.Label29)
        Me.grp_AutoCorrInfoBox.Name = "grp_AutoCorrInfoBox"
        Me.grp_AutoCorrInfoBox.TabStop = False
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'grp_LightOutputRatio
        '
        resources.ApplyResources(Me.grp_LightOutputRatio, "grp_LightOutputRatio")
        Me.grp_LightOutputRatio.Controls.Add(Me.UFF_value)
        Me.grp_LightOutputRatio.Controls.Add(Me.DFF_value)
        Me.grp_LightOutputRatio.Controls.Add(Me.ULOR_value)
        Me.grp_LightOutputRatio.Controls.Add(Me.DLOR_value)
        Me.grp_LightOutputRatio.Controls.Add(Me.FRR_value)
        Me.grp_LightOutputRatio.Controls.Add(Me.LOR_value)
        Me.grp_LightOutputRatio.Controls.Add(Me.lbl_FFR)
        Me.grp_LightOutputRatio.Controls.Add(Me.lbl_DFF)
        Me.grp_LightOutputRatio.Controls.Add(Me.lbl_UFF)
        Me.grp_LightOutputRatio.Controls.Add(Me.Label12)
        Me.grp_LightOutputRatio.Controls.Add(Me.Label14)
        Me.grp_LightOutputRatio.Controls.Add(Me.Label15)
        Me.grp_LightOutputRatio.Controls.Add(Me.Label16)
        Me.grp_LightOutputRatio.Controls.Add(Me.Label17)
        Me.grp_LightOutputRatio.Controls.Add(Me.Label18)
        Me.grp_LightOutputRatio.Controls.Add(Me.lbl_ULOR)
        Me.grp_LightOutputRatio.Controls.Add(Me.lbl_LOR)
        Me.grp_LightOutputRatio.Controls.Add(Me.Label22)
        Me.grp_LightOutputRatio.Controls.Add(Me.lbl_DLOR)
        Me.grp_LightOutputRatio.Name = "grp_LightOutputRatio"
        Me.grp_LightOutputRatio.TabStop = False
        '
        'UFF_value
        '
        resources.ApplyResources(Me.UFF_value, "UFF_value")
        Me.UFF_value.Name = "UFF_value"
        '
        'DFF_value
        '
        resources.ApplyResources(Me.DFF_value, "DFF_value")
        Me.DFF_value.Name = "DFF_value"
        '
        'ULOR_value
        '
        resources.ApplyResources(Me.ULOR_value, "ULOR_value")
        Me.ULOR_value.Name = "ULOR_value"
        '
        'DLOR_value
        '
        resources.ApplyResources(Me.DLOR_value, "DLOR_value")
        Me.DLOR_value.Name = "DLOR_value"
        '
        'FRR_value
        '
        resources.ApplyResources(Me.FRR_value, "FRR_value")
        Me.FRR_value.Name = "FRR_value"
        '
        'LOR_value
        '
        resources.ApplyResources(Me.LOR_value, "LOR_value")
        Me.LOR_value.Name = "LOR_value"
        '
        'lbl_FFR
        '
        resources.ApplyResources(Me.lbl_FFR, "lbl_FFR")
        Me.lbl_FFR.Name = "lbl_FFR"
        '
        'lbl_DFF
        '
        resources.ApplyResources(Me.lbl_DFF, "lbl_DFF")
        Me.lbl_DFF.Name = "lbl_DFF"
        '
        'lbl_UFF
        '
        resources.ApplyResources(Me.lbl_UFF, "lbl_UFF")
        Me.lbl_UFF.Name = "lbl_UFF"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'lbl_ULOR
        '
        resources.ApplyResources(Me.lbl_ULOR, "lbl_ULOR")
        Me.lbl_ULOR.Name = "lbl_ULOR"
        '
        'lbl_LOR
        '
        resources.ApplyResources(Me.lbl_LOR, "lbl_LOR")
        Me.lbl_LOR.Name = "lbl_LOR"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'lbl_DLOR
        '
        resources.ApplyResources(Me.lbl_DLOR, "lbl_DLOR")
        Me.lbl_DLOR.Name = "lbl_DLOR"
        '
        'grp_LampData
        '
        resources.ApplyResources(Me.grp_LampData, "grp_LampData")
        Me.grp_LampData.Controls.Add(Me.BallastLampFactor_Value)
        Me.grp_LampData.Controls.Add(Me.lbl_ballastLampFactor)
        Me.grp_LampData.Controls.Add(Me.LuminousEfficacyValue)
        Me.grp_LampData.Controls.Add(Me.lbl_luminousEfficacy)
        Me.grp_LampData.Controls.Add(Me.BallastFactorValue)
        Me.grp_LampData.Controls.Add(Me.PhotometricTypeValue)
        Me.grp_LampData.Controls.Add(Me.LumenPerLamp_Value)
        Me.grp_LampData.Controls.Add(Me.InputWatts_value)
        Me.grp_LampData.Controls.Add(Me.NumberOfLampsValue)
        Me.grp_LampData.Controls.Add(Me.lbl_candelaMultiplier)
        Me.grp_LampData.Controls.Add(Me.lbl_photometryType)
        Me.grp_LampData.Controls.Add(Me.lbl_lumenPerLamp)
        Me.grp_LampData.Controls.Add(Me.CandellaMultiplierValue)
        Me.grp_LampData.Controls.Add(Me.lbl_BallastFactor)
        Me.grp_LampData.Controls.Add(Me.lbl_inputWatts)
        Me.grp_LampData.Controls.Add(Me.lbl_numberOfLamps)
        Me.grp_LampData.Name = "grp_LampData"
        Me.grp_LampData.TabStop = False
        '
        'BallastLampFactor_Value
        '
        resources.ApplyResources(Me.BallastLampFactor_Value, "BallastLampFactor_Value")
        Me.BallastLampFactor_Value.Name = "BallastLampFactor_Value"
        '
        'lbl_ballastLampFactor
        '
        resources.ApplyResources(Me.lbl_ballastLampFactor, "lbl_ballastLampFactor")
        Me.lbl_ballastLampFactor.Name = "lbl_ballastLampFactor"
        '
        'LuminousEfficacyValue
        '
        resources.ApplyResources(Me.LuminousEfficacyValue, "LuminousEfficacyValue")
        Me.LuminousEfficacyValue.Name = "LuminousEfficacyValue"
        '
        'lbl_luminousEfficacy
        '
        resources.ApplyResources(Me.lbl_luminousEfficacy, "lbl_luminousEfficacy")
        Me.lbl_luminousEfficacy.Name = "lbl_luminousEfficacy"
        '
        'BallastFactorValue
        '
        resources.ApplyResources(Me.BallastFactorValue, "BallastFactorValue")
        Me.BallastFactorValue.Name = "BallastFactorValue"
        '
        'PhotometricTypeValue
        '
        resources.ApplyResources(Me.PhotometricTypeValue, "PhotometricTypeValue")
        Me.PhotometricTypeValue.Name = "PhotometricTypeValue"
        '
        'LumenPerLamp_Value
        '
        resources.ApplyResources(Me.LumenPerLamp_Value, "LumenPerLamp_Value")
        Me.LumenPerLamp_Value.Name = "LumenPerLamp_Value"
        '
        'InputWatts_value
        '
        resources.ApplyResources(Me.InputWatts_value, "InputWatts_value")
        Me.InputWatts_value.Name = "InputWatts_value"
        '
        'NumberOfLampsValue
        '
        resources.ApplyResources(Me.NumberOfLampsValue, "NumberOfLampsValue")
        Me.NumberOfLampsValue.Name = "NumberOfLampsValue"
        '
        'lbl_candelaMultiplier
        '
        resources.ApplyResources(Me.lbl_candelaMultiplier, "lbl_candelaMultiplier")
        Me.lbl_candelaMultiplier.Name = "lbl_candelaMultiplier"
        '
        'lbl_photometryType
        '
        resources.ApplyResources(Me.lbl_photometryType, "lbl_photometryType")
        Me.lbl_photometryType.Name = "lbl_photometryType"
        '
        'lbl_lumenPerLamp
        '
        resources.ApplyResources(Me.lbl_lumenPerLamp, "lbl_lumenPerLamp")
        Me.lbl_lumenPerLamp.Name = "lbl_lumenPerLamp"
        '
        'CandellaMultiplierValue
        '
        resources.ApplyResources(Me.CandellaMultiplierValue, "CandellaMultiplierValue")
        Me.CandellaMultiplierValue.Name = "CandellaMultiplierValue"
        '
        'lbl_BallastFactor
        '
        resources.ApplyResources(Me.lbl_BallastFactor, "lbl_BallastFactor")
        Me.lbl_BallastFactor.Name = "lbl_BallastFactor"
        '
        'lbl_inputWatts
        '
        resources.ApplyResources(Me.lbl_inputWatts, "lbl_inputWatts")
        Me.lbl_inputWatts.Name = "lbl_inputWatts"
        '
        'lbl_numberOfLamps
        '
        resources.ApplyResources(Me.lbl_numberOfLamps, "lbl_numberOfLamps")
        Me.lbl_numberOfLamps.Name = "lbl_numberOfLamps"
        '
        'grp_PhotometryData
        '
        resources.ApplyResources(Me.grp_PhotometryData, "grp_PhotometryData")
        Me.grp_PhotometryData.Controls.Add(Me.useful_lumen_90_value)
        Me.grp_PhotometryData.Controls.Add(Me.useful_lumen_120_value)
        Me.grp_PhotometryData.Controls.Add(Me.lbl_UsefulLumen_in_90)
        Me.grp_PhotometryData.Controls.Add(Me.lbl_UsefulLumen_in_120)
        Me.grp_PhotometryData.Controls.Add(Me.DFL_value)
        Me.grp_PhotometryData.Controls.Add(Me.UplightLumensValue)
        Me.grp_PhotometryData.Controls.Add(Me.lbl_downlightFlux)
        Me.grp_PhotometryData.Controls.Add(Me.lbl_uplightFlux)
        Me.grp_PhotometryData.Controls.Add(Me.CBCPValue)
        Me.grp_PhotometryData.Controls.Add(Me.MaxCandellaPowerValue)
        Me.grp_PhotometryData.Controls.Add(Me.TF_value)
        Me.grp_PhotometryData.Controls.Add(Me.lbl_CBCP)
        Me.grp_PhotometryData.Controls.Add(Me.lbl_MBCP)
        Me.grp_PhotometryData.Controls.Add(Me.lbl_totalFlux)
        Me.grp_PhotometryData.Name = "grp_PhotometryData"
        Me.grp_PhotometryData.TabStop = False
        '
        'useful_lumen_90_value
        '
        resources.ApplyResources(Me.useful_lumen_90_value, "useful_lumen_90_value")
        Me.useful_lumen_90_value.Name = "useful_lumen_90_value"
        '
        'useful_lumen_120_value
        '
        resources.ApplyResources(Me.useful_lumen_120_value, "useful_lumen_120_value")
        Me.useful_lumen_120_value.Name = "useful_lumen_120_value"
        '
        'lbl_UsefulLumen_in_90
        '
        resources.ApplyResources(Me.lbl_UsefulLumen_in_90, "lbl_UsefulLumen_in_90")
        Me.lbl_UsefulLumen_in_90.Name = "lbl_UsefulLumen_in_90"
        '
        'lbl_UsefulLumen_in_120
        '
        resources.ApplyResources(Me.lbl_UsefulLumen_in_120, "lbl_UsefulLumen_in_120")
        Me.lbl_UsefulLumen_in_120.Name = "lbl_UsefulLumen_in_120"
        '
        'DFL_value
        '
        resources.ApplyResources(Me.DFL_value, "DFL_value")
        Me.DFL_value.Name = "DFL_value"
        '
        'UplightLumensValue
        '
        resources.ApplyResources(Me.UplightLumensValue, "UplightLumensValue")
        Me.UplightLumensValue.Name = "UplightLumensValue"
        '
        'lbl_downlightFlux
        '
        resources.ApplyResources(Me.lbl_downlightFlux, "lbl_downlightFlux")
        Me.lbl_downlightFlux.Name = "lbl_downlightFlux"
        '
        'lbl_uplightFlux
        '
        resources.ApplyResources(Me.lbl_uplightFlux, "lbl_uplightFlux")
        Me.lbl_uplightFlux.Name = "lbl_uplightFlux"
        '
        'CBCPValue
        '
        resources.ApplyResources(Me.CBCPValue, "CBCPValue")
        Me.CBCPValue.Name = "CBCPValue"
        '
        'MaxCandellaPowerValue
        '
        resources.ApplyResources(Me.MaxCandellaPowerValue, "MaxCandellaPowerValue")
        Me.MaxCandellaPowerValue.Name = "MaxCandellaPowerValue"
        '
        'TF_value
        '
        resources.ApplyResources(Me.TF_value, "TF_value")
        Me.TF_value.Name = "TF_value"
        '
        'lbl_CBCP
        '
        resources.ApplyResources(Me.lbl_CBCP, "lbl_CBCP")
        Me.lbl_CBCP.Name = "lbl_CBCP"
        '
        'lbl_MBCP
        '
        resources.ApplyResources(Me.lbl_MBCP, "lbl_MBCP")
        Me.lbl_MBCP.Name = "lbl_MBCP"
        '
        'lbl_totalFlux
        '
        resources.ApplyResources(Me.lbl_totalFlux, "lbl_totalFlux")
        Me.lbl_totalFlux.Name = "lbl_totalFlux"
        '
        'tabpage_Keywords
        '
        Me.tabpage_Keywords.Controls.Add(Me.Keywords_DGV)
        resources.ApplyResources(Me.tabpage_Keywords, "tabpage_Keywords")
        Me.tabpage_Keywords.Name = "tabpage_Keywords"
        Me.tabpage_Keywords.UseVisualStyleBackColor = True
        '
        'Keywords_DGV
        '
        Me.Keywords_DGV.AllowUserToAddRows = False
        Me.Keywords_DGV.AllowUserToDeleteRows = False
        Me.Keywords_DGV.AllowUserToResizeColumns = False
        Me.Keywords_DGV.AllowUserToResizeRows = False
        resources.ApplyResources(Me.Keywords_DGV, "Keywords_DGV")
        Me.Keywords_DGV.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Keywords_DGV.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Keywords_DGV.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.Keywords_DGV.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.Keywords_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Keywords_DGV.ColumnHeadersVisible = False
        Me.Keywords_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KeywordsName, Me.KeywordsValue})
        Me.Keywords_DGV.MultiSelect = False
        Me.Keywords_DGV.Name = "Keywords_DGV"
        Me.Keywords_DGV.ReadOnly = True
        Me.Keywords_DGV.RowHeadersVisible = False
        Me.Keywords_DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Keywords_DGV.ShowCellErrors = False
        Me.Keywords_DGV.ShowCellToolTips = False
        Me.Keywords_DGV.ShowEditingIcon = False
        Me.Keywords_DGV.ShowRowErrors = False
        '
        'KeywordsName
        '
        Me.KeywordsName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.KeywordsName, "KeywordsName")
        Me.KeywordsName.Name = "KeywordsName"
        Me.KeywordsName.ReadOnly = True
        Me.KeywordsName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'KeywordsValue
        '
        Me.KeywordsValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.KeywordsValue.FillWeight = 388.0!
        resources.ApplyResources(Me.KeywordsValue, "KeywordsValue")
        Me.KeywordsValue.Name = "KeywordsValue"
        Me.KeywordsValue.ReadOnly = True
        Me.KeywordsValue.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'tab_Tilt
        '
        Me.tab_Tilt.Controls.Add(Me.grp_Tilt)
        resources.ApplyResources(Me.tab_Tilt, "tab_Tilt")
        Me.tab_Tilt.Name = "tab_Tilt"
        Me.tab_Tilt.UseVisualStyleBackColor = True
        '
        'grp_Tilt
        '
        Me.grp_Tilt.Controls.Add(Me.TILTIncludeRadioButton)
        Me.grp_Tilt.Controls.Add(Me.TILTNoneRadioButton)
        resources.ApplyResources(Me.grp_Tilt, "grp_Tilt")
        Me.grp_Tilt.Name = "grp_Tilt"
        Me.grp_Tilt.TabStop = False
        '
        'TILTIncludeRadioButton
        '
        resources.ApplyResources(Me.TILTIncludeRadioButton, "TILTIncludeRadioButton")
        Me.TILTIncludeRadioButton.Name = "TILTIncludeRadioButton"
        Me.TILTIncludeRadioButton.TabStop = True
        Me.TILTIncludeRadioButton.UseVisualStyleBackColor = True
        '
        'TILTNoneRadioButton
        '
        resources.ApplyResources(Me.TILTNoneRadioButton, "TILTNoneRadioButton")
        Me.TILTNoneRadioButton.Name = "TILTNoneRadioButton"
        Me.TILTNoneRadioButton.TabStop = True
        Me.TILTNoneRadioButton.UseVisualStyleBackColor = True
        '
        'tabpage_Dimension
        '
        Me.tabpage_Dimension.Controls.Add(Me.DimensionControlPanel)
        resources.ApplyResources(Me.tabpage_Dimension, "tabpage_Dimension")
        Me.tabpage_Dimension.Name = "tabpage_Dimension"
        Me.tabpage_Dimension.UseVisualStyleBackColor = True
        '
        'DimensionControlPanel
        '
        resources.ApplyResources(Me.DimensionControlPanel, "DimensionControlPanel")
        Me.DimensionControlPanel.Name = "DimensionControlPanel"
        '
        'tabpage_Symmetry
        '
        Me.tabpage_Symmetry.Controls.Add(Me.grp_VerticalSymmetryTable)
        Me.tabpage_Symmetry.Controls.Add(Me.grp_HorizontalSymmetryTable)
        resources.ApplyResources(Me.tabpage_Symmetry, "tabpage_Symmetry")
        Me.tabpage_Symmetry.Name = "tabpage_Symmetry"
        Me.tabpage_Symmetry.UseVisualStyleBackColor = True
        '
        'grp_VerticalSymmetryTable
        '
        Me.grp_VerticalSymmetryTable.Controls.Add(Me.rBtn_VerticalSymmetryType3)
        Me.grp_VerticalSymmetryTable.Controls.Add(Me.rBtn_VerticalSymmetryType2)
        Me.grp_VerticalSymmetryTable.Controls.Add(Me.rBtn_VerticalSymmetryType1)
        resources.ApplyResources(Me.grp_VerticalSymmetryTable, "grp_VerticalSymmetryTable")
        Me.grp_VerticalSymmetryTable.Name = "grp_VerticalSymmetryTable"
        Me.grp_VerticalSymmetryTable.TabStop = False
        '
        'rBtn_VerticalSymmetryType3
        '
        resources.ApplyResources(Me.rBtn_VerticalSymmetryType3, "rBtn_VerticalSymmetryType3")
        Me.rBtn_VerticalSymmetryType3.Name = "rBtn_VerticalSymmetryType3"
        Me.rBtn_VerticalSymmetryType3.TabStop = True
        Me.rBtn_VerticalSymmetryType3.UseVisualStyleBackColor = True
        '
        'rBtn_VerticalSymmetryType2
        '
        resources.ApplyResources(Me.rBtn_VerticalSymmetryType2, "rBtn_VerticalSymmetryType2")
        Me.rBtn_VerticalSymmetryType2.Name = "rBtn_VerticalSymmetryType2"
        Me.rBtn_VerticalSymmetryType2.TabStop = True
        Me.rBtn_VerticalSymmetryType2.UseVisualStyleBackColor = True
        '
        'rBtn_VerticalSymmetryType1
        '
        resources.ApplyResources(Me.rBtn_VerticalSymmetryType1, "rBtn_VerticalSymmetryType1")
        Me.rBtn_VerticalSymmetryType1.Name = "rBtn_VerticalSymmetryType1"
        Me.rBtn_VerticalSymmetryType1.TabStop = True
        Me.rBtn_VerticalSymmetryType1.UseVisualStyleBackColor = True
        '
        'grp_HorizontalSymmetryTable
        '
        Me.grp_HorizontalSymmetryTable.Controls.Add(Me.rBtn_HorizontalSymmetryType5)
        Me.grp_HorizontalSymmetryTable.Controls.Add(Me.rBtn_HorizontalSymmetryType4)
        Me.grp_HorizontalSymmetryTable.Controls.Add(Me.rBtn_HorizontalSymmetryType3)
        Me.grp_HorizontalSymmetryTable.Controls.Add(Me.rBtn_HorizontalSymmetryType1)
        Me.grp_HorizontalSymmetryTable.Controls.Add(Me.rBtn_HorizontalSymmetryType2)
        resources.ApplyResources(Me.grp_HorizontalSymmetryTable, "grp_HorizontalSymmetryTable")
        Me.grp_HorizontalSymmetryTable.Name = "grp_HorizontalSymmetryTable"
        Me.grp_HorizontalSymmetryTable.TabStop = False
        '
        'rBtn_HorizontalSymmetryType5
        '
        resources.ApplyResources(Me.rBtn_HorizontalSymmetryType5, "rBtn_HorizontalSymmetryType5")
        Me.rBtn_HorizontalSymmetryType5.Name = "rBtn_HorizontalSymmetryType5"
        Me.rBtn_HorizontalSymmetryType5.TabStop = True
        Me.rBtn_HorizontalSymmetryType5.UseVisualStyleBackColor = True
        '
        'rBtn_HorizontalSymmetryType4
        '
        resources.ApplyResources(Me.rBtn_HorizontalSymmetryType4, "rBtn_HorizontalSymmetryType4")
        Me.rBtn_HorizontalSymmetryType4.Name = "rBtn_HorizontalSymmetryType4"
        Me.rBtn_HorizontalSymmetryType4.TabStop = True
        Me.rBtn_HorizontalSymmetryType4.UseVisualStyleBackColor = True
        '
        'rBtn_HorizontalSymmetryType3
        '
        resources.ApplyResources(Me.rBtn_HorizontalSymmetryType3, "rBtn_HorizontalSymmetryType3")
        Me.rBtn_HorizontalSymmetryType3.Name = "rBtn_HorizontalSymmetryType3"
        Me.rBtn_HorizontalSymmetryType3.TabStop = True
        Me.rBtn_HorizontalSymmetryType3.UseVisualStyleBackColor = True
        '
        'rBtn_HorizontalSymmetryType1
        '
        resources.ApplyResources(Me.rBtn_HorizontalSymmetryType1, "rBtn_HorizontalSymmetryType1")
        Me.rBtn_HorizontalSymmetryType1.Name = "rBtn_HorizontalSymmetryType1"
        Me.rBtn_HorizontalSymmetryType1.TabStop = True
        Me.rBtn_HorizontalSymmetryType1.UseVisualStyleBackColor = True
        '
        'rBtn_HorizontalSymmetryType2
        '
        resources.ApplyResources(Me.rBtn_HorizontalSymmetryType2, "rBtn_HorizontalSymmetryType2")
        Me.rBtn_HorizontalSymmetryType2.Name = "rBtn_HorizontalSymmetryType2"
        Me.rBtn_HorizontalSymmetryType2.TabStop = True
        Me.rBtn_HorizontalSymmetryType2.UseVisualStyleBackColor = True
        '
        'tabpage_IntDistr
        '
        resources.ApplyResources(Me.tabpage_IntDistr, "tabpage_IntDistr")
        Me.tabpage_IntDistr.Controls.Add(Me.grp_IntDistrTable)
        Me.tabpage_IntDistr.Name = "tabpage_IntDistr"
        Me.tabpage_IntDistr.UseVisualStyleBackColor = True
        '
        'grp_IntDistrTable
        '
        Me.grp_IntDistrTable.Controls.Add(Me.DataGridView2)
        Me.grp_IntDistrTable.Controls.Add(Me.DataGridView1)
        resources.ApplyResources(Me.grp_IntDistrTable, "grp_IntDistrTable")
        Me.grp_IntDistrTable.Name = "grp_IntDistrTable"
        Me.grp_IntDistrTable.TabStop = False
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AllowUserToDeleteRows = False
        Me.DataGridView2.AllowUserToResizeColumns = False
        Me.DataGridView2.AllowUserToResizeRows = False
        Me.DataGridView2.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.DataGridView2, "DataGridView2")
        Me.DataGridView2.ColumnHeadersVisible = False
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        Me.DataGridView2.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.DataGridView2.MultiSelect = False
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView2.RowHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView2.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView2.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView2.RowTemplate.Height = 20
        Me.DataGridView2.RowTemplate.ReadOnly = True
        Me.DataGridView2.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.ShowCellToolTips = False
        Me.DataGridView2.ShowEditingIcon = False
        Me.DataGridView2.ShowRowErrors = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.Frozen = True
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn3
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn4
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.DataGridView1, "DataGridView1")
        Me.DataGridView1.ColumnHeadersVisible = False
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Angles, Me.Column2, Me.Column3, Me.Column4})
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridView1.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowTemplate.Height = 20
        Me.DataGridView1.RowTemplate.ReadOnly = True
        Me.DataGridView1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.ShowCellToolTips = False
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.ShowRowErrors = False
        '
        'Angles
        '
        Me.Angles.Frozen = True
        resources.ApplyResources(Me.Angles, "Angles")
        Me.Angles.Name = "Angles"
        Me.Angles.ReadOnly = True
        Me.Angles.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Angles.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        resources.ApplyResources(Me.Column2, "Column2")
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column3
        '
        resources.ApplyResources(Me.Column3, "Column3")
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column4
        '
        resources.ApplyResources(Me.Column4, "Column4")
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tabpage_ZonalLumens
        '
        Me.tabpage_ZonalLumens.Controls.Add(Me.grp_ZonalLumensSummaryTable1)
        Me.tabpage_ZonalLumens.Controls.Add(Me.grp_ZonalLumensSummaryTable2)
        resources.ApplyResources(Me.tabpage_ZonalLumens, "tabpage_ZonalLumens")
        Me.tabpage_ZonalLumens.Name = "tabpage_ZonalLumens"
        Me.tabpage_ZonalLumens.UseVisualStyleBackColor = True
        '
        'grp_ZonalLumensSummaryTable1
        '
        Me.grp_ZonalLumensSummaryTable1.Controls.Add(Me.ZonalLumensDataTable1)
        resources.ApplyResources(Me.grp_ZonalLumensSummaryTable1, "grp_ZonalLumensSummaryTable1")
        Me.grp_ZonalLumensSummaryTable1.Name = "grp_ZonalLumensSummaryTable1"
        Me.grp_ZonalLumensSummaryTable1.TabStop = False
        '
        'ZonalLumensDataTable1
        '
        Me.ZonalLumensDataTable1.AllowUserToAddRows = False
        Me.ZonalLumensDataTable1.AllowUserToDeleteRows = False
        Me.ZonalLumensDataTable1.AllowUserToResizeColumns = False
        Me.ZonalLumensDataTable1.AllowUserToResizeRows = False
        Me.ZonalLumensDataTable1.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ZonalLumensDataTable1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ZonalLumensDataTable1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ZonalLumensDataTable1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.ZonalLumensDataTable1, "ZonalLumensDataTable1")
        Me.ZonalLumensDataTable1.ColumnHeadersVisible = False
        Me.ZonalLumensDataTable1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.ZonalLumensDataTable1.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.ZonalLumensDataTable1.MultiSelect = False
        Me.ZonalLumensDataTable1.Name = "ZonalLumensDataTable1"
        Me.ZonalLumensDataTable1.ReadOnly = True
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ZonalLumensDataTable1.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.ZonalLumensDataTable1.RowHeadersVisible = False
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZonalLumensDataTable1.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.ZonalLumensDataTable1.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZonalLumensDataTable1.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ZonalLumensDataTable1.RowTemplate.Height = 20
        Me.ZonalLumensDataTable1.RowTemplate.ReadOnly = True
        Me.ZonalLumensDataTable1.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ZonalLumensDataTable1.ShowCellToolTips = False
        Me.ZonalLumensDataTable1.ShowEditingIcon = False
        Me.ZonalLumensDataTable1.ShowRowErrors = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.Frozen = True
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn6
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn7
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'grp_ZonalLumensSummaryTable2
        '
        Me.grp_ZonalLumensSummaryTable2.Controls.Add(Me.ZonalLumensSummaryDataTable2)
        resources.ApplyResources(Me.grp_ZonalLumensSummaryTable2, "grp_ZonalLumensSummaryTable2")
        Me.grp_ZonalLumensSummaryTable2.Name = "grp_ZonalLumensSummaryTable2"
        Me.grp_ZonalLumensSummaryTable2.TabStop = False
        '
        'ZonalLumensSummaryDataTable2
        '
        Me.ZonalLumensSummaryDataTable2.AllowUserToAddRows = False
        Me.ZonalLumensSummaryDataTable2.AllowUserToDeleteRows = False
        Me.ZonalLumensSummaryDataTable2.AllowUserToResizeColumns = False
        Me.ZonalLumensSummaryDataTable2.AllowUserToResizeRows = False
        Me.ZonalLumensSummaryDataTable2.BackgroundColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ZonalLumensSummaryDataTable2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ZonalLumensSummaryDataTable2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.ActiveBorder
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ZonalLumensSummaryDataTable2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.ZonalLumensSummaryDataTable2, "ZonalLumensSummaryDataTable2")
        Me.ZonalLumensSummaryDataTable2.ColumnHeadersVisible = False
        Me.ZonalLumensSummaryDataTable2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10})
        Me.ZonalLumensSummaryDataTable2.GridColor = System.Drawing.SystemColors.ActiveBorder
        Me.ZonalLumensSummaryDataTable2.MultiSelect = False
        Me.ZonalLumensSummaryDataTable2.Name = "ZonalLumensSummaryDataTable2"
        Me.ZonalLumensSummaryDataTable2.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ZonalLumensSummaryDataTable2.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.ZonalLumensSummaryDataTable2.RowHeadersVisible = False
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZonalLumensSummaryDataTable2.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.ZonalLumensSummaryDataTable2.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZonalLumensSummaryDataTable2.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ZonalLumensSummaryDataTable2.RowTemplate.Height = 20
        Me.ZonalLumensSummaryDataTable2.RowTemplate.ReadOnly = True
        Me.ZonalLumensSummaryDataTable2.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ZonalLumensSummaryDataTable2.ShowCellToolTips = False
        Me.ZonalLumensSummaryDataTable2.ShowEditingIcon = False
        Me.ZonalLumensSummaryDataTable2.ShowRowErrors = False
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.Frozen = True
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        Me.DataGridViewTextBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn9
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn10
        '
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tabpage_PolarDiagram
        '
        Me.tabpage_PolarDiagram.Controls.Add(Me.pbx_PolarDiagram)
        resources.ApplyResources(Me.tabpage_PolarDiagram, "tabpage_PolarDiagram")
        Me.tabpage_PolarDiagram.Name = "tabpage_PolarDiagram"
        Me.tabpage_PolarDiagram.UseVisualStyleBackColor = True
        '
        'pbx_PolarDiagram
        '
        resources.ApplyResources(Me.pbx_PolarDiagram, "pbx_PolarDiagram")
        Me.pbx_PolarDiagram.Name = "pbx_PolarDiagram"
        Me.pbx_PolarDiagram.TabStop = False
        '
        'InformationLabel
        '
        resources.ApplyResources(Me.InformationLabel, "InformationLabel")
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.Name = "InformationLabel"
        '
        'OpenFD
        '
        Me.OpenFD.FileName = "OpenFD"
        Me.OpenFD.Multiselect = True
        '
        'FileMenuItem
        '
        Me.FileMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.FileMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenMenuItem, Me.SaveToolStripMenuItem, Me.ToolStripSeparator3, Me.Properties_MenuItem, Me.ToolStripSeparator4, Me.ExitMenuItem})
        Me.FileMenuItem.Name = "FileMenuItem"
        resources.ApplyResources(Me.FileMenuItem, "FileMenuItem")
        '
        'OpenMenuItem
        '
        Me.OpenMenuItem.Name = "OpenMenuItem"
        resources.ApplyResources(Me.OpenMenuItem, "OpenMenuItem")
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Save_MenuItem, Me.SaveAs_MenuItem, Me.SaveAll_MenuItem})
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        resources.ApplyResources(Me.SaveToolStripMenuItem, "SaveToolStripMenuItem")
        '
        'Save_MenuItem
        '
        Me.Save_MenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.Save_MenuItem.Name = "Save_MenuItem"
        resources.ApplyResources(Me.Save_MenuItem, "Save_MenuItem")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'SaveAs_MenuItem
        '
        Me.SaveAs_MenuItem.Name = "SaveAs_MenuItem"
        resources.ApplyResources(Me.SaveAs_MenuItem, "SaveAs_MenuItem")
        '
        'SaveAll_MenuItem
        '
        Me.SaveAll_MenuItem.Name = "SaveAll_MenuItem"
        resources.ApplyResources(Me.SaveAll_MenuItem, "SaveAll_MenuItem")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'Properties_MenuItem
        '
        Me.Properties_MenuItem.Name = "Properties_MenuItem"
        resources.ApplyResources(Me.Properties_MenuItem, "Properties_MenuItem")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "ExitMenuItem"
        resources.ApplyResources(Me.ExitMenuItem, "ExitMenuItem")
        '
        'tsmi_Evaluation
        '
        Me.tsmi_Evaluation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_EvaluationLamp, Me.tsmi_EvaluationIndoor, Me.tsmi_EvaluationOutdoor, Me.tsmi_EvaluationFlood})
        Me.tsmi_Evaluation.Name = "tsmi_Evaluation"
        resources.ApplyResources(Me.tsmi_Evaluation, "tsmi_Evaluation")
        '
        'tsmi_EvaluationLamp
        '
        Me.tsmi_EvaluationLamp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Lamp_ZonalLumens, Me.tsmi_Lamp_IntTable, Me.tsmi_Lamp_LuminanceTable, Me.tsmi_Lamp_AnglesAndLumens, Me.tsmi_Lamp_PolarDiagram, Me.tsmi_Lamp_3DPolarPlot})
        Me.tsmi_EvaluationLamp.Name = "tsmi_EvaluationLamp"
        resources.ApplyResources(Me.tsmi_EvaluationLamp, "tsmi_EvaluationLamp")
        '
        'tsmi_Lamp_ZonalLumens
        '
        Me.tsmi_Lamp_ZonalLumens.Name = "tsmi_Lamp_ZonalLumens"
        resources.ApplyResources(Me.tsmi_Lamp_ZonalLumens, "tsmi_Lamp_ZonalLumens")
        '
        'tsmi_Lamp_IntTable
        '
        Me.tsmi_Lamp_IntTable.Name = "tsmi_Lamp_IntTable"
        resources.ApplyResources(Me.tsmi_Lamp_IntTable, "tsmi_Lamp_IntTable")
        '
        'tsmi_Lamp_LuminanceTable
        '
        Me.tsmi_Lamp_LuminanceTable.Name = "tsmi_Lamp_LuminanceTable"
        resources.ApplyResources(Me.tsmi_Lamp_LuminanceTable, "tsmi_Lamp_LuminanceTable")
        '
        'tsmi_Lamp_AnglesAndLumens
        '
        Me.tsmi_Lamp_AnglesAndLumens.Name = "tsmi_Lamp_AnglesAndLumens"
        resources.ApplyResources(Me.tsmi_Lamp_AnglesAndLumens, "tsmi_Lamp_AnglesAndLumens")
        '
        'tsmi_Lamp_PolarDiagram
        '
        Me.tsmi_Lamp_PolarDiagram.Name = "tsmi_Lamp_PolarDiagram"
        resources.ApplyResources(Me.tsmi_Lamp_PolarDiagram, "tsmi_Lamp_PolarDiagram")
        '
        'tsmi_Lamp_3DPolarPlot
        '
        Me.tsmi_Lamp_3DPolarPlot.Name = "tsmi_Lamp_3DPolarPlot"
        resources.ApplyResources(Me.tsmi_Lamp_3DPolarPlot, "tsmi_Lamp_3DPolarPlot")
        '
        'tsmi_EvaluationIndoor
        '
        Me.tsmi_EvaluationIndoor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Indoor_ZonalLumens, Me.tsmi_Indoor_IntTable, Me.tsmi_Indoor_LuminanceTable, Me.tsmi_Indoor_AnglesAndLumens, Me.tsmi_Indoor_CoeffUtilization, Me.tsmi_Indoor_WallExitance, Me.tsmi_Indoor_CeilingExitance, Me.tsmi_Indoor_UGR, Me.tsmi_Indoor_PolarDiagram, Me.tsmi_Indoor_3DPolarPlot})
        Me.tsmi_EvaluationIndoor.Name = "tsmi_EvaluationIndoor"
        resources.ApplyResources(Me.tsmi_EvaluationIndoor, "tsmi_EvaluationIndoor")
        '
        'tsmi_Indoor_ZonalLumens
        '
        Me.tsmi_Indoor_ZonalLumens.Name = "tsmi_Indoor_ZonalLumens"
        resources.ApplyResources(Me.tsmi_Indoor_ZonalLumens, "tsmi_Indoor_ZonalLumens")
        '
        'tsmi_Indoor_IntTable
        '
        Me.tsmi_Indoor_IntTable.Name = "tsmi_Indoor_IntTable"
        resources.ApplyResources(Me.tsmi_Indoor_IntTable, "tsmi_Indoor_IntTable")
        '
        'tsmi_Indoor_LuminanceTable
        '
        Me.tsmi_Indoor_LuminanceTable.Name = "tsmi_Indoor_LuminanceTable"
        resources.ApplyResources(Me.tsmi_Indoor_LuminanceTable, "tsmi_Indoor_LuminanceTable")
        '
        'tsmi_Indoor_AnglesAndLumens
        '
        Me.tsmi_Indoor_AnglesAndLumens.Name = "tsmi_Indoor_AnglesAndLumens"
        resources.ApplyResources(Me.tsmi_Indoor_AnglesAndLumens, "tsmi_Indoor_AnglesAndLumens")
        '
        'tsmi_Indoor_CoeffUtilization
        '
        Me.tsmi_Indoor_CoeffUtilization.Name = "tsmi_Indoor_CoeffUtilization"
        resources.ApplyResources(Me.tsmi_Indoor_CoeffUtilization, "tsmi_Indoor_CoeffUtilization")
        '
        'tsmi_Indoor_WallExitance
        '
        Me.tsmi_Indoor_WallExitance.Name = "tsmi_Indoor_WallExitance"
        resources.ApplyResources(Me.tsmi_Indoor_WallExitance, "tsmi_Indoor_WallExitance")
        '
        'tsmi_Indoor_CeilingExitance
        '
        Me.tsmi_Indoor_CeilingExitance.Name = "tsmi_Indoor_CeilingExitance"
        resources.ApplyResources(Me.tsmi_Indoor_CeilingExitance, "tsmi_Indoor_CeilingExitance")
        '
        'tsmi_Indoor_UGR
        '
        Me.tsmi_Indoor_UGR.Name = "tsmi_Indoor_UGR"
        resources.ApplyResources(Me.tsmi_Indoor_UGR, "tsmi_Indoor_UGR")
        '
        'tsmi_Indoor_PolarDiagram
        '
        Me.tsmi_Indoor_PolarDiagram.Name = "tsmi_Indoor_PolarDiagram"
        resources.ApplyResources(Me.tsmi_Indoor_PolarDiagram, "tsmi_Indoor_PolarDiagram")
        '
        'tsmi_Indoor_3DPolarPlot
        '
        Me.tsmi_Indoor_3DPolarPlot.Name = "tsmi_Indoor_3DPolarPlot"
        resources.ApplyResources(Me.tsmi_Indoor_3DPolarPlot, "tsmi_Indoor_3DPolarPlot")
        '
        'tsmi_EvaluationOutdoor
        '
        Me.tsmi_EvaluationOutdoor.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Outdoor_ZonalLumens, Me.tsmi_Outdoor_IntTable, Me.tsmi_Outdoor_LuminanceTable, Me.tsmi_Outdoor_EN13201, Me.tsmi_Outdoor_BUG, Me.tsmi_Outdoor_CU, Me.tsmi_RoadwayIsoLuxDiagram, Me.tsmi_Outdoor_PolarDiagram, Me.tsmi_Outdoor_3DPolarPlot})
        Me.tsmi_EvaluationOutdoor.Name = "tsmi_EvaluationOutdoor"
        resources.ApplyResources(Me.tsmi_EvaluationOutdoor, "tsmi_EvaluationOutdoor")
        '
        'tsmi_Outdoor_ZonalLumens
        '
        Me.tsmi_Outdoor_ZonalLumens.Name = "tsmi_Outdoor_ZonalLumens"
        resources.ApplyResources(Me.tsmi_Outdoor_ZonalLumens, "tsmi_Outdoor_ZonalLumens")
        '
        'tsmi_Outdoor_IntTable
        '
        Me.tsmi_Outdoor_IntTable.Name = "tsmi_Outdoor_IntTable"
        resources.ApplyResources(Me.tsmi_Outdoor_IntTable, "tsmi_Outdoor_IntTable")
        '
        'tsmi_Outdoor_LuminanceTable
        '
        Me.tsmi_Outdoor_LuminanceTable.Name = "tsmi_Outdoor_LuminanceTable"
        resources.ApplyResources(Me.tsmi_Outdoor_LuminanceTable, "tsmi_Outdoor_LuminanceTable")
        '
        'tsmi_Outdoor_EN13201
        '
        Me.tsmi_Outdoor_EN13201.Name = "tsmi_Outdoor_EN13201"
        resources.ApplyResources(Me.tsmi_Outdoor_EN13201, "tsmi_Outdoor_EN13201")
        '
        'tsmi_Outdoor_BUG
        '
        Me.tsmi_Outdoor_BUG.Name = "tsmi_Outdoor_BUG"
        resources.ApplyResources(Me.tsmi_Outdoor_BUG, "tsmi_Outdoor_BUG")
        '
        'tsmi_Outdoor_CU
        '
        Me.tsmi_Outdoor_CU.Name = "tsmi_Outdoor_CU"
        resources.ApplyResources(Me.tsmi_Outdoor_CU, "tsmi_Outdoor_CU")
        '
        'tsmi_RoadwayIsoLuxDiagram
        '
        Me.tsmi_RoadwayIsoLuxDiagram.Name = "tsmi_RoadwayIsoLuxDiagram"
        resources.ApplyResources(Me.tsmi_RoadwayIsoLuxDiagram, "tsmi_RoadwayIsoLuxDiagram")
        '
        'tsmi_Outdoor_PolarDiagram
        '
        Me.tsmi_Outdoor_PolarDiagram.Name = "tsmi_Outdoor_PolarDiagram"
        resources.ApplyResources(Me.tsmi_Outdoor_PolarDiagram, "tsmi_Outdoor_PolarDiagram")
        '
        'tsmi_Outdoor_3DPolarPlot
        '
        Me.tsmi_Outdoor_3DPolarPlot.Name = "tsmi_Outdoor_3DPolarPlot"
        resources.ApplyResources(Me.tsmi_Outdoor_3DPolarPlot, "tsmi_Outdoor_3DPolarPlot")
        '
        'tsmi_EvaluationFlood
        '
        Me.tsmi_EvaluationFlood.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Flood_ZonalLumens, Me.tsmi_Flood_IntTable, Me.tsmi_Flood_LuminanceTable, Me.tsmi_Flood_AnglesAndLumens, Me.tsmi_Flood_PolarDiagram, Me.tsmi_Flood_3DPolarPlot})
        Me.tsmi_EvaluationFlood.Name = "tsmi_EvaluationFlood"
        resources.ApplyResources(Me.tsmi_EvaluationFlood, "tsmi_EvaluationFlood")
        '
        'tsmi_Flood_ZonalLumens
        '
        Me.tsmi_Flood_ZonalLumens.Name = "tsmi_Flood_ZonalLumens"
        resources.ApplyResources(Me.tsmi_Flood_ZonalLumens, "tsmi_Flood_ZonalLumens")
        '
        'tsmi_Flood_IntTable
        '
        Me.tsmi_Flood_IntTable.Name = "tsmi_Flood_IntTable"
        resources.ApplyResources(Me.tsmi_Flood_IntTable, "tsmi_Flood_IntTable")
        '
        'tsmi_Flood_LuminanceTable
        '
        Me.tsmi_Flood_LuminanceTable.Name = "tsmi_Flood_LuminanceTable"
        resources.ApplyResources(Me.tsmi_Flood_LuminanceTable, "tsmi_Flood_LuminanceTable")
        '
        'tsmi_Flood_AnglesAndLumens
        '
        Me.tsmi_Flood_AnglesAndLumens.Name = "tsmi_Flood_AnglesAndLumens"
        resources.ApplyResources(Me.tsmi_Flood_AnglesAndLumens, "tsmi_Flood_AnglesAndLumens")
        '
        'tsmi_Flood_PolarDiagram
        '
        Me.tsmi_Flood_PolarDiagram.Name = "tsmi_Flood_PolarDiagram"
        resources.ApplyResources(Me.tsmi_Flood_PolarDiagram, "tsmi_Flood_PolarDiagram")
        '
        'tsmi_Flood_3DPolarPlot
        '
        Me.tsmi_Flood_3DPolarPlot.Name = "tsmi_Flood_3DPolarPlot"
        resources.ApplyResources(Me.tsmi_Flood_3DPolarPlot, "tsmi_Flood_3DPolarPlot")
        '
        'tsmi_Extension
        '
        Me.tsmi_Extension.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Comparation, Me.tsmi_zonalLumenCalculator, Me.tsmi_coneLumenCalculator})
        Me.tsmi_Extension.Name = "tsmi_Extension"
        resources.ApplyResources(Me.tsmi_Extension, "tsmi_Extension")
        '
        'tsmi_Comparation
        '
        Me.tsmi_Comparation.Name = "tsmi_Comparation"
        resources.ApplyResources(Me.tsmi_Comparation, "tsmi_Comparation")
        '
        'tsmi_zonalLumenCalculator
        '
        Me.tsmi_zonalLumenCalculator.Name = "tsmi_zonalLumenCalculator"
        resources.ApplyResources(Me.tsmi_zonalLumenCalculator, "tsmi_zonalLumenCalculator")
        '
        'tsmi_coneLumenCalculator
        '
        Me.tsmi_coneLumenCalculator.Name = "tsmi_coneLumenCalculator"
        resources.ApplyResources(Me.tsmi_coneLumenCalculator, "tsmi_coneLumenCalculator")
        '
        'tsmi_Help
        '
        Me.tsmi_Help.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_visitWebsite, Me.tsmi_visitDoc, Me.ToolStripSeparator1, Me.tsmi_licenseManager, Me.ToolStripSeparator2, Me.tsmi_Changelog, Me.tsmi_About})
        Me.tsmi_Help.Name = "tsmi_Help"
        resources.ApplyResources(Me.tsmi_Help, "tsmi_Help")
        '
        'tsmi_visitWebsite
        '
        Me.tsmi_visitWebsite.Name = "tsmi_visitWebsite"
        resources.ApplyResources(Me.tsmi_visitWebsite, "tsmi_visitWebsite")
        '
        'tsmi_visitDoc
        '
        Me.tsmi_visitDoc.Name = "tsmi_visitDoc"
        resources.ApplyResources(Me.tsmi_visitDoc, "tsmi_visitDoc")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'tsmi_licenseManager
        '
        Me.tsmi_licenseManager.Name = "tsmi_licenseManager"
        resources.ApplyResources(Me.tsmi_licenseManager, "tsmi_licenseManager")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'tsmi_Changelog
        '
        Me.tsmi_Changelog.Name = "tsmi_Changelog"
        resources.ApplyResources(Me.tsmi_Changelog, "tsmi_Changelog")
        '
        'tsmi_About
        '
        Me.tsmi_About.Name = "tsmi_About"
        resources.ApplyResources(Me.tsmi_About, "tsmi_About")
        '
        'msp_MainControl
        '
        resources.ApplyResources(Me.msp_MainControl, "msp_MainControl")
        Me.msp_MainControl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.msp_MainControl.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.msp_MainControl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.EDITToolStripMenuItem, Me.tsmi_View, Me.tsmi_Manager, Me.tsmi_Tools, Me.tsmi_Evaluation, Me.tsmi_Extension, Me.tsmi_Help})
        Me.msp_MainControl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.msp_MainControl.MdiWindowListItem = Me.tsmi_Evaluation
        Me.msp_MainControl.Name = "msp_MainControl"
        Me.msp_MainControl.ShowItemToolTips = True
        '
        'EDITToolStripMenuItem
        '
        Me.EDITToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Undo, Me.tsmi_Redo, Me.spr_Edit1, Me.menubtn_Remove, Me.menubtn_RemoveAll})
        Me.EDITToolStripMenuItem.Name = "EDITToolStripMenuItem"
        resources.ApplyResources(Me.EDITToolStripMenuItem, "EDITToolStripMenuItem")
        '
        'tsmi_Undo
        '
        Me.tsmi_Undo.Name = "tsmi_Undo"
        resources.ApplyResources(Me.tsmi_Undo, "tsmi_Undo")
        '
        'tsmi_Redo
        '
        Me.tsmi_Redo.Name = "tsmi_Redo"
        resources.ApplyResources(Me.tsmi_Redo, "tsmi_Redo")
        '
        'spr_Edit1
        '
        Me.spr_Edit1.Name = "spr_Edit1"
        resources.ApplyResources(Me.spr_Edit1, "spr_Edit1")
        '
        'menubtn_Remove
        '
        Me.menubtn_Remove.Name = "menubtn_Remove"
        resources.ApplyResources(Me.menubtn_Remove, "menubtn_Remove")
        '
        'menubtn_RemoveAll
        '
        Me.menubtn_RemoveAll.Name = "menubtn_RemoveAll"
        resources.ApplyResources(Me.menubtn_RemoveAll, "menubtn_RemoveAll")
        '
        'tsmi_View
        '
        Me.tsmi_View.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_GeneralTable, Me.tsmi_KeywordsTable, Me.tsmi_Tilt, Me.tsmi_Dimensions, Me.tsmi_Symmetry, Me.tsmi_AVG_IntDistr, Me.tsmi_ZonalLumensTable, Me.tsmi_PolarDiagram, Me.tsmi_FileComment})
        Me.tsmi_View.Name = "tsmi_View"
        resources.ApplyResources(Me.tsmi_View, "tsmi_View")
        '
        'tsmi_GeneralTable
        '
        Me.tsmi_GeneralTable.Checked = True
        Me.tsmi_GeneralTable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmi_GeneralTable.Name = "tsmi_GeneralTable"
        resources.ApplyResources(Me.tsmi_GeneralTable, "tsmi_GeneralTable")
        '
        'tsmi_KeywordsTable
        '
        Me.tsmi_KeywordsTable.Checked = True
        Me.tsmi_KeywordsTable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmi_KeywordsTable.Name = "tsmi_KeywordsTable"
        resources.ApplyResources(Me.tsmi_KeywordsTable, "tsmi_KeywordsTable")
        '
        'tsmi_Tilt
        '
        Me.tsmi_Tilt.Checked = True
        Me.tsmi_Tilt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmi_Tilt.Name = "tsmi_Tilt"
        resources.ApplyResources(Me.tsmi_Tilt, "tsmi_Tilt")
        '
        'tsmi_Dimensions
        '
        Me.tsmi_Dimensions.Checked = True
        Me.tsmi_Dimensions.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmi_Dimensions.Name = "tsmi_Dimensions"
        resources.ApplyResources(Me.tsmi_Dimensions, "tsmi_Dimensions")
        '
        'tsmi_Symmetry
        '
        Me.tsmi_Symmetry.Checked = True
        Me.tsmi_Symmetry.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmi_Symmetry.Name = "tsmi_Symmetry"
        resources.ApplyResources(Me.tsmi_Symmetry, "tsmi_Symmetry")
        '
        'tsmi_AVG_IntDistr
        '
        Me.tsmi_AVG_IntDistr.Checked = True
        Me.tsmi_AVG_IntDistr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmi_AVG_IntDistr.Name = "tsmi_AVG_IntDistr"
        resources.ApplyResources(Me.tsmi_AVG_IntDistr, "tsmi_AVG_IntDistr")
        '
        'tsmi_ZonalLumensTable
        '
        Me.tsmi_ZonalLumensTable.Checked = True
        Me.tsmi_ZonalLumensTable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmi_ZonalLumensTable.Name = "tsmi_ZonalLumensTable"
        resources.ApplyResources(Me.tsmi_ZonalLumensTable, "tsmi_ZonalLumensTable")
        '
        'tsmi_PolarDiagram
        '
        Me.tsmi_PolarDiagram.Checked = True
        Me.tsmi_PolarDiagram.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmi_PolarDiagram.Name = "tsmi_PolarDiagram"
        resources.ApplyResources(Me.tsmi_PolarDiagram, "tsmi_PolarDiagram")
        '
        'tsmi_FileComment
        '
        Me.tsmi_FileComment.Name = "tsmi_FileComment"
        resources.ApplyResources(Me.tsmi_FileComment, "tsmi_FileComment")
        '
        'tsmi_Manager
        '
        Me.tsmi_Manager.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_KeywordsManager, Me.tsmi_DImensionManager, Me.tsmi_LampManager, Me.tsmi_DirectRatioManager, Me.tsmi_SymmetryManager})
        Me.tsmi_Manager.Name = "tsmi_Manager"
        resources.ApplyResources(Me.tsmi_Manager, "tsmi_Manager")
        '
        'tsmi_KeywordsManager
        '
        Me.tsmi_KeywordsManager.Name = "tsmi_KeywordsManager"
        resources.ApplyResources(Me.tsmi_KeywordsManager, "tsmi_KeywordsManager")
        '
        'tsmi_DImensionManager
        '
        Me.tsmi_DImensionManager.Name = "tsmi_DImensionManager"
        resources.ApplyResources(Me.tsmi_DImensionManager, "tsmi_DImensionManager")
        '
        'tsmi_LampManager
        '
        Me.tsmi_LampManager.Name = "tsmi_LampManager"
        resources.ApplyResources(Me.tsmi_LampManager, "tsmi_LampManager")
        '
        'tsmi_DirectRatioManager
        '
        Me.tsmi_DirectRatioManager.Name = "tsmi_DirectRatioManager"
        resources.ApplyResources(Me.tsmi_DirectRatioManager, "tsmi_DirectRatioManager")
        '
        'tsmi_SymmetryManager
        '
        Me.tsmi_SymmetryManager.Name = "tsmi_SymmetryManager"
        resources.ApplyResources(Me.tsmi_SymmetryManager, "tsmi_SymmetryManager")
        '
        'tsmi_Tools
        '
        Me.tsmi_Tools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_MathematicalTools, Me.tsmi_OrientationTools, Me.tsmi_ReflectionTools, Me.tsmi_TransformTools, Me.tsmi_OtherTools})
        Me.tsmi_Tools.Name = "tsmi_Tools"
        resources.ApplyResources(Me.tsmi_Tools, "tsmi_Tools")
        '
        'tsmi_MathematicalTools
        '
        Me.tsmi_MathematicalTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_AverageTool, Me.tsmi_ScaleTool, Me.tsmi_AdjustTool, Me.tsmi_EliminateTool, Me.tsmi_RoundTool})
        Me.tsmi_MathematicalTools.Name = "tsmi_MathematicalTools"
        resources.ApplyResources(Me.tsmi_MathematicalTools, "tsmi_MathematicalTools")
        '
        'tsmi_AverageTool
        '
        Me.tsmi_AverageTool.Name = "tsmi_AverageTool"
        resources.ApplyResources(Me.tsmi_AverageTool, "tsmi_AverageTool")
        '
        'tsmi_ScaleTool
        '
        Me.tsmi_ScaleTool.Name = "tsmi_ScaleTool"
        resources.ApplyResources(Me.tsmi_ScaleTool, "tsmi_ScaleTool")
        '
        'tsmi_AdjustTool
        '
        Me.tsmi_AdjustTool.Name = "tsmi_AdjustTool"
        resources.ApplyResources(Me.tsmi_AdjustTool, "tsmi_AdjustTool")
        '
        'tsmi_EliminateTool
        '
        Me.tsmi_EliminateTool.Name = "tsmi_EliminateTool"
        resources.ApplyResources(Me.tsmi_EliminateTool, "tsmi_EliminateTool")
        '
        'tsmi_RoundTool
        '
        Me.tsmi_RoundTool.Name = "tsmi_RoundTool"
        resources.ApplyResources(Me.tsmi_RoundTool, "tsmi_RoundTool")
        '
        'tsmi_OrientationTools
        '
        Me.tsmi_OrientationTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_RotateTool, Me.tsmi_TiltTool, Me.tsmi_RollTool})
        Me.tsmi_OrientationTools.Name = "tsmi_OrientationTools"
        resources.ApplyResources(Me.tsmi_OrientationTools, "tsmi_OrientationTools")
        '
        'tsmi_RotateTool
        '
        Me.tsmi_RotateTool.Name = "tsmi_RotateTool"
        resources.ApplyResources(Me.tsmi_RotateTool, "tsmi_RotateTool")
        '
        'tsmi_TiltTool
        '
        Me.tsmi_TiltTool.Name = "tsmi_TiltTool"
        resources.ApplyResources(Me.tsmi_TiltTool, "tsmi_TiltTool")
        '
        'tsmi_RollTool
        '
        Me.tsmi_RollTool.Name = "tsmi_RollTool"
        resources.ApplyResources(Me.tsmi_RollTool, "tsmi_RollTool")
        '
        'tsmi_ReflectionTools
        '
        Me.tsmi_ReflectionTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_MirrorTool, Me.tsmi_FlipTool})
        Me.tsmi_ReflectionTools.Name = "tsmi_ReflectionTools"
        resources.ApplyResources(Me.tsmi_ReflectionTools, "tsmi_ReflectionTools")
        '
        'tsmi_MirrorTool
        '
        Me.tsmi_MirrorTool.Name = "tsmi_MirrorTool"
        resources.ApplyResources(Me.tsmi_MirrorTool, "tsmi_MirrorTool")
        '
        'tsmi_FlipTool
        '
        Me.tsmi_FlipTool.Name = "tsmi_FlipTool"
        resources.ApplyResources(Me.tsmi_FlipTool, "tsmi_FlipTool")
        '
        'tsmi_TransformTools
        '
        Me.tsmi_TransformTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_ResolutionTools, Me.tsmi_MountingCoverterTool, Me.tsmi_FluxConverterTool, Me.tsmi_SymmetrizationTool})
        Me.tsmi_TransformTools.Name = "tsmi_TransformTools"
        resources.ApplyResources(Me.tsmi_TransformTools, "tsmi_TransformTools")
        '
        'tsmi_ResolutionTools
        '
        Me.tsmi_ResolutionTools.Name = "tsmi_ResolutionTools"
        resources.ApplyResources(Me.tsmi_ResolutionTools, "tsmi_ResolutionTools")
        '
        'tsmi_MountingCoverterTool
        '
        Me.tsmi_MountingCoverterTool.Name = "tsmi_MountingCoverterTool"
        resources.ApplyResources(Me.tsmi_MountingCoverterTool, "tsmi_MountingCoverterTool")
        '
        'tsmi_FluxConverterTool
        '
        Me.tsmi_FluxConverterTool.Name = "tsmi_FluxConverterTool"
        resources.ApplyResources(Me.tsmi_FluxConverterTool, "tsmi_FluxConverterTool")
        '
        'tsmi_SymmetrizationTool
        '
        Me.tsmi_SymmetrizationTool.Name = "tsmi_SymmetrizationTool"
        resources.ApplyResources(Me.tsmi_SymmetrizationTool, "tsmi_SymmetrizationTool")
        '
        'tsmi_OtherTools
        '
        Me.tsmi_OtherTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_MergeTool, Me.tsmi_SplitTool})
        Me.tsmi_OtherTools.Name = "tsmi_OtherTools"
        resources.ApplyResources(Me.tsmi_OtherTools, "tsmi_OtherTools")
        '
        'tsmi_MergeTool
        '
        Me.tsmi_MergeTool.Name = "tsmi_MergeTool"
        resources.ApplyResources(Me.tsmi_MergeTool, "tsmi_MergeTool")
        '
        'tsmi_SplitTool
        '
        Me.tsmi_SplitTool.Name = "tsmi_SplitTool"
        resources.ApplyResources(Me.tsmi_SplitTool, "tsmi_SplitTool")
        '
        'ts_mainControl_iconPanel
        '
        Me.ts_mainControl_iconPanel.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        resources.ApplyResources(Me.ts_mainControl_iconPanel, "ts_mainControl_iconPanel")
        Me.ts_mainControl_iconPanel.CanOverflow = False
        Me.ts_mainControl_iconPanel.ImageScalingSize = New System.Drawing.Size(42, 42)
        Me.ts_mainControl_iconPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsb_new, Me.tsb_open, Me.ToolStripSeparator5, Me.tsb_save, Me.tsb_saveAs, Me.tsb_saveAll, Me.tss_MenuSeparator2, Me.tsb_intDistr_table, Me.tsb_BUG_rating, Me.tsb_2D_polar_diagram, Me.tsb_3D_polar_plot, Me.tss_MenuSeparator3, Me.tsb_comparation, Me.tss_separator6, Me.tsb_licenseManager})
        Me.ts_mainControl_iconPanel.Name = "ts_mainControl_iconPanel"
        Me.ts_mainControl_iconPanel.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ts_mainControl_iconPanel.Stretch = True
        '
        'tsb_new
        '
        resources.ApplyResources(Me.tsb_new, "tsb_new")
        Me.tsb_new.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_new.Name = "tsb_new"
        '
        'tsb_open
        '
        resources.ApplyResources(Me.tsb_open, "tsb_open")
        Me.tsb_open.BackColor = System.Drawing.Color.Transparent
        Me.tsb_open.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_open.Name = "tsb_open"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'tsb_save
        '
        resources.ApplyResources(Me.tsb_save, "tsb_save")
        Me.tsb_save.BackColor = System.Drawing.Color.Transparent
        Me.tsb_save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_save.Name = "tsb_save"
        '
        'tsb_saveAs
        '
        resources.ApplyResources(Me.tsb_saveAs, "tsb_saveAs")
        Me.tsb_saveAs.BackColor = System.Drawing.Color.Transparent
        Me.tsb_saveAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_saveAs.Name = "tsb_saveAs"
        '
        'tsb_saveAll
        '
        resources.ApplyResources(Me.tsb_saveAll, "tsb_saveAll")
        Me.tsb_saveAll.BackColor = System.Drawing.Color.Transparent
        Me.tsb_saveAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_saveAll.Name = "tsb_saveAll"
        '
        'tss_MenuSeparator2
        '
        Me.tss_MenuSeparator2.Name = "tss_MenuSeparator2"
        resources.ApplyResources(Me.tss_MenuSeparator2, "tss_MenuSeparator2")
        '
        'tsb_intDistr_table
        '
        resources.ApplyResources(Me.tsb_intDistr_table, "tsb_intDistr_table")
        Me.tsb_intDistr_table.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_intDistr_table.Name = "tsb_intDistr_table"
        '
        'tsb_BUG_rating
        '
        resources.ApplyResources(Me.tsb_BUG_rating, "tsb_BUG_rating")
        Me.tsb_BUG_rating.BackColor = System.Drawing.Color.Transparent
        Me.tsb_BUG_rating.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_BUG_rating.Name = "tsb_BUG_rating"
        '
        'tsb_2D_polar_diagram
        '
        resources.ApplyResources(Me.tsb_2D_polar_diagram, "tsb_2D_polar_diagram")
        Me.tsb_2D_polar_diagram.BackColor = System.Drawing.Color.Transparent
        Me.tsb_2D_polar_diagram.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_2D_polar_diagram.Name = "tsb_2D_polar_diagram"
        '
        'tsb_3D_polar_plot
        '
        resources.ApplyResources(Me.tsb_3D_polar_plot, "tsb_3D_polar_plot")
        Me.tsb_3D_polar_plot.BackColor = System.Drawing.Color.Transparent
        Me.tsb_3D_polar_plot.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_3D_polar_plot.Name = "tsb_3D_polar_plot"
        '
        'tss_MenuSeparator3
        '
        Me.tss_MenuSeparator3.Name = "tss_MenuSeparator3"
        resources.ApplyResources(Me.tss_MenuSeparator3, "tss_MenuSeparator3")
        '
        'tsb_comparation
        '
        resources.ApplyResources(Me.tsb_comparation, "tsb_comparation")
        Me.tsb_comparation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_comparation.Name = "tsb_comparation"
        '
        'tss_separator6
        '
        Me.tss_separator6.Name = "tss_separator6"
        resources.ApplyResources(Me.tss_separator6, "tss_separator6")
        '
        'tsb_licenseManager
        '
        resources.ApplyResources(Me.tsb_licenseManager, "tsb_licenseManager")
        Me.tsb_licenseManager.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb_licenseManager.Name = "tsb_licenseManager"
        '
        'ListBox2
        '
        resources.ApplyResources(Me.ListBox2, "ListBox2")
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Items.AddRange(New Object() {resources.GetString("ListBox2.Items"), resources.GetString("ListBox2.Items1"), resources.GetString("ListBox2.Items2")})
        Me.ListBox2.Name = "ListBox2"
        '
        'OpenedFilesDataGridView
        '
        Me.OpenedFilesDataGridView.AllowDrop = True
        Me.OpenedFilesDataGridView.AllowUserToAddRows = False
        Me.OpenedFilesDataGridView.AllowUserToDeleteRows = False
        Me.OpenedFilesDataGridView.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.OpenedFilesDataGridView.BackgroundColor = System.Drawing.SystemColors.Window
        Me.OpenedFilesDataGridView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.OpenedFilesDataGridView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.OpenedFilesDataGridView.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.OpenedFilesDataGridView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.OpenedFilesDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.OpenedFilesDataGridView.ColumnHeadersVisible = False
        Me.OpenedFilesDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Filename, Me.TmpFilePath, Me.Column5, Me.Column6, Me.version, Me.extension, Me.currentVersion, Me.comment})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OpenedFilesDataGridView.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.OpenedFilesDataGridView, "OpenedFilesDataGridView")
        Me.OpenedFilesDataGridView.GridColor = System.Drawing.SystemColors.Control
        Me.OpenedFilesDataGridView.MultiSelect = False
        Me.OpenedFilesDataGridView.Name = "OpenedFilesDataGridView"
        Me.OpenedFilesDataGridView.RowHeadersVisible = False
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OpenedFilesDataGridView.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.OpenedFilesDataGridView.RowTemplate.Height = HTBOTTOM
        Me.OpenedFilesDataGridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.OpenedFilesDataGridView.ShowCellErrors = False
        Me.OpenedFilesDataGridView.ShowCellToolTips = False
        Me.OpenedFilesDataGridView.ShowEditingIcon = False
        Me.OpenedFilesDataGridView.ShowRowErrors = False
        '
        'Filename
        '
        Me.Filename.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Filename.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.Filename, "Filename")
        Me.Filename.Name = "Filename"
        Me.Filename.ReadOnly = True
        '
        'TmpFilePath
        '
        resources.ApplyResources(Me.TmpFilePath, "TmpFilePath")
        Me.TmpFilePath.Name = "TmpFilePath"
        Me.TmpFilePath.ReadOnly = True
        Me.TmpFilePath.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column5
        '
        resources.ApplyResources(Me.Column5, "Column5")
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column6
        '
        resources.ApplyResources(Me.Column6, "Column6")
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'version
        '
        resources.ApplyResources(Me.version, "version")
        Me.version.Name = "version"
        Me.version.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'extension
        '
        resources.ApplyResources(Me.extension, "extension")
        Me.extension.Name = "extension"
        Me.extension.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'currentVersion
        '
        resources.ApplyResources(Me.currentVersion, "currentVersion")
        Me.currentVersion.Name = "currentVersion"
        Me.currentVersion.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'comment
        '
        Me.comment.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        resources.ApplyResources(Me.comment, "comment")
        Me.comment.Name = "comment"
        '
        'pnlCaption
        '
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.pnl_AppIcon)
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.maximazePanel)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_AppTitle)
        resources.ApplyResources(Me.pnlCaption, "pnlCaption")
        Me.pnlCaption.Name = "pnlCaption"
        '
        'pnl_AppIcon
        '
        resources.ApplyResources(Me.pnl_AppIcon, "pnl_AppIcon")
        Me.pnl_AppIcon.Name = "pnl_AppIcon"
        '
        'minimizePanel
        '
        resources.ApplyResources(Me.minimizePanel, "minimizePanel")
        Me.minimizePanel.Name = "minimizePanel"
        '
        'maximazePanel
        '
        resources.ApplyResources(Me.maximazePanel, "maximazePanel")
        Me.maximazePanel.Name = "maximazePanel"
        '
        'closePanel
        '
        resources.ApplyResources(Me.closePanel, "closePanel")
        Me.closePanel.Name = "closePanel"
        '
        'lbl_AppTitle
        '
        resources.ApplyResources(Me.lbl_AppTitle, "lbl_AppTitle")
        Me.lbl_AppTitle.ForeColor = System.Drawing.Color.Snow
        Me.lbl_AppTitle.Name = "lbl_AppTitle"
        '
        'lbl_dragAndDrop
        '
        Me.lbl_dragAndDrop.AllowDrop = True
        resources.ApplyResources(Me.lbl_dragAndDrop, "lbl_dragAndDrop")
        Me.lbl_dragAndDrop.BackColor = System.Drawing.Color.White
        Me.lbl_dragAndDrop.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.lbl_dragAndDrop.Name = "lbl_dragAndDrop"
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.OpenedFilesDataGridView)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lbl_dragAndDrop)
        Me.SplitContainer1.Panel1.Controls.Add(Me.InformationLabel)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(tabControl_Summary)
        '
        'Main
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ts_mainControl_iconPanel)
        Me.Controls.Add(Me.msp_MainControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.msp_MainControl
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Main"
        tabControl_Summary.ResumeLayout(False)
        Me.tabpage_General.ResumeLayout(False)
        Me.grp_FileInformations.ResumeLayout(False)
        Me.grp_FileInformations.PerformLayout()
        Me.grp_AutoCorrInfoBox.ResumeLayout(False)
        Me.grp_AutoCorrInfoBox.PerformLayout()
        Me.grp_LightOutputRatio.ResumeLayout(False)
        Me.grp_LightOutputRatio.PerformLayout()
        Me.grp_LampData.ResumeLayout(False)
        Me.grp_LampData.PerformLayout()
        Me.grp_PhotometryData.ResumeLayout(False)
        Me.grp_PhotometryData.PerformLayout()
        Me.tabpage_Keywords.ResumeLayout(False)
        CType(Me.Keywords_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Tilt.ResumeLayout(False)
        Me.grp_Tilt.ResumeLayout(False)
        Me.grp_Tilt.PerformLayout()
        Me.tabpage_Dimension.ResumeLayout(False)
        Me.tabpage_Symmetry.ResumeLayout(False)
        Me.grp_VerticalSymmetryTable.ResumeLayout(False)
        Me.grp_VerticalSymmetryTable.PerformLayout()
        Me.grp_HorizontalSymmetryTable.ResumeLayout(False)
        Me.grp_HorizontalSymmetryTable.PerformLayout()
        Me.tabpage_IntDistr.ResumeLayout(False)
        Me.grp_IntDistrTable.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpage_ZonalLumens.ResumeLayout(False)
        Me.grp_ZonalLumensSummaryTable1.ResumeLayout(False)
        CType(Me.ZonalLumensDataTable1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_ZonalLumensSummaryTable2.ResumeLayout(False)
        CType(Me.ZonalLumensSummaryDataTable2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpage_PolarDiagram.ResumeLayout(False)
        CType(Me.pbx_PolarDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.msp_MainControl.ResumeLayout(False)
        Me.msp_MainControl.PerformLayout()
        Me.ts_mainControl_iconPanel.ResumeLayout(False)
        Me.ts_mainControl_iconPanel.PerformLayout()
        CType(Me.OpenedFilesDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
