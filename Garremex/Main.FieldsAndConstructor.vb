Imports libcore
Imports libcalculation
Imports libevaluation
Imports libvisualization
Imports libtools
Imports libmanager

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Global variables and objects"

    ''' <summary>
    ''' Field initializers like this one run before the constructor body, so every object declared
    ''' in this class exists before InitializeComponent builds the controls. One CoreFunctions
    ''' instance is shared by the whole form.
    ''' </summary>
    Public GlobalCalculation As New libcalculation.CoreFunctions
    Public GlobalLanguage As New libcore.GlobalLanguage
    ''' <summary>
    ''' Starting width in pixels for the main window. It is public and mutable, so other code can
    ''' read or change it after construction.
    ''' </summary>
    Public MAIN_WINDOW_WIDTH As Integer = 1920
    Public MAIN_WINDOW_HEIGHT As Integer = 1080  ' initial working area - 1080

#End Region

#Region "Windows definitions"
#Region "Managers"
    Public IES_Dimensions_Control As New IES_Dimensions_CTRL  '  window for working area dimensions - basic initial user control definition
    ''' <summary>
    ''' Dimension controls, lamp managers, dimension managers and keyword managers come in IES and
    ''' LDT pairs, one instance per file format, each created once and kept for the life of the main
    ''' form.
    ''' </summary>
    Public LDT_Dimensions_Control As New LDT_Dimensions_CTRL
    Public ComparationTable As New libevaluation.Comparation_FORM
    ''' <summary>
    ''' Calculator objects sit beside the windows as fields, so one instance of each lasts as long
    ''' as the main form does.
    ''' </summary>
    Public IESNA_calculator As New libcalculation.LuminaireClassification.IESNA

    Public BUG_calculator As New libcalculation.BUG
    Public ZonalLumenCalculatorWindow As New libevaluation.ZonalLumenCalculator_FORM
    Public ConeLumenCalculatorWindow As New libevaluation.ConeLumenCalculator_Form

    Public IES_LampManager As New LampManager_FORM_IES
    Public LDT_LampManager As New LampManager_FORM_LDT
    Public WithEvents Misc_FunctionButtons As New Button

    Public DimensionManagerForm_IES As New DimensionManager_FORM_IES
    Public DimensionManagerForm_LDT As New DimensionManager_FORM_LDT
    Public KeywordsManagerIESWindow As New KeywordManager_FORM_IES
    Public KeywordsManagerLDTWindow As New KeywordManager_FORM_LDT
    Public DirectRatios_FORM As New DirectRatios_FORM

#End Region

#Region "Tools"
    Public SymmetryManagerWindow As New SymmetryManager_FORM

