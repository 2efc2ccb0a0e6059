<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CU_Diagram_FORM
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
        Me.CUDiagram = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FILEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CU_ExportDiagram = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CUTable_ExportToClipboard_btn = New System.Windows.Forms.ToolStripMenuItem()
        Me.CUTable_ExportToCSVfile_btn = New System.Windows.Forms.ToolStripMenuItem()
        Me.CUTable_ExportToTXTfile_btn = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VIEWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CU_Diagram_DefaultTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.CU_Diagram_AdvancedTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CUDiagram_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_calc_method = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_calc_acc_NorthUSA = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_calc_acc_EU = New System.Windows.Forms.ToolStripMenuItem()
        Me.REFRESH_MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dgw_CU_datatable = New System.Windows.Forms.DataGridView()
        Me.lbl_CU_table = New System.Windows.Forms.Label()
        Me.lbl_based_on_calculation = New System.Windows.Forms.Label()
        Me.pnlCaption.SuspendLayout()
        CType(Me.CUDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.dgw_CU_datatable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCaption
        '
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1578, 51)
        Me.pnlCaption.TabIndex = 12
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(1431, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 28
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(1500, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 27
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(19, 11)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(403, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "COEFFICIENT OF UTILIZATION DIAGRAM"
        '
        'CUDiagram
        '
        Me.CUDiagram.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CUDiagram.BackColor = System.Drawing.Color.White
        Me.CUDiagram.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CUDiagram.Location = New System.Drawing.Point(14, 138)
        Me.CUDiagram.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CUDiagram.Name = "CUDiagram"
        Me.CUDiagram.Size = New System.Drawing.Size(899, 923)
        Me.CUDiagram.TabIndex = 13
        Me.CUDiagram.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripMargin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILEToolStripMenuItem, Me.VIEWToolStripMenuItem, Me.tsmi_calc_method, Me.REFRESH_MenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(4, 54)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1574, 39)
        Me.MenuStrip1.TabIndex = 14
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FILEToolStripMenuItem
        '
        Me.FILEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.FILEToolStripMenuItem.Name = "FILEToolStripMenuItem"
        Me.FILEToolStripMenuItem.Size = New System.Drawing.Size(59, 35)
        Me.FILEToolStripMenuItem.Text = "FILE"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CU_ExportDiagram, Me.ToolStripSeparator2, Me.CUTable_ExportToClipboard_btn, Me.CUTable_ExportToCSVfile_btn, Me.CUTable_ExportToTXTfile_btn})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(165, 34)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'CU_ExportDiagram
        '
        Me.CU_ExportDiagram.Name = "CU_ExportDiagram"
        Me.CU_ExportDiagram.Size = New System.Drawing.Size(215, 34)
        Me.CU_ExportDiagram.Text = "Diagram"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(212, 6)
        '
        'CUTable_ExportToClipboard_btn
        '
        Me.CUTable_ExportToClipboard_btn.Name = "CUTable_ExportToClipboard_btn"
        Me.CUTable_ExportToClipboard_btn.Size = New System.Drawing.Size(215, 34)
        Me.CUTable_ExportToClipboard_btn.Text = "To Clipboard"
        '
        'CUTable_ExportToCSVfile_btn
        '
        Me.CUTable_ExportToCSVfile_btn.Name = "CUTable_ExportToCSVfile_btn"
        Me.CUTable_ExportToCSVfile_btn.Size = New System.Drawing.Size(215, 34)
        Me.CUTable_ExportToCSVfile_btn.Text = "To *.CSV file"
        '
        'CUTable_ExportToTXTfile_btn
        '
        Me.CUTable_ExportToTXTfile_btn.Name = "CUTable_ExportToTXTfile_btn"
        Me.CUTable_ExportToTXTfile_btn.Size = New System.Drawing.Size(215, 34)
        Me.CUTable_ExportToTXTfile_btn.Text = "To *.TXT file"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(165, 34)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'VIEWToolStripMenuItem
        '
        Me.VIEWToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CU_Diagram_DefaultTable, Me.CU_Diagram_AdvancedTable, Me.ToolStripSeparator1, Me.CUDiagram_Properties})
        Me.VIEWToolStripMenuItem.Name = "VIEWToolStripMenuItem"
        Me.VIEWToolStripMenuItem.Size = New System.Drawing.Size(70, 35)
        Me.VIEWToolStripMenuItem.Text = "VIEW"
        '
        'CU_Diagram_DefaultTable
        '
        Me.CU_Diagram_DefaultTable.Checked = True
        Me.CU_Diagram_DefaultTable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CU_Diagram_DefaultTable.Name = "CU_Diagram_DefaultTable"
        Me.CU_Diagram_DefaultTable.Size = New System.Drawing.Size(238, 34)
        Me.CU_Diagram_DefaultTable.Text = "Default Table"
        '
        'CU_Diagram_AdvancedTable
        '
        Me.CU_Diagram_AdvancedTable.Name = "CU_Diagram_AdvancedTable"
        Me.CU_Diagram_AdvancedTable.Size = New System.Drawing.Size(238, 34)
        Me.CU_Diagram_AdvancedTable.Text = "Advanced Table"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(235, 6)
        '
        'CUDiagram_Properties
        '
        Me.CUDiagram_Properties.Name = "CUDiagram_Properties"
        Me.CUDiagram_Properties.Size = New System.Drawing.Size(238, 34)
        Me.CUDiagram_Properties.Text = "Propetries"
        '
        'tsmi_calc_method
        '
        Me.tsmi_calc_method.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_calc_acc_NorthUSA, Me.tsmi_calc_acc_EU})
        Me.tsmi_calc_method.Name = "tsmi_calc_method"
        Me.tsmi_calc_method.Size = New System.Drawing.Size(142, 35)
        Me.tsmi_calc_method.Text = "CALCULATION"
        '
        'tsmi_calc_acc_NorthUSA
        '
        Me.tsmi_calc_acc_NorthUSA.Name = "tsmi_calc_acc_NorthUSA"
        Me.tsmi_calc_acc_NorthUSA.Size = New System.Drawing.Size(430, 34)
        Me.tsmi_calc_acc_NorthUSA.Text = "According to North American mounting"
        '
        'tsmi_calc_acc_EU
        '
        Me.tsmi_calc_acc_EU.Name = "tsmi_calc_acc_EU"
        Me.tsmi_calc_acc_EU.Size = New System.Drawing.Size(430, 34)
        Me.tsmi_calc_acc_EU.Text = "According to Europian mounting"
        '
        'REFRESH_MenuItem
        '
        Me.REFRESH_MenuItem.Name = "REFRESH_MenuItem"
        Me.REFRESH_MenuItem.Size = New System.Drawing.Size(100, 35)
        Me.REFRESH_MenuItem.Text = "REFRESH"
        '
        'dgw_CU_datatable
        '
        Me.dgw_CU_datatable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgw_CU_datatable.Location = New System.Drawing.Point(927, 138)
        Me.dgw_CU_datatable.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dgw_CU_datatable.Name = "dgw_CU_datatable"
        Me.dgw_CU_datatable.AllowUserToAddRows = False
        Me.dgw_CU_datatable.RowHeadersWidth = 62
        Me.dgw_CU_datatable.RowTemplate.Height = 40
        Me.dgw_CU_datatable.Size = New System.Drawing.Size(633, 922)
        Me.dgw_CU_datatable.TabIndex = 31
        '
        'lbl_CU_table
        '
        Me.lbl_CU_table.AutoSize = True
        Me.lbl_CU_table.Location = New System.Drawing.Point(20, 102)
        Me.lbl_CU_table.Name = "lbl_CU_table"
        Me.lbl_CU_table.Size = New System.Drawing.Size(179, 20)
        Me.lbl_CU_table.TabIndex = 32
        Me.lbl_CU_table.Text = "File informations: xyz.ies"
        '
        'lbl_based_on_calculation
        '
        Me.lbl_based_on_calculation.AutoSize = True
        Me.lbl_based_on_calculation.Location = New System.Drawing.Point(20, 1071)
        Me.lbl_based_on_calculation.Name = "lbl_based_on_calculation"
        Me.lbl_based_on_calculation.Size = New System.Drawing.Size(419, 20)
        Me.lbl_based_on_calculation.TabIndex = 33
        Me.lbl_based_on_calculation.Text = "Calculation is based on North-American mouting standard."
        '
        'CU_Diagram_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1578, 1102)
        Me.Controls.Add(Me.lbl_based_on_calculation)
        Me.Controls.Add(Me.lbl_CU_table)
        Me.Controls.Add(Me.dgw_CU_datatable)
        Me.Controls.Add(Me.CUDiagram)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "CU_Diagram_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Coefficient of Utilization"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        CType(Me.CUDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.dgw_CU_datatable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlCaption As Panel
    Public WithEvents CUDiagram As PictureBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Public WithEvents CU_Diagram_DefaultTable As ToolStripMenuItem
    Public WithEvents CU_Diagram_AdvancedTable As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Public WithEvents CU_ExportDiagram As ToolStripMenuItem
    Public WithEvents CUDiagram_Properties As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Public WithEvents CUTable_ExportToClipboard_btn As ToolStripMenuItem
    Public WithEvents CUTable_ExportToCSVfile_btn As ToolStripMenuItem
    Public WithEvents CUTable_ExportToTXTfile_btn As ToolStripMenuItem
    Public WithEvents lbl_Title As Label
    Public WithEvents FILEToolStripMenuItem As ToolStripMenuItem
    Public WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Public WithEvents ExportToolStripMenuItem As ToolStripMenuItem
    Public WithEvents VIEWToolStripMenuItem As ToolStripMenuItem
    Public WithEvents REFRESH_MenuItem As ToolStripMenuItem
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents dgw_CU_datatable As DataGridView
    Public WithEvents lbl_CU_table As Label
    Public WithEvents lbl_based_on_calculation As Label
    Public WithEvents tsmi_calc_method As ToolStripMenuItem
    Public WithEvents tsmi_calc_acc_EU As ToolStripMenuItem
    Public WithEvents tsmi_calc_acc_NorthUSA As ToolStripMenuItem
End Class
