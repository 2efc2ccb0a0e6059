<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Comparation_FORM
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
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FILEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToClipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToCSVFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToTXTFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.VIEWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.Comparation_btn_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.Comparation_DGV = New System.Windows.Forms.DataGridView()
        Me.pnlCaption.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.Comparation_DGV, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1180, 41)
        Me.pnlCaption.TabIndex = 0
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.minimizePanel.Location = New System.Drawing.Point(1021, 0)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(53, 41)
        Me.minimizePanel.TabIndex = 1
        '
        'maximazePanel
        '
        Me.maximazePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.maximazePanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.maximazePanel.Location = New System.Drawing.Point(1074, 0)
        Me.maximazePanel.Name = "maximazePanel"
        Me.maximazePanel.Size = New System.Drawing.Size(53, 41)
        Me.maximazePanel.TabIndex = 2
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.closePanel.Location = New System.Drawing.Point(1127, 0)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(53, 41)
        Me.closePanel.TabIndex = 3
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(17, 12)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(145, 21)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "COMPARATION"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FILEToolStripMenuItem, Me.VIEWToolStripMenuItem, Me.Comparation_btn_Refresh})
        Me.MenuStrip1.Location = New System.Drawing.Point(1, 43)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1178, 30)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FILEToolStripMenuItem
        '
        Me.FILEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToolStripMenuItem})
        Me.FILEToolStripMenuItem.Name = "FILEToolStripMenuItem"
        Me.FILEToolStripMenuItem.Size = New System.Drawing.Size(49, 26)
        Me.FILEToolStripMenuItem.Text = "FILE"
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToClipboard, Me.ExportToCSVFile, Me.ExportToTXTFile})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(135, 26)
        Me.ExportToolStripMenuItem.Text = "Export"
        '
        'ExportToClipboard
        '
        Me.ExportToClipboard.Name = "ExportToClipboard"
        Me.ExportToClipboard.Size = New System.Drawing.Size(178, 26)
        Me.ExportToClipboard.Text = "To Clipboard"
        '
        'ExportToCSVFile
        '
        Me.ExportToCSVFile.Name = "ExportToCSVFile"
        Me.ExportToCSVFile.Size = New System.Drawing.Size(178, 26)
        Me.ExportToCSVFile.Text = "To *.CSV file"
        '
        'ExportToTXTFile
        '
        Me.ExportToTXTFile.Name = "ExportToTXTFile"
        Me.ExportToTXTFile.Size = New System.Drawing.Size(178, 26)
        Me.ExportToTXTFile.Text = "To *.TXT file"
        '
        'VIEWToolStripMenuItem
        '
        Me.VIEWToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Properties})
        Me.VIEWToolStripMenuItem.Name = "VIEWToolStripMenuItem"
        Me.VIEWToolStripMenuItem.Size = New System.Drawing.Size(58, 26)
        Me.VIEWToolStripMenuItem.Text = "VIEW"
        '
        'Properties
        '
        Me.Properties.Name = "Properties"
        Me.Properties.Size = New System.Drawing.Size(178, 26)
        Me.Properties.Text = "Properties"
        '
        'Comparation_btn_Refresh
        '
        Me.Comparation_btn_Refresh.Name = "Comparation_btn_Refresh"
        Me.Comparation_btn_Refresh.Size = New System.Drawing.Size(83, 26)
        Me.Comparation_btn_Refresh.Text = "REFRESH"
        '
        'Comparation_DGV
        '
        Me.Comparation_DGV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Comparation_DGV.Location = New System.Drawing.Point(16, 85)
        Me.Comparation_DGV.Name = "Comparation_DGV"
        Me.Comparation_DGV.Size = New System.Drawing.Size(1148, 720)
        Me.Comparation_DGV.TabIndex = 2
        '
        'Comparation_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1180, 820)
        Me.Controls.Add(Me.Comparation_DGV)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.pnlCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Comparation_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Comparation"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.Comparation_DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlCaption As System.Windows.Forms.Panel
    Friend WithEvents minimizePanel As System.Windows.Forms.Panel
    Friend WithEvents maximazePanel As System.Windows.Forms.Panel
    Friend WithEvents closePanel As System.Windows.Forms.Panel
    Public WithEvents lbl_Title As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FILEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ExportToClipboard As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ExportToCSVFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ExportToTXTFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VIEWToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Properties As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Comparation_btn_Refresh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Comparation_DGV As System.Windows.Forms.DataGridView
End Class
