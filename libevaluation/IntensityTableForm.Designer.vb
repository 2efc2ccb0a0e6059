<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IntensityTableForm
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.IntensityTable_DGV = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.maximazePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FILEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntensityTable_ExportToClipboard_btn = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntensityTable_ExportToCSVfile_btn = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntensityTable_ExportToTXTfile_btn = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VIEWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValuesInCd_For_IntensityTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValuesInCdklm_For_IntensityTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefaultTable_For_IntensityTable_BTN = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdvancedTable_For_IntensityTable_BTN = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Properties_For_IntensityTableForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.EVALUTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowMininum_In_IntensityTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowMaximum_In_IntensityTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.Refresh_For_IntensityTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportAFile = New System.Windows.Forms.SaveFileDialog()
        Me.lbl_FileInformations = New System.Windows.Forms.Label()
        CType(Me.IntensityTable_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCaption.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'IntensityTable_DGV
        '
        Me.IntensityTable_DGV.AllowUserToAddRows = False
        Me.IntensityTable_DGV.AllowUserToDeleteRows = False
        Me.IntensityTable_DGV.AllowUserToResizeColumns = False
        Me.IntensityTable_DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IntensityTable_DGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.IntensityTable_DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IntensityTable_DGV.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.IntensityTable_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.IntensityTable_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.NullValue = "0"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.IntensityTable_DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.IntensityTable_DGV.EnableHeadersVisualStyles = False
        Me.IntensityTable_DGV.Location = New System.Drawing.Point(16, 107)
        Me.IntensityTable_DGV.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.IntensityTable_DGV.MultiSelect = False
        Me.IntensityTable_DGV.Name = "IntensityTable_DGV"
        Me.IntensityTable_DGV.RowHeadersWidth = 50
        Me.IntensityTable_DGV.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.IntensityTable_DGV.RowTemplate.Height = 10
        Me.IntensityTable_DGV.RowTemplate.ReadOnly = True
        Me.IntensityTable_DGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.IntensityTable_DGV.ShowCellErrors = False
        Me.IntensityTable_DGV.ShowCellToolTips = False
        Me.IntensityTable_DGV.ShowEditingIcon = False
        Me.IntensityTable_DGV.ShowRowErrors = False
        Me.IntensityTable_DGV.Size = New System.Drawing.Size(1149, 702)
        Me.IntensityTable_DGV.TabIndex = 0
        '
        'Column1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column1.HeaderText = "Column1"
        Me.Column1.MinimumWidth = 6
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 125
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.maximazePanel)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Location = New System.Drawing.Point(-1, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1183, 41)
        Me.pnlCaption.TabIndex = 12
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(991, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(53, 41)
        Me.minimizePanel.TabIndex = 9
        '
        'maximazePanel
        '
        Me.maximazePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.maximazePanel.Location = New System.Drawing.Point(1052, 0)
        Me.maximazePanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.maximazePanel.Name = "maximazePanel"
        Me.maximazePanel.Size = New System.Drawing.Size(53, 41)
        Me.maximazePanel.TabIndex = 8
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(1113, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(53, 41)
        Me.closePanel.TabIndex = 7
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(17, 12)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(145, 21)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "INTENSITY TABLE"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILEToolStripMenuItem, Me.VIEWToolStripMenuItem, Me.EVALUTEToolStripMenuItem, Me.Refresh_For_IntensityTable})
        Me.MenuStrip1.Location = New System.Drawing.Point(1, 43)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1179, 30)
        Me.MenuStrip1.TabIndex = 13
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FILEToolStripMenuItem
        '
        Me.FILEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.FILEToolStripMenuItem.Name = "FILEToolStripMenuItem"
        Me.FILEToolStripMenuItem.Size = New System.Drawing.Size(49, 26)
        Me.FILEToolStripMenuItem.Text = "FILE"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntensityTable_ExportToClipboard_btn, Me.IntensityTable_ExportToCSVfile_btn, Me.IntensityTable_ExportToTXTfile_btn})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(135, 26)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'IntensityTable_ExportToClipboard_btn
        '
        Me.IntensityTable_ExportToClipboard_btn.Name = "IntensityTable_ExportToClipboard_btn"
        Me.IntensityTable_ExportToClipboard_btn.Size = New System.Drawing.Size(178, 26)
        Me.IntensityTable_ExportToClipboard_btn.Text = "To Clipboard"
        '
        'IntensityTable_ExportToCSVfile_btn
        '
        Me.IntensityTable_ExportToCSVfile_btn.Name = "IntensityTable_ExportToCSVfile_btn"
        Me.IntensityTable_ExportToCSVfile_btn.Size = New System.Drawing.Size(178, 26)
        Me.IntensityTable_ExportToCSVfile_btn.Text = "To *.CSV file"
        '
        'IntensityTable_ExportToTXTfile_btn
        '
        Me.IntensityTable_ExportToTXTfile_btn.Name = "IntensityTable_ExportToTXTfile_btn"
        Me.IntensityTable_ExportToTXTfile_btn.Size = New System.Drawing.Size(178, 26)
        Me.IntensityTable_ExportToTXTfile_btn.Text = "To *.TXT file"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(135, 26)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'VIEWToolStripMenuItem
        '
        Me.VIEWToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ValuesInCd_For_IntensityTable, Me.ValuesInCdklm_For_IntensityTable, Me.ToolStripSeparator1, Me.DefaultTable_For_IntensityTable_BTN, Me.AdvancedTable_For_IntensityTable_BTN, Me.ToolStripSeparator2, Me.Properties_For_IntensityTableForm})
        Me.VIEWToolStripMenuItem.Name = "VIEWToolStripMenuItem"
        Me.VIEWToolStripMenuItem.Size = New System.Drawing.Size(58, 26)
        Me.VIEWToolStripMenuItem.Text = "VIEW"
        '
        'ValuesInCd_For_IntensityTable
        '
        Me.ValuesInCd_For_IntensityTable.Checked = True
        Me.ValuesInCd_For_IntensityTable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ValuesInCd_For_IntensityTable.Name = "ValuesInCd_For_IntensityTable"
        Me.ValuesInCd_For_IntensityTable.Size = New System.Drawing.Size(200, 26)
        Me.ValuesInCd_For_IntensityTable.Text = "Values in cd"
        '
        'ValuesInCdklm_For_IntensityTable
        '
        Me.ValuesInCdklm_For_IntensityTable.Name = "ValuesInCdklm_For_IntensityTable"
        Me.ValuesInCdklm_For_IntensityTable.Size = New System.Drawing.Size(200, 26)
        Me.ValuesInCdklm_For_IntensityTable.Text = "Values in cd/klm"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(197, 6)
        '
        'DefaultTable_For_IntensityTable_BTN
        '
        Me.DefaultTable_For_IntensityTable_BTN.Checked = True
        Me.DefaultTable_For_IntensityTable_BTN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DefaultTable_For_IntensityTable_BTN.Name = "DefaultTable_For_IntensityTable_BTN"
        Me.DefaultTable_For_IntensityTable_BTN.Size = New System.Drawing.Size(200, 26)
        Me.DefaultTable_For_IntensityTable_BTN.Text = "Default Table"
        '
        'AdvancedTable_For_IntensityTable_BTN
        '
        Me.AdvancedTable_For_IntensityTable_BTN.Name = "AdvancedTable_For_IntensityTable_BTN"
        Me.AdvancedTable_For_IntensityTable_BTN.Size = New System.Drawing.Size(200, 26)
        Me.AdvancedTable_For_IntensityTable_BTN.Text = "Advanced Table"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(197, 6)
        '
        'Properties_For_IntensityTableForm
        '
        Me.Properties_For_IntensityTableForm.Name = "Properties_For_IntensityTableForm"
        Me.Properties_For_IntensityTableForm.Size = New System.Drawing.Size(200, 26)
        Me.Properties_For_IntensityTableForm.Text = "Properties"
        '
        'EVALUTEToolStripMenuItem
        '
        Me.EVALUTEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowMininum_In_IntensityTable, Me.ShowMaximum_In_IntensityTable})
        Me.EVALUTEToolStripMenuItem.Name = "EVALUTEToolStripMenuItem"
        Me.EVALUTEToolStripMenuItem.Size = New System.Drawing.Size(100, 26)
        Me.EVALUTEToolStripMenuItem.Text = "EVALUTION"
        '
        'ShowMininum_In_IntensityTable
        '
        Me.ShowMininum_In_IntensityTable.Name = "ShowMininum_In_IntensityTable"
        Me.ShowMininum_In_IntensityTable.Size = New System.Drawing.Size(198, 26)
        Me.ShowMininum_In_IntensityTable.Text = "Show Mininum"
        '
        'ShowMaximum_In_IntensityTable
        '
        Me.ShowMaximum_In_IntensityTable.Name = "ShowMaximum_In_IntensityTable"
        Me.ShowMaximum_In_IntensityTable.Size = New System.Drawing.Size(198, 26)
        Me.ShowMaximum_In_IntensityTable.Text = "Show Maximum"
        '
        'Refresh_For_IntensityTable
        '
        Me.Refresh_For_IntensityTable.Name = "Refresh_For_IntensityTable"
        Me.Refresh_For_IntensityTable.Size = New System.Drawing.Size(83, 26)
        Me.Refresh_For_IntensityTable.Text = "REFRESH"
        '
        'lbl_FileInformations
        '
        Me.lbl_FileInformations.AutoSize = True
        Me.lbl_FileInformations.Location = New System.Drawing.Point(20, 84)
        Me.lbl_FileInformations.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_FileInformations.Name = "lbl_FileInformations"
        Me.lbl_FileInformations.Size = New System.Drawing.Size(48, 16)
        Me.lbl_FileInformations.TabIndex = 32
        Me.lbl_FileInformations.Text = "Label1"
        '
        'IntensityTableForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1181, 822)
        Me.Controls.Add(Me.lbl_FileInformations)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.IntensityTable_DGV)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MinimumSize = New System.Drawing.Size(1181, 822)
        Me.Name = "IntensityTableForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Intensity Table"
        CType(Me.IntensityTable_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FILEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VIEWToolStripMenuItem As ToolStripMenuItem
    Public WithEvents IntensityTable_DGV As DataGridView
    Friend WithEvents ExportAFile As SaveFileDialog
    Public WithEvents Refresh_For_IntensityTable As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Public WithEvents DefaultTable_For_IntensityTable_BTN As ToolStripMenuItem
    Public WithEvents AdvancedTable_For_IntensityTable_BTN As ToolStripMenuItem
    Public WithEvents ValuesInCd_For_IntensityTable As ToolStripMenuItem
    Public WithEvents ValuesInCdklm_For_IntensityTable As ToolStripMenuItem
    Friend WithEvents EVALUTEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ShowMininum_In_IntensityTable As ToolStripMenuItem
    Friend WithEvents ShowMaximum_In_IntensityTable As ToolStripMenuItem
    Public WithEvents IntensityTable_ExportToCSVfile_btn As ToolStripMenuItem
    Public WithEvents IntensityTable_ExportToTXTfile_btn As ToolStripMenuItem
    Public WithEvents IntensityTable_ExportToClipboard_btn As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Public WithEvents Properties_For_IntensityTableForm As ToolStripMenuItem
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents maximazePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents lbl_FileInformations As Label
    Public WithEvents lbl_Title As Label
End Class
