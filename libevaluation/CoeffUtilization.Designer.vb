<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CoeffUtilization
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
        Me.dgv_CU = New System.Windows.Forms.DataGridView()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.lbl_FileInformations = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FILEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_clipboard_export = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_csv_export = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_txt_export = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_close = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_ValueInfo = New System.Windows.Forms.Label()
        CType(Me.dgv_CU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCaption.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv_CU
        '
        Me.dgv_CU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgv_CU.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_CU.Location = New System.Drawing.Point(18, 135)
        Me.dgv_CU.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dgv_CU.Name = "dgv_CU"
        Me.dgv_CU.RowHeadersWidth = 51
        Me.dgv_CU.Size = New System.Drawing.Size(1511, 482)
        Me.dgv_CU.TabIndex = 0
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1547, 51)
        Me.pnlCaption.TabIndex = 17
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(1407, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 26
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(1477, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 25
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(18, 11)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(301, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "COEFFICIENT OF UTILIZATION"
        '
        'lbl_FileInformations
        '
        Me.lbl_FileInformations.AutoSize = True
        Me.lbl_FileInformations.Location = New System.Drawing.Point(18, 99)
        Me.lbl_FileInformations.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_FileInformations.Name = "lbl_FileInformations"
        Me.lbl_FileInformations.Size = New System.Drawing.Size(130, 20)
        Me.lbl_FileInformations.TabIndex = 34
        Me.lbl_FileInformations.Text = "Filename: xyz.xyz"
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
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILEToolStripMenuItem, Me.tsmi_Refresh})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 54)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1743, 38)
        Me.MenuStrip1.TabIndex = 35
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FILEToolStripMenuItem
        '
        Me.FILEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToolStripMenuItem, Me.tsmi_close})
        Me.FILEToolStripMenuItem.Name = "FILEToolStripMenuItem"
        Me.FILEToolStripMenuItem.Size = New System.Drawing.Size(59, 34)
        Me.FILEToolStripMenuItem.Text = "FILE"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_clipboard_export, Me.tsmi_csv_export, Me.tsmi_txt_export})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(165, 34)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'tsmi_clipboard_export
        '
        Me.tsmi_clipboard_export.Name = "tsmi_clipboard_export"
        Me.tsmi_clipboard_export.Size = New System.Drawing.Size(215, 34)
        Me.tsmi_clipboard_export.Text = "To Clipboard"
        '
        'tsmi_csv_export
        '
        Me.tsmi_csv_export.Name = "tsmi_csv_export"
        Me.tsmi_csv_export.Size = New System.Drawing.Size(215, 34)
        Me.tsmi_csv_export.Text = "To *.CSV file"
        '
        'tsmi_txt_export
        '
        Me.tsmi_txt_export.Name = "tsmi_txt_export"
        Me.tsmi_txt_export.Size = New System.Drawing.Size(215, 34)
        Me.tsmi_txt_export.Text = "To *.TXT file"
        '
        'tsmi_close
        '
        Me.tsmi_close.Name = "tsmi_close"
        Me.tsmi_close.Size = New System.Drawing.Size(165, 34)
        Me.tsmi_close.Text = "Close"
        '
        'tsmi_Refresh
        '
        Me.tsmi_Refresh.Name = "tsmi_Refresh"
        Me.tsmi_Refresh.Size = New System.Drawing.Size(100, 34)
        Me.tsmi_Refresh.Text = "REFRESH"
        '
        'lbl_ValueInfo
        '
        Me.lbl_ValueInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_ValueInfo.AutoSize = True
        Me.lbl_ValueInfo.Location = New System.Drawing.Point(18, 625)
        Me.lbl_ValueInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_ValueInfo.Name = "lbl_ValueInfo"
        Me.lbl_ValueInfo.Size = New System.Drawing.Size(307, 20)
        Me.lbl_ValueInfo.TabIndex = 39
        Me.lbl_ValueInfo.Text = "The values in the table are in percentages."
        '
        'CoeffUtilization
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1547, 655)
        Me.Controls.Add(Me.lbl_ValueInfo)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lbl_FileInformations)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.dgv_CU)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "CoeffUtilization"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Coefficient of Utilization"
        CType(Me.dgv_CU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents dgv_CU As DataGridView
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents lbl_Title As Label
    Public WithEvents lbl_FileInformations As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Public WithEvents FILEToolStripMenuItem As ToolStripMenuItem
    Public WithEvents tsmi_close As ToolStripMenuItem
    Public WithEvents tsmi_Refresh As ToolStripMenuItem
    Public WithEvents lbl_ValueInfo As Label
    Friend WithEvents ExportToolStripMenuItem As ToolStripMenuItem
    Public WithEvents tsmi_clipboard_export As ToolStripMenuItem
    Public WithEvents tsmi_csv_export As ToolStripMenuItem
    Public WithEvents tsmi_txt_export As ToolStripMenuItem
End Class
