<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BeamAnglesForm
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
        Me.maximazePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FILEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnglesAndLumensTable_ExportToClipboard_btn = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnglesAndLumensTable_ExportToCSVfile_btn = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnglesAndLumensTable_ExportToTXTfile_btn = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VIESToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvancedTableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Properties_For_AnglesTableForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.CALCULATEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FromCBCP_Calculation = New System.Windows.Forms.ToolStripMenuItem()
        Me.FromMBCP_Calculation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.InverseCalculation = New System.Windows.Forms.ToolStripMenuItem()
        Me.REFRESH_AnglesAndLumens = New System.Windows.Forms.ToolStripMenuItem()
        Me.AAL_DataGridView = New System.Windows.Forms.DataGridView()
        Me.ExportAFile = New System.Windows.Forms.SaveFileDialog()
        Me.lbl_FileInformations = New System.Windows.Forms.Label()
        Me.pnlCaption.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.AAL_DataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.maximazePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(849, 51)
        Me.pnlCaption.TabIndex = 14
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(639, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 19
        '
        'maximazePanel
        '
        Me.maximazePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.maximazePanel.Location = New System.Drawing.Point(708, 0)
        Me.maximazePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.maximazePanel.Name = "maximazePanel"
        Me.maximazePanel.Size = New System.Drawing.Size(60, 51)
        Me.maximazePanel.TabIndex = 18
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(18, 14)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(229, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "ANGLES AND LUMENS"
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(777, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 17
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripMargin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILEToolStripMenuItem, Me.VIESToolStripMenuItem, Me.CALCULATEToolStripMenuItem, Me.REFRESH_AnglesAndLumens})
        Me.MenuStrip1.Location = New System.Drawing.Point(1, 52)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(845, 38)
        Me.MenuStrip1.TabIndex = 15
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FILEToolStripMenuItem
        '
        Me.FILEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.FILEToolStripMenuItem.Name = "FILEToolStripMenuItem"
        Me.FILEToolStripMenuItem.Size = New System.Drawing.Size(59, 34)
        Me.FILEToolStripMenuItem.Text = "FILE"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnglesAndLumensTable_ExportToClipboard_btn, Me.AnglesAndLumensTable_ExportToCSVfile_btn, Me.AnglesAndLumensTable_ExportToTXTfile_btn})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(165, 34)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'AnglesAndLumensTable_ExportToClipboard_btn
        '
        Me.AnglesAndLumensTable_ExportToClipboard_btn.Name = "AnglesAndLumensTable_ExportToClipboard_btn"
        Me.AnglesAndLumensTable_ExportToClipboard_btn.Size = New System.Drawing.Size(215, 34)
        Me.AnglesAndLumensTable_ExportToClipboard_btn.Text = "To Clipboard"
        '
        'AnglesAndLumensTable_ExportToCSVfile_btn
        '
        Me.AnglesAndLumensTable_ExportToCSVfile_btn.Name = "AnglesAndLumensTable_ExportToCSVfile_btn"
        Me.AnglesAndLumensTable_ExportToCSVfile_btn.Size = New System.Drawing.Size(215, 34)
        Me.AnglesAndLumensTable_ExportToCSVfile_btn.Text = "To *.CSV file"
        '
        'AnglesAndLumensTable_ExportToTXTfile_btn
        '
        Me.AnglesAndLumensTable_ExportToTXTfile_btn.Name = "AnglesAndLumensTable_ExportToTXTfile_btn"
        Me.AnglesAndLumensTable_ExportToTXTfile_btn.Size = New System.Drawing.Size(215, 34)
        Me.AnglesAndLumensTable_ExportToTXTfile_btn.Text = "To *.TXT file"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(165, 34)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'VIESToolStripMenuItem
        '
        Me.VIESToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefaultTableToolStripMenuItem, Me.AdvancedTableToolStripMenuItem, Me.ToolStripSeparator4, Me.Properties_For_AnglesTableForm})
        Me.VIESToolStripMenuItem.Name = "VIESToolStripMenuItem"
        Me.VIESToolStripMenuItem.Size = New System.Drawing.Size(70, 34)
        Me.VIESToolStripMenuItem.Text = "VIEW"
        '
        'DefaultTableToolStripMenuItem
        '
        Me.DefaultTableToolStripMenuItem.Name = "DefaultTableToolStripMenuItem"
        Me.DefaultTableToolStripMenuItem.Size = New System.Drawing.Size(238, 34)
        Me.DefaultTableToolStripMenuItem.Text = "Default Table"
        '
        'AdvancedTableToolStripMenuItem
        '
        Me.AdvancedTableToolStripMenuItem.Checked = True
        Me.AdvancedTableToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AdvancedTableToolStripMenuItem.Name = "AdvancedTableToolStripMenuItem"
        Me.AdvancedTableToolStripMenuItem.Size = New System.Drawing.Size(238, 34)
        Me.AdvancedTableToolStripMenuItem.Text = "Advanced Table"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(235, 6)
        '
        'Properties_For_AnglesTableForm
        '
        Me.Properties_For_AnglesTableForm.Name = "Properties_For_AnglesTableForm"
        Me.Properties_For_AnglesTableForm.Size = New System.Drawing.Size(238, 34)
        Me.Properties_For_AnglesTableForm.Text = "Properties"
        '
        'CALCULATEToolStripMenuItem
        '
        Me.CALCULATEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FromCBCP_Calculation, Me.FromMBCP_Calculation, Me.ToolStripSeparator1, Me.InverseCalculation})
        Me.CALCULATEToolStripMenuItem.Name = "CALCULATEToolStripMenuItem"
        Me.CALCULATEToolStripMenuItem.Size = New System.Drawing.Size(198, 34)
        Me.CALCULATEToolStripMenuItem.Text = "CALCULATE METHOD"
        '
        'FromCBCP_Calculation
        '
        Me.FromCBCP_Calculation.Name = "FromCBCP_Calculation"
        Me.FromCBCP_Calculation.Size = New System.Drawing.Size(280, 34)
        Me.FromCBCP_Calculation.Text = "Calculate from CBCP"
        '
        'FromMBCP_Calculation
        '
        Me.FromMBCP_Calculation.Checked = True
        Me.FromMBCP_Calculation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FromMBCP_Calculation.Name = "FromMBCP_Calculation"
        Me.FromMBCP_Calculation.Size = New System.Drawing.Size(280, 34)
        Me.FromMBCP_Calculation.Text = "Calculate from MBCP"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(277, 6)
        '
        'InverseCalculation
        '
        Me.InverseCalculation.Name = "InverseCalculation"
        Me.InverseCalculation.Size = New System.Drawing.Size(280, 34)
        Me.InverseCalculation.Text = "Inverse calculation"
        '
        'REFRESH_AnglesAndLumens
        '
        Me.REFRESH_AnglesAndLumens.Name = "REFRESH_AnglesAndLumens"
        Me.REFRESH_AnglesAndLumens.Size = New System.Drawing.Size(100, 34)
        Me.REFRESH_AnglesAndLumens.Text = "REFRESH"
        '
        'AAL_DataGridView
        '
        Me.AAL_DataGridView.AllowUserToAddRows = False
        Me.AAL_DataGridView.AllowUserToDeleteRows = False
        Me.AAL_DataGridView.AllowUserToResizeColumns = False
        Me.AAL_DataGridView.AllowUserToResizeRows = False
        Me.AAL_DataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AAL_DataGridView.BackgroundColor = System.Drawing.Color.White
        Me.AAL_DataGridView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AAL_DataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.AAL_DataGridView.ColumnHeadersVisible = False
        Me.AAL_DataGridView.Location = New System.Drawing.Point(18, 135)
        Me.AAL_DataGridView.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.AAL_DataGridView.Name = "AAL_DataGridView"
        Me.AAL_DataGridView.RowHeadersVisible = False
        Me.AAL_DataGridView.RowHeadersWidth = 51
        Me.AAL_DataGridView.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.AAL_DataGridView.RowTemplate.Height = 20
        Me.AAL_DataGridView.RowTemplate.ReadOnly = True
        Me.AAL_DataGridView.ShowCellErrors = False
        Me.AAL_DataGridView.ShowCellToolTips = False
        Me.AAL_DataGridView.ShowEditingIcon = False
        Me.AAL_DataGridView.ShowRowErrors = False
        Me.AAL_DataGridView.Size = New System.Drawing.Size(807, 574)
        Me.AAL_DataGridView.TabIndex = 16
        '
        'lbl_FileInformations
        '
        Me.lbl_FileInformations.AutoSize = True
        Me.lbl_FileInformations.Location = New System.Drawing.Point(18, 100)
        Me.lbl_FileInformations.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_FileInformations.Name = "lbl_FileInformations"
        Me.lbl_FileInformations.Size = New System.Drawing.Size(57, 20)
        Me.lbl_FileInformations.TabIndex = 33
        Me.lbl_FileInformations.Text = "Label2"
        '
        'BeamAnglesForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(847, 728)
        Me.Controls.Add(Me.lbl_FileInformations)
        Me.Controls.Add(Me.AAL_DataGridView)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MinimumSize = New System.Drawing.Size(847, 674)
        Me.Name = "BeamAnglesForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Angles and Lumens"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.AAL_DataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlCaption As Panel
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FILEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VIESToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CALCULATEToolStripMenuItem As ToolStripMenuItem
    Public WithEvents AAL_DataGridView As DataGridView
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ExportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportAFile As SaveFileDialog
    Public WithEvents FromCBCP_Calculation As ToolStripMenuItem
    Public WithEvents FromMBCP_Calculation As ToolStripMenuItem
    Public WithEvents InverseCalculation As ToolStripMenuItem
    Public WithEvents DefaultTableToolStripMenuItem As ToolStripMenuItem
    Public WithEvents AdvancedTableToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Public WithEvents Properties_For_AnglesTableForm As ToolStripMenuItem
    Public WithEvents REFRESH_AnglesAndLumens As ToolStripMenuItem
    Public WithEvents AnglesAndLumensTable_ExportToClipboard_btn As ToolStripMenuItem
    Public WithEvents AnglesAndLumensTable_ExportToCSVfile_btn As ToolStripMenuItem
    Public WithEvents AnglesAndLumensTable_ExportToTXTfile_btn As ToolStripMenuItem
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents maximazePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents lbl_FileInformations As Label
    Public WithEvents lbl_Title As Label

End Class
