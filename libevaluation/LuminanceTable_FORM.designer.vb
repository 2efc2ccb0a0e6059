<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LuminanceTable_FORM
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lbl_FileInformations = New System.Windows.Forms.Label()
        Me.ExportAFile = New System.Windows.Forms.SaveFileDialog()
        Me.tsmi_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ShowMax = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ShowMin = New System.Windows.Forms.ToolStripMenuItem()
        Me.EVALUTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_advancedTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_defaultTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmi_valueIn_cdklmft2_LuminanceTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_valueIn_cdm2_LuminanceTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.VIEWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_valueIn_cdft2_LuminanceTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_valueIn_cdklmm2_LuminanceTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_toTXT = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_toCSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ToClipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FILEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.maximazePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgv_LuminanceTable = New System.Windows.Forms.DataGridView()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlCaption.SuspendLayout()
        CType(Me.dgv_LuminanceTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl_FileInformations
        '
        Me.lbl_FileInformations.AutoSize = True
        Me.lbl_FileInformations.Location = New System.Drawing.Point(20, 84)
        Me.lbl_FileInformations.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_FileInformations.Name = "lbl_FileInformations"
        Me.lbl_FileInformations.Size = New System.Drawing.Size(48, 16)
        Me.lbl_FileInformations.TabIndex = 40
        Me.lbl_FileInformations.Text = "Label1"
        '
        'tsmi_Refresh
        '
        Me.tsmi_Refresh.Name = "tsmi_Refresh"
        Me.tsmi_Refresh.Size = New System.Drawing.Size(83, 26)
        Me.tsmi_Refresh.Text = "REFRESH"
        '
        'tsmi_ShowMax
        '
        Me.tsmi_ShowMax.Name = "tsmi_ShowMax"
        Me.tsmi_ShowMax.Size = New System.Drawing.Size(198, 26)
        Me.tsmi_ShowMax.Text = "Show Maximum"
        '
        'tsmi_ShowMin
        '
        Me.tsmi_ShowMin.Name = "tsmi_ShowMin"
        Me.tsmi_ShowMin.Size = New System.Drawing.Size(198, 26)
        Me.tsmi_ShowMin.Text = "Show Mininum"
        '
        'EVALUTEToolStripMenuItem
        '
        Me.EVALUTEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_ShowMin, Me.tsmi_ShowMax})
        Me.EVALUTEToolStripMenuItem.Name = "EVALUTEToolStripMenuItem"
        Me.EVALUTEToolStripMenuItem.Size = New System.Drawing.Size(100, 26)
        Me.EVALUTEToolStripMenuItem.Text = "EVALUTION"
        '
        'tsmi_advancedTable
        '
        Me.tsmi_advancedTable.Name = "tsmi_advancedTable"
        Me.tsmi_advancedTable.Size = New System.Drawing.Size(227, 26)
        Me.tsmi_advancedTable.Text = "Advanced Table"
        '
        'tsmi_defaultTable
        '
        Me.tsmi_defaultTable.Checked = True
        Me.tsmi_defaultTable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmi_defaultTable.Name = "tsmi_defaultTable"
        Me.tsmi_defaultTable.Size = New System.Drawing.Size(227, 26)
        Me.tsmi_defaultTable.Text = "Default Table"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(224, 6)
        '
        'tsmi_valueIn_cdklmft2_LuminanceTable
        '
        Me.tsmi_valueIn_cdklmft2_LuminanceTable.Name = "tsmi_valueIn_cdklmft2_LuminanceTable"
        Me.tsmi_valueIn_cdklmft2_LuminanceTable.Size = New System.Drawing.Size(227, 26)
        Me.tsmi_valueIn_cdklmft2_LuminanceTable.Text = "Values in cd/klm/ft2"
        '
        'tsmi_valueIn_cdm2_LuminanceTable
        '
        Me.tsmi_valueIn_cdm2_LuminanceTable.Name = "tsmi_valueIn_cdm2_LuminanceTable"
        Me.tsmi_valueIn_cdm2_LuminanceTable.Size = New System.Drawing.Size(227, 26)
        Me.tsmi_valueIn_cdm2_LuminanceTable.Text = "Values in cd/m2"
        '
        'VIEWToolStripMenuItem
        '
        Me.VIEWToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_valueIn_cdm2_LuminanceTable, Me.tsmi_valueIn_cdft2_LuminanceTable, Me.tsmi_valueIn_cdklmm2_LuminanceTable, Me.tsmi_valueIn_cdklmft2_LuminanceTable, Me.ToolStripSeparator1, Me.tsmi_defaultTable, Me.tsmi_advancedTable})
        Me.VIEWToolStripMenuItem.Name = "VIEWToolStripMenuItem"
        Me.VIEWToolStripMenuItem.Size = New System.Drawing.Size(58, 26)
        Me.VIEWToolStripMenuItem.Text = "VIEW"
        '
        'tsmi_valueIn_cdft2_LuminanceTable
        '
        Me.tsmi_valueIn_cdft2_LuminanceTable.Name = "tsmi_valueIn_cdft2_LuminanceTable"
        Me.tsmi_valueIn_cdft2_LuminanceTable.Size = New System.Drawing.Size(227, 26)
        Me.tsmi_valueIn_cdft2_LuminanceTable.Text = "Values in cd/ft2"
        '
        'tsmi_valueIn_cdklmm2_LuminanceTable
        '
        Me.tsmi_valueIn_cdklmm2_LuminanceTable.Name = "tsmi_valueIn_cdklmm2_LuminanceTable"
        Me.tsmi_valueIn_cdklmm2_LuminanceTable.Size = New System.Drawing.Size(227, 26)
        Me.tsmi_valueIn_cdklmm2_LuminanceTable.Text = "Values in cd/klm/m2"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(135, 26)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'tsmi_toTXT
        '
        Me.tsmi_toTXT.Name = "tsmi_toTXT"
        Me.tsmi_toTXT.Size = New System.Drawing.Size(178, 26)
        Me.tsmi_toTXT.Text = "To *.TXT file"
        '
        'tsmi_toCSV
        '
        Me.tsmi_toCSV.Name = "tsmi_toCSV"
        Me.tsmi_toCSV.Size = New System.Drawing.Size(178, 26)
        Me.tsmi_toCSV.Text = "To *.CSV file"
        '
        'tsmi_ToClipboard
        '
        Me.tsmi_ToClipboard.Name = "tsmi_ToClipboard"
        Me.tsmi_ToClipboard.Size = New System.Drawing.Size(178, 26)
        Me.tsmi_ToClipboard.Text = "To Clipboard"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_ToClipboard, Me.tsmi_toCSV, Me.tsmi_toTXT})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(135, 26)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'FILEToolStripMenuItem
        '
        Me.FILEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToolStripMenuItem, Me.CloseToolStripMenuItem})
        Me.FILEToolStripMenuItem.Name = "FILEToolStripMenuItem"
        Me.FILEToolStripMenuItem.Size = New System.Drawing.Size(49, 26)
        Me.FILEToolStripMenuItem.Text = "FILE"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILEToolStripMenuItem, Me.VIEWToolStripMenuItem, Me.EVALUTEToolStripMenuItem, Me.tsmi_Refresh})
        Me.MenuStrip1.Location = New System.Drawing.Point(1, 43)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1310, 30)
        Me.MenuStrip1.TabIndex = 35
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(1127, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(53, 41)
        Me.minimizePanel.TabIndex = 9
        '
        'maximazePanel
        '
        Me.maximazePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.maximazePanel.Location = New System.Drawing.Point(1188, 0)
        Me.maximazePanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.maximazePanel.Name = "maximazePanel"
        Me.maximazePanel.Size = New System.Drawing.Size(53, 41)
        Me.maximazePanel.TabIndex = 8
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(1249, 0)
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
        Me.lbl_Title.Size = New System.Drawing.Size(159, 21)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "LUMINANCE TABLE"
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
        Me.pnlCaption.Size = New System.Drawing.Size(1313, 41)
        Me.pnlCaption.TabIndex = 34
        '
        'Column1
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column1.HeaderText = "Column1"
        Me.Column1.MinimumWidth = 6
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 125
        '
        'dgv_LuminanceTable
        '
        Me.dgv_LuminanceTable.AllowUserToAddRows = False
        Me.dgv_LuminanceTable.AllowUserToDeleteRows = False
        Me.dgv_LuminanceTable.AllowUserToResizeColumns = False
        Me.dgv_LuminanceTable.AllowUserToResizeRows = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_LuminanceTable.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv_LuminanceTable.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_LuminanceTable.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.dgv_LuminanceTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_LuminanceTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.NullValue = "0"
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_LuminanceTable.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_LuminanceTable.EnableHeadersVisualStyles = False
        Me.dgv_LuminanceTable.Location = New System.Drawing.Point(16, 107)
        Me.dgv_LuminanceTable.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgv_LuminanceTable.MultiSelect = False
        Me.dgv_LuminanceTable.Name = "dgv_LuminanceTable"
        Me.dgv_LuminanceTable.RowHeadersWidth = 50
        Me.dgv_LuminanceTable.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgv_LuminanceTable.RowTemplate.Height = 10
        Me.dgv_LuminanceTable.RowTemplate.ReadOnly = True
        Me.dgv_LuminanceTable.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_LuminanceTable.ShowCellErrors = False
        Me.dgv_LuminanceTable.ShowCellToolTips = False
        Me.dgv_LuminanceTable.ShowEditingIcon = False
        Me.dgv_LuminanceTable.ShowRowErrors = False
        Me.dgv_LuminanceTable.Size = New System.Drawing.Size(1284, 614)
        Me.dgv_LuminanceTable.TabIndex = 33
        '
        'LuminanceTable_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1313, 737)
        Me.Controls.Add(Me.lbl_FileInformations)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.dgv_LuminanceTable)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "LuminanceTable_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Luminance Table"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        CType(Me.dgv_LuminanceTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents lbl_FileInformations As Label
    Friend WithEvents ExportAFile As SaveFileDialog
    Public WithEvents tsmi_Refresh As ToolStripMenuItem
    Friend WithEvents tsmi_ShowMax As ToolStripMenuItem
    Friend WithEvents tsmi_ShowMin As ToolStripMenuItem
    Friend WithEvents EVALUTEToolStripMenuItem As ToolStripMenuItem
    Public WithEvents tsmi_advancedTable As ToolStripMenuItem
    Public WithEvents tsmi_defaultTable As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Public WithEvents tsmi_valueIn_cdklmft2_LuminanceTable As ToolStripMenuItem
    Public WithEvents tsmi_valueIn_cdm2_LuminanceTable As ToolStripMenuItem
    Friend WithEvents VIEWToolStripMenuItem As ToolStripMenuItem
    Public WithEvents CloseToolStripMenuItem As ToolStripMenuItem
    Public WithEvents tsmi_toTXT As ToolStripMenuItem
    Public WithEvents tsmi_toCSV As ToolStripMenuItem
    Public WithEvents tsmi_ToClipboard As ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FILEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents maximazePanel As Panel
    Friend WithEvents closePanel As Panel
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Public WithEvents dgv_LuminanceTable As DataGridView
    Public WithEvents tsmi_valueIn_cdft2_LuminanceTable As ToolStripMenuItem
    Public WithEvents tsmi_valueIn_cdklmm2_LuminanceTable As ToolStripMenuItem
    Public WithEvents lbl_Title As Label
End Class
