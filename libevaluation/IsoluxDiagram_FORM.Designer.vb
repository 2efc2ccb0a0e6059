<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IsoluxDiagram_FORM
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
        Me.pbx_IsoluxDiagram = New System.Windows.Forms.PictureBox()
        Me.lblFileSelector = New System.Windows.Forms.Label()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.maximazePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmi_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Export = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ExportDiagram = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Close = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_View = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Mounting = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_AccToUS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_AccToEU = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.cbxFileSelector = New System.Windows.Forms.ComboBox()
        CType(Me.pbx_IsoluxDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCaption.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbx_IsoluxDiagram
        '
        Me.pbx_IsoluxDiagram.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pbx_IsoluxDiagram.Location = New System.Drawing.Point(12, 94)
        Me.pbx_IsoluxDiagram.Margin = New System.Windows.Forms.Padding(2)
        Me.pbx_IsoluxDiagram.Name = "pbx_IsoluxDiagram"
        Me.pbx_IsoluxDiagram.Size = New System.Drawing.Size(600, 600)
        Me.pbx_IsoluxDiagram.TabIndex = 0
        Me.pbx_IsoluxDiagram.TabStop = False
        '
        'lblFileSelector
        '
        Me.lblFileSelector.AutoSize = True
        Me.lblFileSelector.Location = New System.Drawing.Point(18, 72)
        Me.lblFileSelector.Name = "lblFileSelector"
        Me.lblFileSelector.Size = New System.Drawing.Size(72, 13)
        Me.lblFileSelector.TabIndex = 35
        Me.lblFileSelector.Text = "lblFileSelector"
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
        Me.pnlCaption.Size = New System.Drawing.Size(625, 33)
        Me.pnlCaption.TabIndex = 33
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(481, 0)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(40, 33)
        Me.minimizePanel.TabIndex = 9
        '
        'maximazePanel
        '
        Me.maximazePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.maximazePanel.Location = New System.Drawing.Point(527, 0)
        Me.maximazePanel.Name = "maximazePanel"
        Me.maximazePanel.Size = New System.Drawing.Size(40, 33)
        Me.maximazePanel.TabIndex = 8
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(573, 0)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(40, 33)
        Me.closePanel.TabIndex = 7
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(13, 10)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(58, 17)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "lbl_Title"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_File, Me.tsmi_View, Me.tsmi_Mounting, Me.tsmi_Refresh})
        Me.MenuStrip1.Location = New System.Drawing.Point(2, 35)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(623, 30)
        Me.MenuStrip1.TabIndex = 34
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmi_File
        '
        Me.tsmi_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Export, Me.tsmi_Close})
        Me.tsmi_File.Name = "tsmi_File"
        Me.tsmi_File.Size = New System.Drawing.Size(65, 26)
        Me.tsmi_File.Text = "tsmi_File"
        '
        'tsmi_Export
        '
        Me.tsmi_Export.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_ExportDiagram})
        Me.tsmi_Export.Name = "tsmi_Export"
        Me.tsmi_Export.Size = New System.Drawing.Size(136, 22)
        Me.tsmi_Export.Text = "tsmi_Export"
        '
        'tsmi_ExportDiagram
        '
        Me.tsmi_ExportDiagram.Name = "tsmi_ExportDiagram"
        Me.tsmi_ExportDiagram.Size = New System.Drawing.Size(181, 22)
        Me.tsmi_ExportDiagram.Text = "tsmi_ExportDiagram"
        '
        'tsmi_Close
        '
        Me.tsmi_Close.Name = "tsmi_Close"
        Me.tsmi_Close.Size = New System.Drawing.Size(136, 22)
        Me.tsmi_Close.Text = "tsmi_Close"
        '
        'tsmi_View
        '
        Me.tsmi_View.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Properties})
        Me.tsmi_View.Name = "tsmi_View"
        Me.tsmi_View.Size = New System.Drawing.Size(72, 26)
        Me.tsmi_View.Text = "tsmi_View"
        '
        'tsmi_Properties
        '
        Me.tsmi_Properties.Name = "tsmi_Properties"
        Me.tsmi_Properties.Size = New System.Drawing.Size(155, 22)
        Me.tsmi_Properties.Text = "tsmi_Properties"
        '
        'tsmi_Mounting
        '
        Me.tsmi_Mounting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_AccToUS, Me.tsmi_AccToEU})
        Me.tsmi_Mounting.Name = "tsmi_Mounting"
        Me.tsmi_Mounting.Size = New System.Drawing.Size(100, 26)
        Me.tsmi_Mounting.Text = "tsmi_Mounting"
        '
        'tsmi_AccToUS
        '
        Me.tsmi_AccToUS.Name = "tsmi_AccToUS"
        Me.tsmi_AccToUS.Size = New System.Drawing.Size(148, 22)
        Me.tsmi_AccToUS.Text = "tsmi_AccToUS"
        '
        'tsmi_AccToEU
        '
        Me.tsmi_AccToEU.Name = "tsmi_AccToEU"
        Me.tsmi_AccToEU.Size = New System.Drawing.Size(148, 22)
        Me.tsmi_AccToEU.Text = "tsmi_AccToEU"
        '
        'tsmi_Refresh
        '
        Me.tsmi_Refresh.Name = "tsmi_Refresh"
        Me.tsmi_Refresh.Size = New System.Drawing.Size(86, 26)
        Me.tsmi_Refresh.Text = "tsmi_Refresh"
        '
        'cbxFileSelector
        '
        Me.cbxFileSelector.FormattingEnabled = True
        Me.cbxFileSelector.Location = New System.Drawing.Point(120, 69)
        Me.cbxFileSelector.Name = "cbxFileSelector"
        Me.cbxFileSelector.Size = New System.Drawing.Size(325, 21)
        Me.cbxFileSelector.TabIndex = 69
        '
        'IsoluxDiagram_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 714)
        Me.Controls.Add(Me.cbxFileSelector)
        Me.Controls.Add(Me.lblFileSelector)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.pbx_IsoluxDiagram)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "IsoluxDiagram_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IsoluxDiagram_FORM"
        CType(Me.pbx_IsoluxDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents pbx_IsoluxDiagram As PictureBox
    Public WithEvents lblFileSelector As Label
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents maximazePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents lbl_Title As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Public WithEvents tsmi_ExportDiagram As ToolStripMenuItem
    Public WithEvents tsmi_Properties As ToolStripMenuItem
    Public WithEvents tsmi_Refresh As ToolStripMenuItem
    Public WithEvents tsmi_Close As ToolStripMenuItem
    Public WithEvents tsmi_Export As ToolStripMenuItem
    Public WithEvents tsmi_View As ToolStripMenuItem
    Public WithEvents tsmi_File As ToolStripMenuItem
    Public WithEvents tsmi_Mounting As ToolStripMenuItem
    Public WithEvents tsmi_AccToUS As ToolStripMenuItem
    Public WithEvents tsmi_AccToEU As ToolStripMenuItem
    Public WithEvents cbxFileSelector As ComboBox
End Class
