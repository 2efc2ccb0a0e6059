<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CCEC_FORM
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
        Me.lbl_FileInformations = New System.Windows.Forms.Label()
        Me.FILEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_clipboard_export = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_csv_export = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_txt_export = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_close = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmi_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_ValueInfo = New System.Windows.Forms.Label()
        Me.dgv_CCEC = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlCaption.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.dgv_CCEC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.pnlCaption.Size = New System.Drawing.Size(1546, 51)
        Me.pnlCaption.TabIndex = 58
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(1406, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 26
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(1476, 0)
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
        Me.lbl_Title.Size = New System.Drawing.Size(399, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "CEILING CAVITY EXITANCE COEFFICIENT"
        '
        'lbl_FileInformations
        '
        Me.lbl_FileInformations.AutoSize = True
        Me.lbl_FileInformations.Location = New System.Drawing.Point(18, 99)
        Me.lbl_FileInformations.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_FileInformations.Name = "lbl_FileInformations"
        Me.lbl_FileInformations.Size = New System.Drawing.Size(130, 20)
        Me.lbl_FileInformations.TabIndex = 59
        Me.lbl_FileInformations.Text = "Filename: xyz.xyz"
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
        Me.MenuStrip1.Location = New System.Drawing.Point(1, 54)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1546, 38)
        Me.MenuStrip1.TabIndex = 60
        Me.MenuStrip1.Text = "MenuStrip1"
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
        Me.lbl_ValueInfo.Location = New System.Drawing.Point(22, 626)
        Me.lbl_ValueInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_ValueInfo.Name = "lbl_ValueInfo"
        Me.lbl_ValueInfo.Size = New System.Drawing.Size(307, 20)
        Me.lbl_ValueInfo.TabIndex = 64
        Me.lbl_ValueInfo.Text = "The values in the table are in percentages."
        '
        'dgv_CCEC
        '
        Me.dgv_CCEC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_CCEC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_CCEC.Location = New System.Drawing.Point(17, 135)
        Me.dgv_CCEC.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dgv_CCEC.Name = "dgv_CCEC"
        Me.dgv_CCEC.RowHeadersWidth = 62
        Me.dgv_CCEC.Size = New System.Drawing.Size(1511, 486)
        Me.dgv_CCEC.TabIndex = 57
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(-367, 652)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(307, 20)
        Me.Label1.TabIndex = 56
        Me.Label1.Text = "The values in the table are in percentages."
        '
        'CCEC_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1547, 655)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.lbl_FileInformations)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lbl_ValueInfo)
        Me.Controls.Add(Me.dgv_CCEC)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "CCEC_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ceiling Cavity Exitance Coefficient"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.dgv_CCEC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCaption As System.Windows.Forms.Panel
    Friend WithEvents minimizePanel As System.Windows.Forms.Panel
    Friend WithEvents closePanel As System.Windows.Forms.Panel
    Public WithEvents lbl_Title As System.Windows.Forms.Label
    Public WithEvents lbl_FileInformations As System.Windows.Forms.Label
    Public WithEvents FILEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tsmi_clipboard_export As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tsmi_csv_export As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tsmi_txt_export As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents tsmi_close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Public WithEvents tsmi_Refresh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents lbl_ValueInfo As System.Windows.Forms.Label
    Public WithEvents dgv_CCEC As System.Windows.Forms.DataGridView
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
