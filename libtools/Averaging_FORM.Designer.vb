<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Averaging_FORM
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
        Me.components = New System.ComponentModel.Container()
        Me.lbl_AveragingMethodSelector = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cbx_AveragingMethodSelector = New System.Windows.Forms.ComboBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.grp_Properties = New System.Windows.Forms.GroupBox()
        Me.cbx_FileSelector = New System.Windows.Forms.ComboBox()
        Me.lbl_FileSelector = New System.Windows.Forms.Label()
        Me.pnlCaption.SuspendLayout()
        Me.grp_Properties.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_AveragingMethodSelector
        '
        Me.lbl_AveragingMethodSelector.AutoSize = True
        Me.lbl_AveragingMethodSelector.Location = New System.Drawing.Point(15, 42)
        Me.lbl_AveragingMethodSelector.Name = "lbl_AveragingMethodSelector"
        Me.lbl_AveragingMethodSelector.Size = New System.Drawing.Size(217, 20)
        Me.lbl_AveragingMethodSelector.TabIndex = 61
        Me.lbl_AveragingMethodSelector.Text = "lbl_AveragingMethodSelector"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'cbx_AveragingMethodSelector
        '
        Me.cbx_AveragingMethodSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_AveragingMethodSelector.FormattingEnabled = True
        Me.cbx_AveragingMethodSelector.Location = New System.Drawing.Point(363, 41)
        Me.cbx_AveragingMethodSelector.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.cbx_AveragingMethodSelector.Name = "cbx_AveragingMethodSelector"
        Me.cbx_AveragingMethodSelector.Size = New System.Drawing.Size(238, 28)
        Me.cbx_AveragingMethodSelector.TabIndex = 60
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(537, 252)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.TabIndex = 73
        Me.btn_Close.Text = "btn_Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(15, 252)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(404, 35)
        Me.InformationLabel.TabIndex = 72
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Apply
        '
        Me.btn_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Apply.Location = New System.Drawing.Point(428, 252)
        Me.btn_Apply.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(100, 35)
        Me.btn_Apply.TabIndex = 71
        Me.btn_Apply.Text = "btn_Apply"
        Me.btn_Apply.UseVisualStyleBackColor = True
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(514, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 19
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(15, 12)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(188, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "AVERAGING TOOL"
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(584, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 17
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
        Me.pnlCaption.Size = New System.Drawing.Size(656, 51)
        Me.pnlCaption.TabIndex = 70
        '
        'grp_Properties
        '
        Me.grp_Properties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Properties.Controls.Add(Me.cbx_AveragingMethodSelector)
        Me.grp_Properties.Controls.Add(Me.lbl_AveragingMethodSelector)
        Me.grp_Properties.Location = New System.Drawing.Point(17, 108)
        Me.grp_Properties.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.grp_Properties.Name = "grp_Properties"
        Me.grp_Properties.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.grp_Properties.Size = New System.Drawing.Size(618, 99)
        Me.grp_Properties.TabIndex = 75
        Me.grp_Properties.TabStop = False
        Me.grp_Properties.Text = "grp_Properties"
        '
        'cbx_FileSelector
        '
        Me.cbx_FileSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_FileSelector.FormattingEnabled = True
        Me.cbx_FileSelector.Location = New System.Drawing.Point(136, 61)
        Me.cbx_FileSelector.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbx_FileSelector.Name = "cbx_FileSelector"
        Me.cbx_FileSelector.Size = New System.Drawing.Size(499, 28)
        Me.cbx_FileSelector.TabIndex = 78
        '
        'lbl_FileSelector
        '
        Me.lbl_FileSelector.AutoSize = True
        Me.lbl_FileSelector.Location = New System.Drawing.Point(20, 65)
        Me.lbl_FileSelector.Name = "lbl_FileSelector"
        Me.lbl_FileSelector.Size = New System.Drawing.Size(117, 20)
        Me.lbl_FileSelector.TabIndex = 77
        Me.lbl_FileSelector.Text = "lbl_FileSelector"
        '
        'Averaging_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(656, 301)
        Me.Controls.Add(Me.cbx_FileSelector)
        Me.Controls.Add(Me.lbl_FileSelector)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.grp_Properties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Averaging_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Averaging_FORM"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.grp_Properties.ResumeLayout(False)
        Me.grp_Properties.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents lbl_AveragingMethodSelector As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Public WithEvents cbx_AveragingMethodSelector As ComboBox
    Public WithEvents btn_Close As Button
    Public WithEvents InformationLabel As Label
    Public WithEvents btn_Apply As Button
    Friend WithEvents minimizePanel As Panel
    Public WithEvents lbl_Title As Label
    Friend WithEvents closePanel As Panel
    Friend WithEvents pnlCaption As Panel
    Public WithEvents grp_Properties As GroupBox
    Public WithEvents cbx_FileSelector As ComboBox
    Public WithEvents lbl_FileSelector As Label
End Class
