<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LCS_evolution
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FILE_MENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Export_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportDiagram_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToClipboard_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToCSVfile_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToTXTfile_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Close_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.VIEW_MENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Properties_SUBMENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Calculation = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_calc_acc_US_mounting = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_calc_acc_EU_mounting = New System.Windows.Forms.ToolStripMenuItem()
        Me.REFRESH_MENUITEM = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_fileName = New System.Windows.Forms.Label()
        Me.lbl_calculation_based_on = New System.Windows.Forms.Label()
        Me.LCS_DataGridView = New System.Windows.Forms.DataGridView()
        Me.BUG_LBL = New System.Windows.Forms.Label()
        Me.LCS_BUGRating_Value = New System.Windows.Forms.Label()
        Me.lbl_IES_classification = New System.Windows.Forms.Label()
        Me.subInf_LBL = New System.Windows.Forms.Label()
        Me.LCSDiagram_PictureBox = New System.Windows.Forms.PictureBox()
        Me.pnlCaption.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.LCS_DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LCSDiagram_PictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCaption
        '
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1100, 41)
        Me.pnlCaption.TabIndex = 0
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.minimizePanel.Location = New System.Drawing.Point(994, 0)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(53, 41)
        Me.minimizePanel.TabIndex = 1
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.closePanel.Location = New System.Drawing.Point(1047, 0)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(53, 41)
        Me.closePanel.TabIndex = 2
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(17, 12)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(110, 21)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "BUG RATING"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILE_MENUITEM, Me.VIEW_MENUITEM, Me.tsmi_Calculation, Me.REFRESH_MENUITEM})
        Me.MenuStrip1.Location = New System.Drawing.Point(1, 43)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1098, 30)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FILE_MENUITEM
        '
        Me.FILE_MENUITEM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Export_SUBMENUITEM, Me.Close_SUBMENUITEM})
        Me.FILE_MENUITEM.Name = "FILE_MENUITEM"
        Me.FILE_MENUITEM.Size = New System.Drawing.Size(49, 26)
        Me.FILE_MENUITEM.Text = "FILE"
        '
        'Export_SUBMENUITEM
        '
        Me.Export_SUBMENUITEM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportDiagram_SUBMENUITEM, Me.ToolStripSeparator1, Me.ToClipboard_SUBMENUITEM, Me.ToCSVfile_SUBMENUITEM, Me.ToTXTfile_SUBMENUITEM})
        Me.Export_SUBMENUITEM.Name = "Export_SUBMENUITEM"
        Me.Export_SUBMENUITEM.Size = New System.Drawing.Size(135, 26)
        Me.Export_SUBMENUITEM.Text = "Export"
        '
        'ExportDiagram_SUBMENUITEM
        '
        Me.ExportDiagram_SUBMENUITEM.Name = "ExportDiagram_SUBMENUITEM"
        Me.ExportDiagram_SUBMENUITEM.Size = New System.Drawing.Size(178, 26)
        Me.ExportDiagram_SUBMENUITEM.Text = "Diagram"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(175, 6)
        '
        'ToClipboard_SUBMENUITEM
        '
        Me.ToClipboard_SUBMENUITEM.Name = "ToClipboard_SUBMENUITEM"
        Me.ToClipboard_SUBMENUITEM.Size = New System.Drawing.Size(178, 26)
        Me.ToClipboard_SUBMENUITEM.Text = "To Clipboard"
        '
        'ToCSVfile_SUBMENUITEM
        '
        Me.ToCSVfile_SUBMENUITEM.Name = "ToCSVfile_SUBMENUITEM"
        Me.ToCSVfile_SUBMENUITEM.Size = New System.Drawing.Size(178, 26)
        Me.ToCSVfile_SUBMENUITEM.Text = "To *.CSV file"
        '
        'ToTXTfile_SUBMENUITEM
        '
        Me.ToTXTfile_SUBMENUITEM.Name = "ToTXTfile_SUBMENUITEM"
        Me.ToTXTfile_SUBMENUITEM.Size = New System.Drawing.Size(178, 26)
        Me.ToTXTfile_SUBMENUITEM.Text = "To *.TXT file"
        '
        'Close_SUBMENUITEM
        '
        Me.Close_SUBMENUITEM.Name = "Close_SUBMENUITEM"
        Me.Close_SUBMENUITEM.Size = New System.Drawing.Size(135, 26)
        Me.Close_SUBMENUITEM.Text = "Close"
        '
        'VIEW_MENUITEM
        '
        Me.VIEW_MENUITEM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Properties_SUBMENUITEM})
        Me.VIEW_MENUITEM.Name = "VIEW_MENUITEM"
        Me.VIEW_MENUITEM.Size = New System.Drawing.Size(58, 26)
        Me.VIEW_MENUITEM.Text = "VIEW"
        '
        'Properties_SUBMENUITEM
        '
        Me.Properties_SUBMENUITEM.Name = "Properties_SUBMENUITEM"
        Me.Properties_SUBMENUITEM.Size = New System.Drawing.Size(178, 26)
        Me.Properties_SUBMENUITEM.Text = "Properties"
        '
        'tsmi_Calculation
        '
        Me.tsmi_Calculation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_calc_acc_US_mounting, Me.tsmi_calc_acc_EU_mounting})
        Me.tsmi_Calculation.Name = "tsmi_Calculation"
        Me.tsmi_Calculation.Size = New System.Drawing.Size(100, 26)
        Me.tsmi_Calculation.Text = "MOUNTING"
        '
        'tsmi_calc_acc_US_mounting
        '
        Me.tsmi_calc_acc_US_mounting.Name = "tsmi_calc_acc_US_mounting"
        Me.tsmi_calc_acc_US_mounting.Size = New System.Drawing.Size(360, 26)
        Me.tsmi_calc_acc_US_mounting.Text = "According to North American mounting"
        '
        'tsmi_calc_acc_EU_mounting
        '
        Me.tsmi_calc_acc_EU_mounting.Name = "tsmi_calc_acc_EU_mounting"
        Me.tsmi_calc_acc_EU_mounting.Size = New System.Drawing.Size(360, 26)
        Me.tsmi_calc_acc_EU_mounting.Text = "According to Europian mounting"
        '
        'REFRESH_MENUITEM
        '
        Me.REFRESH_MENUITEM.Name = "REFRESH_MENUITEM"
        Me.REFRESH_MENUITEM.Size = New System.Drawing.Size(83, 26)
        Me.REFRESH_MENUITEM.Text = "REFRESH"
        '
        'lbl_fileName
        '
        Me.lbl_fileName.AutoSize = True
        Me.lbl_fileName.Location = New System.Drawing.Point(20, 84)
        Me.lbl_fileName.Name = "lbl_fileName"
        Me.lbl_fileName.Size = New System.Drawing.Size(70, 16)
        Me.lbl_fileName.TabIndex = 2
        Me.lbl_fileName.Text = "Filename: "
        '
        'lbl_calculation_based_on
        '
        Me.lbl_calculation_based_on.AutoSize = True
        Me.lbl_calculation_based_on.Location = New System.Drawing.Point(20, 106)
        Me.lbl_calculation_based_on.Name = "lbl_calculation_based_on"
        Me.lbl_calculation_based_on.Size = New System.Drawing.Size(400, 16)
        Me.lbl_calculation_based_on.TabIndex = 3
        Me.lbl_calculation_based_on.Text = "The BUG rating calculation is based on North American mounting."
        '
        'LCS_DataGridView
        '
        Me.LCS_DataGridView.Location = New System.Drawing.Point(20, 135)
        Me.LCS_DataGridView.Name = "LCS_DataGridView"
        Me.LCS_DataGridView.AllowUserToAddRows = False
        Me.LCS_DataGridView.Size = New System.Drawing.Size(512, 262)
        Me.LCS_DataGridView.TabIndex = 4
        '
        'BUG_LBL
        '
        Me.BUG_LBL.AutoSize = True
        Me.BUG_LBL.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BUG_LBL.Location = New System.Drawing.Point(20, 425)
        Me.BUG_LBL.Name = "BUG_LBL"
        Me.BUG_LBL.Size = New System.Drawing.Size(110, 20)
        Me.BUG_LBL.TabIndex = 5
        Me.BUG_LBL.Text = "BUG rating:"
        '
        'LCS_BUGRating_Value
        '
        Me.LCS_BUGRating_Value.AutoSize = True
        Me.LCS_BUGRating_Value.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LCS_BUGRating_Value.Location = New System.Drawing.Point(180, 425)
        Me.LCS_BUGRating_Value.Name = "LCS_BUGRating_Value"
        Me.LCS_BUGRating_Value.Size = New System.Drawing.Size(80, 20)
        Me.LCS_BUGRating_Value.TabIndex = 6
        Me.LCS_BUGRating_Value.Text = "B0 U0 G0"
        '
        'lbl_IES_classification
        '
        Me.lbl_IES_classification.AutoSize = True
        Me.lbl_IES_classification.Location = New System.Drawing.Point(20, 462)
        Me.lbl_IES_classification.Name = "lbl_IES_classification"
        Me.lbl_IES_classification.Size = New System.Drawing.Size(160, 16)
        Me.lbl_IES_classification.TabIndex = 7
        Me.lbl_IES_classification.Text = "IESNA classification: "
        '
        'subInf_LBL
        '
        Me.subInf_LBL.AutoSize = True
        Me.subInf_LBL.Location = New System.Drawing.Point(20, 490)
        Me.subInf_LBL.Name = "subInf_LBL"
        Me.subInf_LBL.Size = New System.Drawing.Size(320, 16)
        Me.subInf_LBL.TabIndex = 8
        Me.subInf_LBL.Text = "The calculation is based on ANSI/IES TM-15-20."
        '
        'LCSDiagram_PictureBox
        '
        Me.LCSDiagram_PictureBox.BackColor = System.Drawing.Color.White
        Me.LCSDiagram_PictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LCSDiagram_PictureBox.Location = New System.Drawing.Point(560, 84)
        Me.LCSDiagram_PictureBox.Name = "LCSDiagram_PictureBox"
        Me.LCSDiagram_PictureBox.Size = New System.Drawing.Size(550, 520)
        Me.LCSDiagram_PictureBox.TabIndex = 9
        Me.LCSDiagram_PictureBox.TabStop = False
        '
        'LCS_evolution
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1130, 624)
        Me.Controls.Add(Me.LCSDiagram_PictureBox)
        Me.Controls.Add(Me.subInf_LBL)
        Me.Controls.Add(Me.lbl_IES_classification)
        Me.Controls.Add(Me.LCS_BUGRating_Value)
        Me.Controls.Add(Me.BUG_LBL)
        Me.Controls.Add(Me.LCS_DataGridView)
        Me.Controls.Add(Me.lbl_calculation_based_on)
        Me.Controls.Add(Me.lbl_fileName)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.pnlCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "LCS_evolution"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BUG rating"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.LCS_DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LCSDiagram_PictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCaption As System.Windows.Forms.Panel
    Friend WithEvents minimizePanel As System.Windows.Forms.Panel
    Friend WithEvents closePanel As System.Windows.Forms.Panel
    Public WithEvents lbl_Title As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Public WithEvents FILE_MENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Export_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ExportDiagram_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ToClipboard_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToCSVfile_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToTXTfile_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Close_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents VIEW_MENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Properties_SUBMENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tsmi_Calculation As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tsmi_calc_acc_US_mounting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tsmi_calc_acc_EU_mounting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents REFRESH_MENUITEM As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents lbl_fileName As System.Windows.Forms.Label
    Public WithEvents lbl_calculation_based_on As System.Windows.Forms.Label
    Public WithEvents LCS_DataGridView As System.Windows.Forms.DataGridView
    Public WithEvents BUG_LBL As System.Windows.Forms.Label
    Public WithEvents LCS_BUGRating_Value As System.Windows.Forms.Label
    Public WithEvents lbl_IES_classification As System.Windows.Forms.Label
    Public WithEvents subInf_LBL As System.Windows.Forms.Label
    Public WithEvents LCSDiagram_PictureBox As System.Windows.Forms.PictureBox
End Class
