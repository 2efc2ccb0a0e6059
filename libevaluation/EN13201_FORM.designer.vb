<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EN13201_FORM
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lbl_maxRelInt_at_V70 = New System.Windows.Forms.Label()
        Me.lbl_maxRelInt_at_V80 = New System.Windows.Forms.Label()
        Me.lbl_maxRelInt_at_V90 = New System.Windows.Forms.Label()
        Me.lbl_maxInt_above_V90 = New System.Windows.Forms.Label()
        Me.lbl_maxInt_above_V95 = New System.Windows.Forms.Label()
        Me.dgv_data_IntClass = New System.Windows.Forms.DataGridView()
        Me.dgv_header_IntClass = New System.Windows.Forms.DataGridView()
        Me.lbl_glare_index = New System.Windows.Forms.Label()
        Me.lbl_maxInt_at_V85 = New System.Windows.Forms.Label()
        Me.lbl_LumIntClassNote = New System.Windows.Forms.Label()
        Me.dgv_GlareClass = New System.Windows.Forms.DataGridView()
        Me.lbl_glareClass = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnl_Separator = New System.Windows.Forms.Panel()
        Me.lbl_intClass = New System.Windows.Forms.Label()
        Me.grp_LumIntClassTitle = New System.Windows.Forms.GroupBox()
        Me.grp_GlareClassTitle = New System.Windows.Forms.GroupBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FILEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_close = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_FileInformations = New System.Windows.Forms.Label()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.lbl_CalculationBasedOn = New System.Windows.Forms.Label()
        CType(Me.dgv_data_IntClass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_header_IntClass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_GlareClass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.grp_LumIntClassTitle.SuspendLayout()
        Me.grp_GlareClassTitle.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlCaption.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_maxRelInt_at_V70
        '
        Me.lbl_maxRelInt_at_V70.AutoSize = True
        Me.lbl_maxRelInt_at_V70.Location = New System.Drawing.Point(8, 9)
        Me.lbl_maxRelInt_at_V70.Name = "lbl_maxRelInt_at_V70"
        Me.lbl_maxRelInt_at_V70.Size = New System.Drawing.Size(196, 20)
        Me.lbl_maxRelInt_at_V70.TabIndex = 0
        Me.lbl_maxRelInt_at_V70.Text = "Maximum intensity at 70° ="
        '
        'lbl_maxRelInt_at_V80
        '
        Me.lbl_maxRelInt_at_V80.AutoSize = True
        Me.lbl_maxRelInt_at_V80.Location = New System.Drawing.Point(8, 45)
        Me.lbl_maxRelInt_at_V80.Name = "lbl_maxRelInt_at_V80"
        Me.lbl_maxRelInt_at_V80.Size = New System.Drawing.Size(196, 20)
        Me.lbl_maxRelInt_at_V80.TabIndex = 1
        Me.lbl_maxRelInt_at_V80.Text = "Maximum intensity at 80° ="
        '
        'lbl_maxRelInt_at_V90
        '
        Me.lbl_maxRelInt_at_V90.AutoSize = True
        Me.lbl_maxRelInt_at_V90.Location = New System.Drawing.Point(8, 80)
        Me.lbl_maxRelInt_at_V90.Name = "lbl_maxRelInt_at_V90"
        Me.lbl_maxRelInt_at_V90.Size = New System.Drawing.Size(196, 20)
        Me.lbl_maxRelInt_at_V90.TabIndex = 2
        Me.lbl_maxRelInt_at_V90.Text = "Maximum intensity at 90° ="
        '
        'lbl_maxInt_above_V90
        '
        Me.lbl_maxInt_above_V90.AutoSize = True
        Me.lbl_maxInt_above_V90.Location = New System.Drawing.Point(8, 115)
        Me.lbl_maxInt_above_V90.Name = "lbl_maxInt_above_V90"
        Me.lbl_maxInt_above_V90.Size = New System.Drawing.Size(225, 20)
        Me.lbl_maxInt_above_V90.TabIndex = 3
        Me.lbl_maxInt_above_V90.Text = "Maximum intensity above 90° ="
        '
        'lbl_maxInt_above_V95
        '
        Me.lbl_maxInt_above_V95.AutoSize = True
        Me.lbl_maxInt_above_V95.Location = New System.Drawing.Point(8, 154)
        Me.lbl_maxInt_above_V95.Name = "lbl_maxInt_above_V95"
        Me.lbl_maxInt_above_V95.Size = New System.Drawing.Size(225, 20)
        Me.lbl_maxInt_above_V95.TabIndex = 4
        Me.lbl_maxInt_above_V95.Text = "Maximum intensity above 95° ="
        '
        'dgv_data_IntClass
        '
        Me.dgv_data_IntClass.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_data_IntClass.Location = New System.Drawing.Point(14, 128)
        Me.dgv_data_IntClass.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.dgv_data_IntClass.Name = "dgv_data_IntClass"
        Me.dgv_data_IntClass.RowHeadersWidth = 51
        Me.dgv_data_IntClass.RowTemplate.Height = 24
        Me.dgv_data_IntClass.Size = New System.Drawing.Size(820, 294)
        Me.dgv_data_IntClass.TabIndex = 5
        '
        'dgv_header_IntClass
        '
        Me.dgv_header_IntClass.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_header_IntClass.Location = New System.Drawing.Point(14, 31)
        Me.dgv_header_IntClass.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.dgv_header_IntClass.Name = "dgv_header_IntClass"
        Me.dgv_header_IntClass.RowHeadersWidth = 51
        Me.dgv_header_IntClass.RowTemplate.Height = 24
        Me.dgv_header_IntClass.Size = New System.Drawing.Size(820, 97)
        Me.dgv_header_IntClass.TabIndex = 14
        '
        'lbl_glare_index
        '
        Me.lbl_glare_index.AutoSize = True
        Me.lbl_glare_index.Location = New System.Drawing.Point(16, 183)
        Me.lbl_glare_index.Name = "lbl_glare_index"
        Me.lbl_glare_index.Size = New System.Drawing.Size(102, 20)
        Me.lbl_glare_index.TabIndex = 13
        Me.lbl_glare_index.Text = "Glare index= "
        '
        'lbl_maxInt_at_V85
        '
        Me.lbl_maxInt_at_V85.AutoSize = True
        Me.lbl_maxInt_at_V85.Location = New System.Drawing.Point(15, 154)
        Me.lbl_maxInt_at_V85.Name = "lbl_maxInt_at_V85"
        Me.lbl_maxInt_at_V85.Size = New System.Drawing.Size(290, 20)
        Me.lbl_maxInt_at_V85.TabIndex = 12
        Me.lbl_maxInt_at_V85.Text = "Maximum luminous intensity below 85°= "
        '
        'lbl_LumIntClassNote
        '
        Me.lbl_LumIntClassNote.AutoSize = True
        Me.lbl_LumIntClassNote.Location = New System.Drawing.Point(16, 440)
        Me.lbl_LumIntClassNote.Name = "lbl_LumIntClassNote"
        Me.lbl_LumIntClassNote.Size = New System.Drawing.Size(338, 20)
        Me.lbl_LumIntClassNote.TabIndex = 11
        Me.lbl_LumIntClassNote.Text = "Note: Luminous intensity up to 1 cd/klm is zero."
        '
        'dgv_GlareClass
        '
        Me.dgv_GlareClass.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_GlareClass.Location = New System.Drawing.Point(16, 32)
        Me.dgv_GlareClass.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.dgv_GlareClass.Name = "dgv_GlareClass"
        Me.dgv_GlareClass.RowHeadersWidth = 62
        Me.dgv_GlareClass.RowTemplate.Height = 28
        Me.dgv_GlareClass.Size = New System.Drawing.Size(1164, 100)
        Me.dgv_GlareClass.TabIndex = 8
        '
        'lbl_glareClass
        '
        Me.lbl_glareClass.AutoSize = True
        Me.lbl_glareClass.Location = New System.Drawing.Point(16, 214)
        Me.lbl_glareClass.Name = "lbl_glareClass"
        Me.lbl_glareClass.Size = New System.Drawing.Size(126, 20)
        Me.lbl_glareClass.TabIndex = 7
        Me.lbl_glareClass.Text = "Glare class = xxx"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.pnl_Separator)
        Me.Panel2.Controls.Add(Me.lbl_maxRelInt_at_V70)
        Me.Panel2.Controls.Add(Me.lbl_maxInt_above_V95)
        Me.Panel2.Controls.Add(Me.lbl_intClass)
        Me.Panel2.Controls.Add(Me.lbl_maxRelInt_at_V80)
        Me.Panel2.Controls.Add(Me.lbl_maxInt_above_V90)
        Me.Panel2.Controls.Add(Me.lbl_maxRelInt_at_V90)
        Me.Panel2.Location = New System.Drawing.Point(837, 28)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(484, 440)
        Me.Panel2.TabIndex = 7
        '
        'pnl_Separator
        '
        Me.pnl_Separator.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.pnl_Separator.Location = New System.Drawing.Point(12, 192)
        Me.pnl_Separator.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnl_Separator.Name = "pnl_Separator"
        Me.pnl_Separator.Size = New System.Drawing.Size(280, 2)
        Me.pnl_Separator.TabIndex = 8
        '
        'lbl_intClass
        '
        Me.lbl_intClass.AutoSize = True
        Me.lbl_intClass.Location = New System.Drawing.Point(8, 209)
        Me.lbl_intClass.Name = "lbl_intClass"
        Me.lbl_intClass.Size = New System.Drawing.Size(201, 20)
        Me.lbl_intClass.TabIndex = 6
        Me.lbl_intClass.Text = "Luminous intensity class  = "
        '
        'grp_LumIntClassTitle
        '
        Me.grp_LumIntClassTitle.Controls.Add(Me.dgv_header_IntClass)
        Me.grp_LumIntClassTitle.Controls.Add(Me.dgv_data_IntClass)
        Me.grp_LumIntClassTitle.Controls.Add(Me.lbl_LumIntClassNote)
        Me.grp_LumIntClassTitle.Controls.Add(Me.Panel2)
        Me.grp_LumIntClassTitle.Location = New System.Drawing.Point(10, 138)
        Me.grp_LumIntClassTitle.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.grp_LumIntClassTitle.Name = "grp_LumIntClassTitle"
        Me.grp_LumIntClassTitle.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.grp_LumIntClassTitle.Size = New System.Drawing.Size(1328, 475)
        Me.grp_LumIntClassTitle.TabIndex = 15
        Me.grp_LumIntClassTitle.TabStop = False
        Me.grp_LumIntClassTitle.Text = "GroupBox1"
        '
        'grp_GlareClassTitle
        '
        Me.grp_GlareClassTitle.Controls.Add(Me.dgv_GlareClass)
        Me.grp_GlareClassTitle.Controls.Add(Me.lbl_glare_index)
        Me.grp_GlareClassTitle.Controls.Add(Me.lbl_maxInt_at_V85)
        Me.grp_GlareClassTitle.Controls.Add(Me.lbl_glareClass)
        Me.grp_GlareClassTitle.Location = New System.Drawing.Point(10, 622)
        Me.grp_GlareClassTitle.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.grp_GlareClassTitle.Name = "grp_GlareClassTitle"
        Me.grp_GlareClassTitle.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.grp_GlareClassTitle.Size = New System.Drawing.Size(1328, 268)
        Me.grp_GlareClassTitle.TabIndex = 14
        Me.grp_GlareClassTitle.TabStop = False
        Me.grp_GlareClassTitle.Text = "GroupBox2"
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
        Me.MenuStrip1.Location = New System.Drawing.Point(2, 54)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1340, 38)
        Me.MenuStrip1.TabIndex = 56
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FILEToolStripMenuItem
        '
        Me.FILEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_close})
        Me.FILEToolStripMenuItem.Name = "FILEToolStripMenuItem"
        Me.FILEToolStripMenuItem.Size = New System.Drawing.Size(59, 34)
        Me.FILEToolStripMenuItem.Text = "FILE"
        '
        'tsmi_close
        '
        Me.tsmi_close.Name = "tsmi_close"
        Me.tsmi_close.Size = New System.Drawing.Size(157, 34)
        Me.tsmi_close.Text = "Close"
        '
        'tsmi_Refresh
        '
        Me.tsmi_Refresh.Name = "tsmi_Refresh"
        Me.tsmi_Refresh.Size = New System.Drawing.Size(100, 34)
        Me.tsmi_Refresh.Text = "REFRESH"
        '
        'lbl_FileInformations
        '
        Me.lbl_FileInformations.AutoSize = True
        Me.lbl_FileInformations.Location = New System.Drawing.Point(12, 106)
        Me.lbl_FileInformations.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_FileInformations.Name = "lbl_FileInformations"
        Me.lbl_FileInformations.Size = New System.Drawing.Size(130, 20)
        Me.lbl_FileInformations.TabIndex = 55
        Me.lbl_FileInformations.Text = "Filename: xyz.xyz"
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
        Me.pnlCaption.Size = New System.Drawing.Size(1350, 51)
        Me.pnlCaption.TabIndex = 54
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(1206, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 26
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(1276, 0)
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
        Me.lbl_Title.Size = New System.Drawing.Size(99, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "EN13201"
        '
        'lbl_CalculationBasedOn
        '
        Me.lbl_CalculationBasedOn.AutoSize = True
        Me.lbl_CalculationBasedOn.Location = New System.Drawing.Point(16, 902)
        Me.lbl_CalculationBasedOn.Name = "lbl_CalculationBasedOn"
        Me.lbl_CalculationBasedOn.Size = New System.Drawing.Size(368, 20)
        Me.lbl_CalculationBasedOn.TabIndex = 14
        Me.lbl_CalculationBasedOn.Text = "All calculation based on En 13201-2:2015 Annex 1."
        '
        'EN13201_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 934)
        Me.Controls.Add(Me.lbl_CalculationBasedOn)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lbl_FileInformations)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.grp_GlareClassTitle)
        Me.Controls.Add(Me.grp_LumIntClassTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "EN13201_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EN13201"
        CType(Me.dgv_data_IntClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_header_IntClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_GlareClass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grp_LumIntClassTitle.ResumeLayout(False)
        Me.grp_LumIntClassTitle.PerformLayout()
        Me.grp_GlareClassTitle.ResumeLayout(False)
        Me.grp_GlareClassTitle.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lbl_maxRelInt_at_V70 As Label
    Public WithEvents lbl_maxRelInt_at_V80 As Label
    Public WithEvents lbl_maxRelInt_at_V90 As Label
    Public WithEvents lbl_maxInt_above_V90 As Label
    Public WithEvents lbl_maxInt_above_V95 As Label
    Public WithEvents dgv_data_IntClass As DataGridView
    Public WithEvents lbl_intClass As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents pnl_Separator As Panel
    Public WithEvents lbl_glareClass As Label
    Public WithEvents dgv_GlareClass As DataGridView
    Public WithEvents lbl_LumIntClassNote As Label
    Public WithEvents lbl_maxInt_at_V85 As Label
    Public WithEvents lbl_glare_index As Label
    Public WithEvents dgv_header_IntClass As DataGridView
    Public WithEvents grp_LumIntClassTitle As GroupBox
    Public WithEvents grp_GlareClassTitle As GroupBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Public WithEvents FILEToolStripMenuItem As ToolStripMenuItem
    Public WithEvents tsmi_close As ToolStripMenuItem
    Public WithEvents tsmi_Refresh As ToolStripMenuItem
    Public WithEvents lbl_FileInformations As Label
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents lbl_Title As Label
    Public WithEvents lbl_CalculationBasedOn As Label
End Class
