<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZonalLumensTable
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
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.maximazePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmiFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiToClipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiToCSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiToTXT = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDefaultTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiAdvancedTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefreshZonalLumensTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_FileInformations = New System.Windows.Forms.Label()
        Me.ZonalLumensTable_DGV = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlCaption.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.ZonalLumensTable_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.maximazePanel)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Controls.Add(Me.lblTitle)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1183, 41)
        Me.pnlCaption.TabIndex = 13
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(963, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(53, 41)
        Me.minimizePanel.TabIndex = 12
        '
        'maximazePanel
        '
        Me.maximazePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.maximazePanel.Location = New System.Drawing.Point(1024, 0)
        Me.maximazePanel.Margin = New System.Windows.Forms.Padding(4)
        Me.maximazePanel.Name = "maximazePanel"
        Me.maximazePanel.Size = New System.Drawing.Size(53, 41)
        Me.maximazePanel.TabIndex = 11
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(1085, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(53, 41)
        Me.closePanel.TabIndex = 10
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(17, 12)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "lblTitle"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFile, Me.tsmiView, Me.RefreshZonalLumensTable})
        Me.MenuStrip1.Location = New System.Drawing.Point(1, 43)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1152, 30)
        Me.MenuStrip1.TabIndex = 18
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmiFile
        '
        Me.tsmiFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExport, Me.tsmiClose})
        Me.tsmiFile.Name = "tsmiFile"
        Me.tsmiFile.Size = New System.Drawing.Size(74, 26)
        Me.tsmiFile.Text = "tsmiFile"
        '
        'tsmiExport
        '
        Me.tsmiExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiToClipboard, Me.tsmiToCSV, Me.tsmiToTXT})
        Me.tsmiExport.Name = "tsmiExport"
        Me.tsmiExport.Size = New System.Drawing.Size(224, 26)
        Me.tsmiExport.Text = "tsmiExport"
        '
        'tsmiToClipboard
        '
        Me.tsmiToClipboard.Name = "tsmiToClipboard"
        Me.tsmiToClipboard.Size = New System.Drawing.Size(224, 26)
        Me.tsmiToClipboard.Text = "tsmiClipboard"
        '
        'tsmiToCSV
        '
        Me.tsmiToCSV.Name = "tsmiToCSV"
        Me.tsmiToCSV.Size = New System.Drawing.Size(224, 26)
        Me.tsmiToCSV.Text = "tsmiToCSV"
        '
        'tsmiToTXT
        '
        Me.tsmiToTXT.Name = "tsmiToTXT"
        Me.tsmiToTXT.Size = New System.Drawing.Size(224, 26)
        Me.tsmiToTXT.Text = "tsmiToTXT"
        '
        'tsmiClose
        '
        Me.tsmiClose.Name = "tsmiClose"
        Me.tsmiClose.Size = New System.Drawing.Size(224, 26)
        Me.tsmiClose.Text = "tsmiClose"
        '
        'tsmiView
        '
        Me.tsmiView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDefaultTable, Me.tsmiAdvancedTable, Me.ToolStripSeparator1, Me.tsmiProperties})
        Me.tsmiView.Name = "tsmiView"
        Me.tsmiView.Size = New System.Drawing.Size(83, 26)
        Me.tsmiView.Text = "tsmiView"
        '
        'tsmiDefaultTable
        '
        Me.tsmiDefaultTable.Checked = True
        Me.tsmiDefaultTable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiDefaultTable.Name = "tsmiDefaultTable"
        Me.tsmiDefaultTable.Size = New System.Drawing.Size(224, 26)
        Me.tsmiDefaultTable.Text = "tsmiDefaultTable"
        '
        'tsmiAdvancedTable
        '
        Me.tsmiAdvancedTable.Name = "tsmiAdvancedTable"
        Me.tsmiAdvancedTable.Size = New System.Drawing.Size(224, 26)
        Me.tsmiAdvancedTable.Text = "tsmiAdvancedTable"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(221, 6)
        '
        'tsmiProperties
        '
        Me.tsmiProperties.Name = "tsmiProperties"
        Me.tsmiProperties.Size = New System.Drawing.Size(224, 26)
        Me.tsmiProperties.Text = "tsmiProperties"
        '
        'RefreshZonalLumensTable
        '
        Me.RefreshZonalLumensTable.Name = "RefreshZonalLumensTable"
        Me.RefreshZonalLumensTable.Size = New System.Drawing.Size(83, 26)
        Me.RefreshZonalLumensTable.Text = "REFRESH"
        '
        'lbl_FileInformations
        '
        Me.lbl_FileInformations.AutoSize = True
        Me.lbl_FileInformations.Location = New System.Drawing.Point(17, 85)
        Me.lbl_FileInformations.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_FileInformations.Name = "lbl_FileInformations"
        Me.lbl_FileInformations.Size = New System.Drawing.Size(118, 16)
        Me.lbl_FileInformations.TabIndex = 19
        Me.lbl_FileInformations.Text = "tsmiFileInformation"
        '
        'ZonalLumensTable_DGV
        '
        Me.ZonalLumensTable_DGV.AllowUserToAddRows = False
        Me.ZonalLumensTable_DGV.AllowUserToDeleteRows = False
        Me.ZonalLumensTable_DGV.AllowUserToOrderColumns = True
        Me.ZonalLumensTable_DGV.AllowUserToResizeColumns = False
        Me.ZonalLumensTable_DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZonalLumensTable_DGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ZonalLumensTable_DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZonalLumensTable_DGV.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
        Me.ZonalLumensTable_DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ZonalLumensTable_DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.ZonalLumensTable_DGV.Cursor = System.Windows.Forms.Cursors.Default
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.NullValue = "0"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ZonalLumensTable_DGV.DefaultCellStyle = DataGridViewCellStyle2
        Me.ZonalLumensTable_DGV.EnableHeadersVisualStyles = False
        Me.ZonalLumensTable_DGV.Location = New System.Drawing.Point(16, 113)
        Me.ZonalLumensTable_DGV.Margin = New System.Windows.Forms.Padding(4)
        Me.ZonalLumensTable_DGV.MultiSelect = False
        Me.ZonalLumensTable_DGV.Name = "ZonalLumensTable_DGV"
        Me.ZonalLumensTable_DGV.RowHeadersWidth = 50
        Me.ZonalLumensTable_DGV.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ZonalLumensTable_DGV.RowTemplate.Height = 10
        Me.ZonalLumensTable_DGV.RowTemplate.ReadOnly = True
        Me.ZonalLumensTable_DGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ZonalLumensTable_DGV.ShowCellErrors = False
        Me.ZonalLumensTable_DGV.ShowCellToolTips = False
        Me.ZonalLumensTable_DGV.ShowEditingIcon = False
        Me.ZonalLumensTable_DGV.ShowRowErrors = False
        Me.ZonalLumensTable_DGV.Size = New System.Drawing.Size(1124, 622)
        Me.ZonalLumensTable_DGV.TabIndex = 1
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
        'ZonalLumensTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1156, 750)
        Me.Controls.Add(Me.ZonalLumensTable_DGV)
        Me.Controls.Add(Me.lbl_FileInformations)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.pnlCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ZonalLumensTable"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zonal Lumens Table"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.ZonalLumensTable_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents tsmiFile As ToolStripMenuItem
    Public WithEvents tsmiExport As ToolStripMenuItem
    Friend WithEvents tsmiClose As ToolStripMenuItem
    Friend WithEvents tsmiView As ToolStripMenuItem
    Public WithEvents tsmiDefaultTable As ToolStripMenuItem
    Public WithEvents tsmiAdvancedTable As ToolStripMenuItem
    Public WithEvents RefreshZonalLumensTable As ToolStripMenuItem
    Public WithEvents tsmiToClipboard As ToolStripMenuItem
    Public WithEvents tsmiToCSV As ToolStripMenuItem
    Public WithEvents tsmiToTXT As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Public WithEvents tsmiProperties As ToolStripMenuItem
    Public WithEvents lbl_FileInformations As Label
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents maximazePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents ZonalLumensTable_DGV As DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Public WithEvents lblTitle As Label
End Class
