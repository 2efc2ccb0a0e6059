Partial Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsb_comparation As ToolStripButton
    Friend WithEvents tsb_new As ToolStripButton
    Friend WithEvents tsmi_FileComment As ToolStripMenuItem
    Friend WithEvents Filename As DataGridViewTextBoxColumn
    Friend WithEvents TmpFilePath As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents version As DataGridViewTextBoxColumn
    Friend WithEvents extension As DataGridViewTextBoxColumn
    Friend WithEvents currentVersion As DataGridViewTextBoxColumn
    Friend WithEvents comment As DataGridViewTextBoxColumn
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents tsb_licenseManager As ToolStripButton
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents tss_separator6 As ToolStripSeparator
    Friend WithEvents tsmi_RoadwayIsoLuxDiagram As ToolStripMenuItem
    Friend WithEvents tsmi_ResolutionTools As ToolStripMenuItem
    Friend WithEvents tsmi_MountingCoverterTool As ToolStripMenuItem
    Friend WithEvents tsmi_FluxConverterTool As ToolStripMenuItem
    Friend WithEvents tsmi_OrientationTools As ToolStripMenuItem
    Friend WithEvents tsmi_RotateTool As ToolStripMenuItem
    Friend WithEvents tsmi_RollTool As ToolStripMenuItem
    Friend WithEvents tsmi_TiltTool As ToolStripMenuItem
    Friend WithEvents tsmi_MathematicalTools As ToolStripMenuItem
    Friend WithEvents tsmi_AverageTool As ToolStripMenuItem
    Friend WithEvents tsmi_ScaleTool As ToolStripMenuItem
    Friend WithEvents tsmi_AdjustTool As ToolStripMenuItem
    Friend WithEvents tsmi_EliminateTool As ToolStripMenuItem
    Friend WithEvents tsmi_RoundTool As ToolStripMenuItem
    Friend WithEvents tsmi_ReflectionTools As ToolStripMenuItem
    Friend WithEvents tsmi_MirrorTool As ToolStripMenuItem
    Friend WithEvents tsmi_FlipTool As ToolStripMenuItem
    Friend WithEvents tsmi_OtherTools As ToolStripMenuItem
    Friend WithEvents tsmi_MergeTool As ToolStripMenuItem
    Friend WithEvents tsmi_SplitTool As ToolStripMenuItem
    Friend WithEvents tsmi_SymmetrizationTool As ToolStripMenuItem
End Class