#Region "Setup the tools calculator objects"
    ''' <summary>
    ''' Each tool form is created once here, so any state a tool window holds lives as long as the
    ''' main form.
    ''' </summary>
    Public form_AverageTool As New Averaging_FORM
    Public form_ScaleTool As New Scaling_FORM
    Public form_AdjustTool As New Adjusting_FORM
    Public form_EliminateTool As New Elimination_FORM
    Public form_RoundTool As New Rounding_FORM
    Public form_MirrorTool As New Mirroring_FORM
    ''' <summary>
    ''' The mirror tool is the only tool here that keeps a calculator object apart from its form.
    ''' </summary>
    Public calc_MirrorTool As New Mirror
    Public form_FlipTool As New Flipping_FORM
    Public form_RotateTool As New Rotating_FORM
    Public form_TiltTool As New Tilting_FORM
    Public form_MergeTool_FORM As New Merge_FORM
    Public form_SymmetrizationTool As New Symmetrization_FORM
    Public form_MountingConverterTool As New MountingConverter_FORM
    Public form_FluxConverterTool As New FluxConverter_FORM
    Public form_ResolutionTool As New AngleConverter_FORM

#End Region

#End Region

#Region "Evaluations"
    '=========================================================================================================================================
    '========================================================== INDOOR ======= OUTDOOR ========================================================
    '=========================================================================================================================================

    Public IntensityTable As New IntensityTableForm
    Public LuminanceTable As New libevaluation.LuminanceTable_FORM
    Public ZonalLumensTableWindow As New libevaluation.ZonalLumensTable
    Public CoeffUtilization_FORM As New libevaluation.CoeffUtilization
    ''' <summary>
    ''' The coefficient-of-utilization, WEC and CCEC windows each get their own instance of the same
    ''' CoeffUtilization type, so the three evaluations do not share one calculator object.
    ''' </summary>
    Public CoeffUtilization_CALCULATOR As New libcalculation.CoeffUtilization
    Public WEC_FORM As New libevaluation.WEC_FORM
    Public WEC_CALCULATOR As New libcalculation.CoeffUtilization
    Public CCEC_FORM As New libevaluation.CCEC_FORM
    Public CCEC_CALCULATOR As New libcalculation.CoeffUtilization
    Public EN13201_FORM As New libevaluation.EN13201_FORM

    Public calc_UGR2 As New libcalculation.UGR2
    Public eval_UGR As New libevaluation.UGR_FORM
    ''' <summary>
    ''' Default value for the UGR evaluation. It is held on the main form as a public Double, so it
    ''' persists between uses of eval_UGR and can be changed from outside this class.
    ''' </summary>
    Public UGR_mounting_height_above_eye_level As Double = 2.0
    ''' <summary>
    ''' A second UGR default, kept as a public field in the same way as the mounting height above.
    ''' </summary>
    Public UGR_luminaire_scaling As Double = 0.5
    Public form_AdvancedPolarDiagram As New libevaluation.PolarDiagram  ' window for intensity polar diagram on navigation panel - outdoor light - definition
    ''' <summary>
    ''' Private flag that starts False; only code inside this class can set it.
    ''' </summary>
    Private _isPolarDiagramSelectedFileChanged As Boolean = False
    Public PolarPlot3DWindow As New _3DPlotter_FORM

    Public form_BeamAndFieldAngles As New BeamAngles_FORM_V2
    Public LCS_Evolution As New libevaluation.LCS_evolution
    ''' <summary>
    ''' Evaluation forms from libevaluation are held side by side with drawing objects from the
    ''' Visualization and libvisualization namespaces, for example LCS_Evolution with LCS_Diagram
    ''' and CU_Diagram with CUDiagramCurves.
    ''' </summary>
    Public LCS_Diagram As New Visualization.LCSDiagram
    Public CU_Diagram As New libevaluation.CU_Diagram_FORM
    Public CUDiagramCurves As New Visualization.CUDiagram


    Public form_IsoluxDiagram As New libevaluation.IsoluxDiagram_FORM
    Public IsolineDiagram As New libvisualization.IsolineDiagram
#End Region

#End Region
    ''' <summary>
    ''' Current direction for the resize behaviour grouped under the form-resize region. It starts
    ''' at None, so no edge counts as being dragged until something sets it.
    ''' </summary>
    Private _resizeDir As ResizeDirection = ResizeDirection.None

    Friend WithEvents tabpage_IntDistr As TabPage
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn



#Region "Tools menu"
    ''' <summary>
    ''' Menu items come in indoor, outdoor and floodlight triples, one set for the intensity table
    ''' entries and one for the zonal lumens entries.
    ''' </summary>
    Friend WithEvents tsmi_Tools As ToolStripMenuItem
    Friend WithEvents tsmi_Lamp_IntTable As ToolStripMenuItem
    Friend WithEvents tsmi_EvaluationIndoor As ToolStripMenuItem
    Friend WithEvents tsmi_Indoor_IntTable As ToolStripMenuItem
    Friend WithEvents tsmi_EvaluationOutdoor As ToolStripMenuItem
    Friend WithEvents tsmi_Outdoor_IntTable As ToolStripMenuItem
    Friend WithEvents tsmi_EvaluationFlood As ToolStripMenuItem
    Friend WithEvents tsmi_Flood_IntTable As ToolStripMenuItem
    Friend WithEvents tsmi_Indoor_ZonalLumens As ToolStripMenuItem
    Friend WithEvents tsmi_Outdoor_ZonalLumens As ToolStripMenuItem
    Friend WithEvents tsmi_Flood_ZonalLumens As ToolStripMenuItem
#End Region

#Region "Main form movement"
#Region "Form resize (act like form's border)"

#End Region
#End Region

    ''' <summary>
    ''' Because field initializers have already run, every window and calculator above exists at
    ''' this point. The WithEvents controls are still Nothing until InitializeComponent returns, so
    ''' any code that touches them must come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Friend WithEvents tsmi_Comparation As ToolStripMenuItem
    Friend WithEvents lbl_luminousEfficacy As Label

    Friend WithEvents lbl_FFR As Label
    Friend WithEvents lbl_DFF As Label
    Friend WithEvents lbl_UFF As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents lbl_ULOR As Label
    Friend WithEvents lbl_LOR As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents lbl_DLOR As Label

End Class
