<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LCS_evolution
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.LCS_DataGridView = New System.Windows.Forms.DataGridView()
        Me.LCSDiagram_PictureBox = New System.Windows.Forms.PictureBox()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.BUG_LBL = New System.Windows.Forms.Label()
        Me.subInf_LBL = New System.Windows.Forms.Label()
        Me.LCS_BUGRating_Value = New System.Windows.Forms.Label()
        Me.lbl_IES_classification = New System.Windows.Forms.Label()
        Me.lbl_calculation_based_on = New System.Windows.Forms.Label()
        Me.lbl_fileName = New System.Windows.Forms.Label()
        Me.FILE_MENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.VIEW_MENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Calculation = New System.Windows.Forms.ToolStripMenuItem()
        Me.Export_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Close_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.REFRESH_MENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportDiagram_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToClipboard_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToCSVfile_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToTXTfile_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Properties_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_calc_acc_US_mounting = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_calc_acc_EU_mounting = New System.Windows.Forms.ToolStripMenuItem()
        Me.Controls.Add(Me.LCS_DataGridView)
        Me.Controls.Add(Me.LCSDiagram_PictureBox)
    End Sub
    Public WithEvents LCS_DataGridView As System.Windows.Forms.DataGridView
    Public WithEvents LCSDiagram_PictureBox As System.Windows.Forms.PictureBox
    Public WithEvents lbl_Title As System.Windows.Forms.Label
    Public WithEvents BUG_LBL As System.Windows.Forms.Label
    Public WithEvents subInf_LBL As System.Windows.Forms.Label
    Public WithEvents LCS_BUGRating_Value As System.Windows.Forms.Label
    Public WithEvents lbl_IES_classification As System.Windows.Forms.Label
    Public WithEvents lbl_calculation_based_on As System.Windows.Forms.Label
    Public WithEvents lbl_fileName As System.Windows.Forms.Label
    Public WithEvents FILE_MENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents VIEW_MENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tsmi_Calculation As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Export_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Close_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents REFRESH_MENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ExportDiagram_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToClipboard_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToCSVfile_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToTXTfile_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Properties_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tsmi_calc_acc_US_mounting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tsmi_calc_acc_EU_mounting As System.Windows.Forms.ToolStripMenuItem
End Class
