<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Split_FORM
    Inherits System.Windows.Forms.Form

    'Die Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.components = New System.ComponentModel.Container()
        Me.lbl_DownlightFileSelector = New System.Windows.Forms.Label()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmi_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Close = New System.Windows.Forms.ToolStripMenuItem()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.cbx_DownlightFileSelector = New System.Windows.Forms.ComboBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.grp_Properties = New System.Windows.Forms.GroupBox()
        Me.cbx_UplightFileSelector = New System.Windows.Forms.ComboBox()
        Me.lbl_UplightFileSelector = New System.Windows.Forms.Label()
        Me.lbl_baseLineSelector = New System.Windows.Forms.Label()
        Me.cbx_baseLineSelector = New System.Windows.Forms.ComboBox()
        Me.lbl_outputFileFormatSelector = New System.Windows.Forms.Label()
        Me.cbx_outputFileFormatSelector = New System.Windows.Forms.ComboBox()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlCaption.SuspendLayout()
        Me.grp_Properties.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_DownlightFileSelector
        '
        Me.lbl_DownlightFileSelector.AutoSize = True
        Me.lbl_DownlightFileSelector.Location = New System.Drawing.Point(9, 49)
        Me.lbl_DownlightFileSelector.Name = "lbl_DownlightFileSelector"
        Me.lbl_DownlightFileSelector.Size = New System.Drawing.Size(187, 20)
        Me.lbl_DownlightFileSelector.TabIndex = 63
        Me.lbl_DownlightFileSelector.Text = "lbl_DownlightFileSelector"
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(14, 12)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(85, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "lbl_Title"
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(1328, 0)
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
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_File})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 54)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(3, 1, 0, 1)
        Me.MenuStrip1.Size = New System.Drawing.Size(1401, 39)
        Me.MenuStrip1.TabIndex = 92
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmi_File
        '
        Me.tsmi_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Close})
        Me.tsmi_File.Name = "tsmi_File"
        Me.tsmi_File.Size = New System.Drawing.Size(95, 37)
        Me.tsmi_File.Text = "tsmi_File"
        '
        'tsmi_Close
        '
        Me.tsmi_Close.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsmi_Close.Name = "tsmi_Close"
        Me.tsmi_Close.Size = New System.Drawing.Size(198, 34)
        Me.tsmi_Close.Text = "tsmi_Close"
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(1260, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 19
        '
        'cbx_DownlightFileSelector
        '
        Me.cbx_DownlightFileSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_DownlightFileSelector.FormattingEnabled = True
        Me.cbx_DownlightFileSelector.Location = New System.Drawing.Point(251, 48)
        Me.cbx_DownlightFileSelector.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.cbx_DownlightFileSelector.Name = "cbx_DownlightFileSelector"
        Me.cbx_DownlightFileSelector.Size = New System.Drawing.Size(1098, 28)
        Me.cbx_DownlightFileSelector.TabIndex = 62
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(1287, 651)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.TabIndex = 90
        Me.btn_Close.Text = "btn_Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(12, 651)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(1156, 35)
        Me.InformationLabel.TabIndex = 89
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Apply
        '
        Me.btn_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Apply.Location = New System.Drawing.Point(1176, 651)
        Me.btn_Apply.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(100, 35)
        Me.btn_Apply.TabIndex = 88
        Me.btn_Apply.Text = "btn_Apply"
        Me.btn_Apply.UseVisualStyleBackColor = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1401, 51)
        Me.pnlCaption.TabIndex = 87
        '
        'grp_Properties
        '
        Me.grp_Properties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Properties.Controls.Add(Me.cbx_outputFileFormatSelector)
        Me.grp_Properties.Controls.Add(Me.lbl_outputFileFormatSelector)
        Me.grp_Properties.Controls.Add(Me.cbx_baseLineSelector)
        Me.grp_Properties.Controls.Add(Me.lbl_baseLineSelector)
        Me.grp_Properties.Controls.Add(Me.cbx_DownlightFileSelector)
        Me.grp_Properties.Controls.Add(Me.lbl_DownlightFileSelector)
        Me.grp_Properties.Controls.Add(Me.cbx_UplightFileSelector)
        Me.grp_Properties.Controls.Add(Me.lbl_UplightFileSelector)
        Me.grp_Properties.Location = New System.Drawing.Point(17, 107)
        Me.grp_Properties.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.grp_Properties.Name = "grp_Properties"
        Me.grp_Properties.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.grp_Properties.Size = New System.Drawing.Size(1370, 538)
        Me.grp_Properties.TabIndex = 91
        Me.grp_Properties.TabStop = False
        Me.grp_Properties.Text = "grp_Properties"
        '
        'cbx_UplightFileSelector
        '
        Me.cbx_UplightFileSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_UplightFileSelector.FormattingEnabled = True
        Me.cbx_UplightFileSelector.Location = New System.Drawing.Point(251, 89)
        Me.cbx_UplightFileSelector.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.cbx_UplightFileSelector.Name = "cbx_UplightFileSelector"
        Me.cbx_UplightFileSelector.Size = New System.Drawing.Size(1098, 28)
        Me.cbx_UplightFileSelector.TabIndex = 60
        '
        'lbl_UplightFileSelector
        '
        Me.lbl_UplightFileSelector.AutoSize = True
        Me.lbl_UplightFileSelector.Location = New System.Drawing.Point(9, 91)
        Me.lbl_UplightFileSelector.Name = "lbl_UplightFileSelector"
        Me.lbl_UplightFileSelector.Size = New System.Drawing.Size(167, 20)
        Me.lbl_UplightFileSelector.TabIndex = 61
        Me.lbl_UplightFileSelector.Text = "lbl_UplightFileSelector"
        '
        'lbl_baseLineSelector
        '
        Me.lbl_baseLineSelector.AutoSize = True
        Me.lbl_baseLineSelector.Location = New System.Drawing.Point(9, 141)
        Me.lbl_baseLineSelector.Name = "lbl_baseLineSelector"
        Me.lbl_baseLineSelector.Size = New System.Drawing.Size(166, 20)
        Me.lbl_baseLineSelector.TabIndex = 64
        Me.lbl_baseLineSelector.Text = "cbx_baseLineSelector"
        '
        'cbx_baseLineSelector
        '
        Me.cbx_baseLineSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_baseLineSelector.FormattingEnabled = True
        Me.cbx_baseLineSelector.Location = New System.Drawing.Point(251, 133)
        Me.cbx_baseLineSelector.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.cbx_baseLineSelector.Name = "cbx_baseLineSelector"
        Me.cbx_baseLineSelector.Size = New System.Drawing.Size(1098, 28)
        Me.cbx_baseLineSelector.TabIndex = 65
        '
        'lbl_outputFileFormatSelector
        '
        Me.lbl_outputFileFormatSelector.AutoSize = True
        Me.lbl_outputFileFormatSelector.Location = New System.Drawing.Point(9, 183)
        Me.lbl_outputFileFormatSelector.Name = "lbl_outputFileFormatSelector"
        Me.lbl_outputFileFormatSelector.Size = New System.Drawing.Size(214, 20)
        Me.lbl_outputFileFormatSelector.TabIndex = 66
        Me.lbl_outputFileFormatSelector.Text = "lbl_outputFileFormatSelector"
        '
        'cbx_outputFileFormatSelector
        '
        Me.cbx_outputFileFormatSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_outputFileFormatSelector.FormattingEnabled = True
        Me.cbx_outputFileFormatSelector.Location = New System.Drawing.Point(251, 183)
        Me.cbx_outputFileFormatSelector.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.cbx_outputFileFormatSelector.Name = "cbx_outputFileFormatSelector"
        Me.cbx_outputFileFormatSelector.Size = New System.Drawing.Size(1098, 28)
        Me.cbx_outputFileFormatSelector.TabIndex = 67
        '
        'Split_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1400, 700)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.grp_Properties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Split_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Split_FORM"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.grp_Properties.ResumeLayout(False)
        Me.grp_Properties.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents lbl_DownlightFileSelector As Label
    Public WithEvents lbl_Title As Label
    Friend WithEvents closePanel As Panel
    Friend WithEvents MenuStrip1 As MenuStrip
    Public WithEvents tsmi_File As ToolStripMenuItem
    Public WithEvents tsmi_Close As ToolStripMenuItem
    Friend WithEvents minimizePanel As Panel
    Public WithEvents cbx_DownlightFileSelector As ComboBox
    Public WithEvents btn_Close As Button
    Public WithEvents InformationLabel As Label
    Public WithEvents btn_Apply As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents pnlCaption As Panel
    Public WithEvents grp_Properties As GroupBox
    Public WithEvents cbx_UplightFileSelector As ComboBox
    Public WithEvents lbl_UplightFileSelector As Label
    Public WithEvents cbx_outputFileFormatSelector As ComboBox
    Public WithEvents lbl_outputFileFormatSelector As Label
    Public WithEvents cbx_baseLineSelector As ComboBox
    Public WithEvents lbl_baseLineSelector As Label
End Class
