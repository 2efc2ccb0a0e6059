<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UGR_FORM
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
        Me.dgv_UGR = New System.Windows.Forms.DataGridView()
        Me.lbl_maxUGR = New System.Windows.Forms.Label()
        Me.lbl_avgUGR = New System.Windows.Forms.Label()
        Me.lbl_FileInformations = New System.Windows.Forms.Label()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmi_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Export = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_toClipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_toCSV = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_toTXT = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Close = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_View = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_CorrectedUGRTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_UncorrectedUGRTable = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmi_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_std_SHR = New System.Windows.Forms.Label()
        Me.lbl_std_scaling = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_std_mountingHeight = New System.Windows.Forms.Label()
        Me.cbx_std_parameters = New System.Windows.Forms.ComboBox()
        Me.btn_std_reCalculate = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbl_user_SHR = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nud_user_scaling = New System.Windows.Forms.NumericUpDown()
        Me.nud_user_mountingHeight = New System.Windows.Forms.NumericUpDown()
        Me.btn_user_reCalculate = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl_calculation_basedOn = New System.Windows.Forms.Label()
        CType(Me.dgv_UGR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCaption.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nud_user_scaling, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_user_mountingHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv_UGR
        '
        Me.dgv_UGR.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgv_UGR.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_UGR.Location = New System.Drawing.Point(12, 106)
        Me.dgv_UGR.Name = "dgv_UGR"
        Me.dgv_UGR.AllowUserToAddRows = False
        Me.dgv_UGR.RowHeadersWidth = 51
        Me.dgv_UGR.RowTemplate.Height = 24
        Me.dgv_UGR.Size = New System.Drawing.Size(986, 691)
        Me.dgv_UGR.TabIndex = 0
        '
        'lbl_maxUGR
        '
        Me.lbl_maxUGR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_maxUGR.AutoSize = True
        Me.lbl_maxUGR.Location = New System.Drawing.Point(1016, 617)
        Me.lbl_maxUGR.Name = "lbl_maxUGR"
        Me.lbl_maxUGR.Size = New System.Drawing.Size(127, 16)
        Me.lbl_maxUGR.TabIndex = 1
        Me.lbl_maxUGR.Text = "Maximum UGR: 19.3"
        '
        'lbl_avgUGR
        '
        Me.lbl_avgUGR.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_avgUGR.AutoSize = True
        Me.lbl_avgUGR.Location = New System.Drawing.Point(1016, 645)
        Me.lbl_avgUGR.Name = "lbl_avgUGR"
        Me.lbl_avgUGR.Size = New System.Drawing.Size(122, 16)
        Me.lbl_avgUGR.TabIndex = 2
        Me.lbl_avgUGR.Text = "Average UGR: 19.3"
        '
        'lbl_FileInformations
        '
        Me.lbl_FileInformations.AutoSize = True
        Me.lbl_FileInformations.Location = New System.Drawing.Point(16, 76)
        Me.lbl_FileInformations.Name = "lbl_FileInformations"
        Me.lbl_FileInformations.Size = New System.Drawing.Size(109, 16)
        Me.lbl_FileInformations.TabIndex = 3
        Me.lbl_FileInformations.Text = "Filename: xyz.ies"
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
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1353, 41)
        Me.pnlCaption.TabIndex = 14
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(1227, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(53, 41)
        Me.minimizePanel.TabIndex = 9
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(1289, 0)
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
        Me.lbl_Title.Location = New System.Drawing.Point(16, 11)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(248, 21)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "UNIFIED GLARE RATING (UGR)"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_File, Me.tsmi_View, Me.tsmi_Refresh})
        Me.MenuStrip1.Location = New System.Drawing.Point(1, 41)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1349, 30)
        Me.MenuStrip1.TabIndex = 15
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmi_File
        '
        Me.tsmi_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Export, Me.tsmi_Close})
        Me.tsmi_File.Name = "tsmi_File"
        Me.tsmi_File.Size = New System.Drawing.Size(49, 26)
        Me.tsmi_File.Text = "FILE"
        '
        'tsmi_Export
        '
        Me.tsmi_Export.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_toClipboard, Me.tsmi_toCSV, Me.tsmi_toTXT})
        Me.tsmi_Export.Name = "tsmi_Export"
        Me.tsmi_Export.Size = New System.Drawing.Size(135, 26)
        Me.tsmi_Export.Text = "Export"
        '
        'tsmi_toClipboard
        '
        Me.tsmi_toClipboard.Name = "tsmi_toClipboard"
        Me.tsmi_toClipboard.Size = New System.Drawing.Size(178, 26)
        Me.tsmi_toClipboard.Text = "To Clipboard"
        '
        'tsmi_toCSV
        '
        Me.tsmi_toCSV.Name = "tsmi_toCSV"
        Me.tsmi_toCSV.Size = New System.Drawing.Size(178, 26)
        Me.tsmi_toCSV.Text = "To *.CSV file"
        '
        'tsmi_toTXT
        '
        Me.tsmi_toTXT.Name = "tsmi_toTXT"
        Me.tsmi_toTXT.Size = New System.Drawing.Size(178, 26)
        Me.tsmi_toTXT.Text = "To *.TXT file"
        '
        'tsmi_Close
        '
        Me.tsmi_Close.Name = "tsmi_Close"
        Me.tsmi_Close.Size = New System.Drawing.Size(135, 26)
        Me.tsmi_Close.Text = "Close"
        '
        'tsmi_View
        '
        Me.tsmi_View.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_CorrectedUGRTable, Me.tsmi_UncorrectedUGRTable, Me.ToolStripSeparator1, Me.tsmi_Properties})
        Me.tsmi_View.Name = "tsmi_View"
        Me.tsmi_View.Size = New System.Drawing.Size(58, 26)
        Me.tsmi_View.Text = "VIEW"
        '
        'tsmi_CorrectedUGRTable
        '
        Me.tsmi_CorrectedUGRTable.Checked = True
        Me.tsmi_CorrectedUGRTable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmi_CorrectedUGRTable.Name = "tsmi_CorrectedUGRTable"
        Me.tsmi_CorrectedUGRTable.Size = New System.Drawing.Size(337, 26)
        Me.tsmi_CorrectedUGRTable.Text = "Corrected UGR table"
        '
        'tsmi_UncorrectedUGRTable
        '
        Me.tsmi_UncorrectedUGRTable.Name = "tsmi_UncorrectedUGRTable"
        Me.tsmi_UncorrectedUGRTable.Size = New System.Drawing.Size(337, 26)
        Me.tsmi_UncorrectedUGRTable.Text = "Uncorrected (normalized to 1000 lm)"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(334, 6)
        '
        'tsmi_Properties
        '
        Me.tsmi_Properties.Name = "tsmi_Properties"
        Me.tsmi_Properties.Size = New System.Drawing.Size(337, 26)
        Me.tsmi_Properties.Text = "Properties"
        '
        'tsmi_Refresh
        '
        Me.tsmi_Refresh.Name = "tsmi_Refresh"
        Me.tsmi_Refresh.Size = New System.Drawing.Size(83, 26)
        Me.tsmi_Refresh.Text = "REFRESH"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lbl_std_SHR)
        Me.GroupBox1.Controls.Add(Me.lbl_std_scaling)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lbl_std_mountingHeight)
        Me.GroupBox1.Controls.Add(Me.cbx_std_parameters)
        Me.GroupBox1.Controls.Add(Me.btn_std_reCalculate)
        Me.GroupBox1.Location = New System.Drawing.Point(1004, 106)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox1.Size = New System.Drawing.Size(340, 224)
        Me.GroupBox1.TabIndex = 62
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Standard calculation"
        '
        'lbl_std_SHR
        '
        Me.lbl_std_SHR.AutoSize = True
        Me.lbl_std_SHR.Location = New System.Drawing.Point(32, 131)
        Me.lbl_std_SHR.Name = "lbl_std_SHR"
        Me.lbl_std_SHR.Size = New System.Drawing.Size(202, 16)
        Me.lbl_std_SHR.TabIndex = 72
        Me.lbl_std_SHR.Text = "Spacing to height ratio (SHR): 1.0"
        '
        'lbl_std_scaling
        '
        Me.lbl_std_scaling.AutoSize = True
        Me.lbl_std_scaling.Location = New System.Drawing.Point(32, 102)
        Me.lbl_std_scaling.Name = "lbl_std_scaling"
        Me.lbl_std_scaling.Size = New System.Drawing.Size(219, 16)
        Me.lbl_std_scaling.TabIndex = 71
        Me.lbl_std_scaling.Text = "Spacing between luminaires: 0.50 m"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 16)
        Me.Label4.TabIndex = 69
        Me.Label4.Text = "Calculation according to"
        '
        'lbl_std_mountingHeight
        '
        Me.lbl_std_mountingHeight.AutoSize = True
        Me.lbl_std_mountingHeight.Location = New System.Drawing.Point(32, 72)
        Me.lbl_std_mountingHeight.Name = "lbl_std_mountingHeight"
        Me.lbl_std_mountingHeight.Size = New System.Drawing.Size(237, 16)
        Me.lbl_std_mountingHeight.TabIndex = 70
        Me.lbl_std_mountingHeight.Text = "Mounting height above eye level: 2.0 m"
        '
        'cbx_std_parameters
        '
        Me.cbx_std_parameters.FormattingEnabled = True
        Me.cbx_std_parameters.Items.AddRange(New Object() {"CIE 117-1995", "CIE 190:2010"})
        Me.cbx_std_parameters.Location = New System.Drawing.Point(175, 29)
        Me.cbx_std_parameters.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbx_std_parameters.Name = "cbx_std_parameters"
        Me.cbx_std_parameters.Size = New System.Drawing.Size(150, 24)
        Me.cbx_std_parameters.TabIndex = 68
        '
        'btn_std_reCalculate
        '
        Me.btn_std_reCalculate.Location = New System.Drawing.Point(215, 186)
        Me.btn_std_reCalculate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_std_reCalculate.Name = "btn_std_reCalculate"
        Me.btn_std_reCalculate.Size = New System.Drawing.Size(109, 26)
        Me.btn_std_reCalculate.TabIndex = 62
        Me.btn_std_reCalculate.Text = "Recalculate"
        Me.btn_std_reCalculate.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lbl_user_SHR)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.nud_user_scaling)
        Me.GroupBox2.Controls.Add(Me.nud_user_mountingHeight)
        Me.GroupBox2.Controls.Add(Me.btn_user_reCalculate)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(1004, 334)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupBox2.Size = New System.Drawing.Size(340, 242)
        Me.GroupBox2.TabIndex = 70
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "User-defined calculation"
        '
        'lbl_user_SHR
        '
        Me.lbl_user_SHR.AutoSize = True
        Me.lbl_user_SHR.Location = New System.Drawing.Point(31, 173)
        Me.lbl_user_SHR.Name = "lbl_user_SHR"
        Me.lbl_user_SHR.Size = New System.Drawing.Size(202, 16)
        Me.lbl_user_SHR.TabIndex = 73
        Me.lbl_user_SHR.Text = "Spacing to height ratio (SHR): 1.0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(175, 16)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "Spacing between luminaires"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(200, 16)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Mounting height above eye level"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(303, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 16)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "m"
        '
        'nud_user_scaling
        '
        Me.nud_user_scaling.DecimalPlaces = 3
        Me.nud_user_scaling.Location = New System.Drawing.Point(159, 128)
        Me.nud_user_scaling.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.nud_user_scaling.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.nud_user_scaling.Name = "nud_user_scaling"
        Me.nud_user_scaling.Size = New System.Drawing.Size(134, 22)
        Me.nud_user_scaling.TabIndex = 64
        Me.nud_user_scaling.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'nud_user_mountingHeight
        '
        Me.nud_user_mountingHeight.DecimalPlaces = 3
        Me.nud_user_mountingHeight.Location = New System.Drawing.Point(159, 62)
        Me.nud_user_mountingHeight.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.nud_user_mountingHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.nud_user_mountingHeight.Name = "nud_user_mountingHeight"
        Me.nud_user_mountingHeight.Size = New System.Drawing.Size(134, 22)
        Me.nud_user_mountingHeight.TabIndex = 63
        Me.nud_user_mountingHeight.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'btn_user_reCalculate
        '
        Me.btn_user_reCalculate.Location = New System.Drawing.Point(214, 206)
        Me.btn_user_reCalculate.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btn_user_reCalculate.Name = "btn_user_reCalculate"
        Me.btn_user_reCalculate.Size = New System.Drawing.Size(109, 26)
        Me.btn_user_reCalculate.TabIndex = 62
        Me.btn_user_reCalculate.Text = "Recalculate"
        Me.btn_user_reCalculate.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(303, 67)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(18, 16)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "m"
        '
        'lbl_calculation_basedOn
        '
        Me.lbl_calculation_basedOn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_calculation_basedOn.AutoSize = True
        Me.lbl_calculation_basedOn.Location = New System.Drawing.Point(1015, 588)
        Me.lbl_calculation_basedOn.Name = "lbl_calculation_basedOn"
        Me.lbl_calculation_basedOn.Size = New System.Drawing.Size(301, 16)
        Me.lbl_calculation_basedOn.TabIndex = 71
        Me.lbl_calculation_basedOn.Text = "Calculation is based on CIE 117-1995 parameters."
        '
        'UGR_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1354, 836)
        Me.Controls.Add(Me.lbl_calculation_basedOn)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lbl_FileInformations)
        Me.Controls.Add(Me.lbl_avgUGR)
        Me.Controls.Add(Me.lbl_maxUGR)
        Me.Controls.Add(Me.dgv_UGR)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "UGR_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unified Glare Rating"
        CType(Me.dgv_UGR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nud_user_scaling, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_user_mountingHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Public WithEvents dgv_UGR As DataGridView
    Public WithEvents lbl_maxUGR As Label
    Public WithEvents lbl_avgUGR As Label
    Public WithEvents lbl_FileInformations As Label
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents closePanel As Panel
    Friend WithEvents MenuStrip1 As MenuStrip
    Public WithEvents tsmi_toClipboard As ToolStripMenuItem
    Public WithEvents tsmi_toCSV As ToolStripMenuItem
    Public WithEvents tsmi_toTXT As ToolStripMenuItem
    Public WithEvents tsmi_CorrectedUGRTable As ToolStripMenuItem
    Public WithEvents tsmi_UncorrectedUGRTable As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Public WithEvents tsmi_Properties As ToolStripMenuItem
    Public WithEvents tsmi_Refresh As ToolStripMenuItem
    Public WithEvents lbl_Title As Label
    Public WithEvents tsmi_File As ToolStripMenuItem
    Public WithEvents tsmi_View As ToolStripMenuItem
    Public WithEvents tsmi_Export As ToolStripMenuItem
    Public WithEvents tsmi_Close As ToolStripMenuItem
    Friend WithEvents GroupBox1 As GroupBox
    Public WithEvents Label4 As Label
    Public WithEvents cbx_std_parameters As ComboBox
    Public WithEvents btn_std_reCalculate As Button
    Public WithEvents lbl_std_SHR As Label
    Public WithEvents lbl_std_scaling As Label
    Public WithEvents lbl_std_mountingHeight As Label
    Friend WithEvents GroupBox2 As GroupBox
    Public WithEvents lbl_user_SHR As Label
    Public WithEvents Label6 As Label
    Public WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Public WithEvents nud_user_scaling As NumericUpDown
    Public WithEvents nud_user_mountingHeight As NumericUpDown
    Public WithEvents btn_user_reCalculate As Button
    Friend WithEvents Label9 As Label
    Public WithEvents lbl_calculation_basedOn As Label
End Class
