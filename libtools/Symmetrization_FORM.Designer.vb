<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Symmetrization_FORM
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.cbx_symmetryPlaneSelector = New System.Windows.Forms.ComboBox()
        Me.lbl_SymmetryPlaneSelector = New System.Windows.Forms.Label()
        Me.grp_Properties = New System.Windows.Forms.GroupBox()
        Me.cbx_symmetryMethodSelector = New System.Windows.Forms.ComboBox()
        Me.lbl_SymmetryMethodSelector = New System.Windows.Forms.Label()
        Me.lbl_FileSelector = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cbx_FileSelector = New System.Windows.Forms.ComboBox()
        Me.pnlCaption.SuspendLayout()
        Me.grp_Properties.SuspendLayout()
        Me.SuspendLayout()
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
        Me.pnlCaption.Size = New System.Drawing.Size(723, 51)
        Me.pnlCaption.TabIndex = 62
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(582, 0)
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
        Me.lbl_Title.Size = New System.Drawing.Size(252, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "SYMMETRIZATION TOOL"
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(651, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 17
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(604, 288)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.TabIndex = 65
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(20, 288)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(466, 35)
        Me.InformationLabel.TabIndex = 64
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Apply
        '
        Me.btn_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Apply.Location = New System.Drawing.Point(495, 288)
        Me.btn_Apply.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(100, 35)
        Me.btn_Apply.TabIndex = 63
        Me.btn_Apply.Text = "Apply"
        Me.btn_Apply.UseVisualStyleBackColor = True
        '
        'cbx_symmetryPlaneSelector
        '
        Me.cbx_symmetryPlaneSelector.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_symmetryPlaneSelector.FormattingEnabled = True
        Me.cbx_symmetryPlaneSelector.Location = New System.Drawing.Point(365, 35)
        Me.cbx_symmetryPlaneSelector.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbx_symmetryPlaneSelector.Name = "cbx_symmetryPlaneSelector"
        Me.cbx_symmetryPlaneSelector.Size = New System.Drawing.Size(318, 28)
        Me.cbx_symmetryPlaneSelector.TabIndex = 57
        '
        'lbl_SymmetryPlaneSelector
        '
        Me.lbl_SymmetryPlaneSelector.AutoSize = True
        Me.lbl_SymmetryPlaneSelector.Location = New System.Drawing.Point(18, 40)
        Me.lbl_SymmetryPlaneSelector.Name = "lbl_SymmetryPlaneSelector"
        Me.lbl_SymmetryPlaneSelector.Size = New System.Drawing.Size(202, 20)
        Me.lbl_SymmetryPlaneSelector.TabIndex = 59
        Me.lbl_SymmetryPlaneSelector.Text = "lbl_SymmetryPlaneSelector"
        '
        'grp_Properties
        '
        Me.grp_Properties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Properties.Controls.Add(Me.cbx_symmetryMethodSelector)
        Me.grp_Properties.Controls.Add(Me.lbl_SymmetryMethodSelector)
        Me.grp_Properties.Controls.Add(Me.cbx_symmetryPlaneSelector)
        Me.grp_Properties.Controls.Add(Me.lbl_SymmetryPlaneSelector)
        Me.grp_Properties.Location = New System.Drawing.Point(14, 112)
        Me.grp_Properties.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grp_Properties.Name = "grp_Properties"
        Me.grp_Properties.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grp_Properties.Size = New System.Drawing.Size(697, 138)
        Me.grp_Properties.TabIndex = 68
        Me.grp_Properties.TabStop = False
        Me.grp_Properties.Text = "grp_Properties"
        '
        'cbx_symmetryMethodSelector
        '
        Me.cbx_symmetryMethodSelector.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_symmetryMethodSelector.FormattingEnabled = True
        Me.cbx_symmetryMethodSelector.Location = New System.Drawing.Point(365, 80)
        Me.cbx_symmetryMethodSelector.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cbx_symmetryMethodSelector.Name = "cbx_symmetryMethodSelector"
        Me.cbx_symmetryMethodSelector.Size = New System.Drawing.Size(318, 28)
        Me.cbx_symmetryMethodSelector.TabIndex = 60
        '
        'lbl_SymmetryMethodSelector
        '
        Me.lbl_SymmetryMethodSelector.AutoSize = True
        Me.lbl_SymmetryMethodSelector.Location = New System.Drawing.Point(18, 85)
        Me.lbl_SymmetryMethodSelector.Name = "lbl_SymmetryMethodSelector"
        Me.lbl_SymmetryMethodSelector.Size = New System.Drawing.Size(216, 20)
        Me.lbl_SymmetryMethodSelector.TabIndex = 61
        Me.lbl_SymmetryMethodSelector.Text = "lbl_SymmetryMethodSelector"
        '
        'lbl_FileSelector
        '
        Me.lbl_FileSelector.AutoSize = True
        Me.lbl_FileSelector.Location = New System.Drawing.Point(16, 69)
        Me.lbl_FileSelector.Name = "lbl_FileSelector"
        Me.lbl_FileSelector.Size = New System.Drawing.Size(117, 20)
        Me.lbl_FileSelector.TabIndex = 67
        Me.lbl_FileSelector.Text = "lbl_FileSelector"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'cbx_FileSelector
        '
        Me.cbx_FileSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_FileSelector.FormattingEnabled = True
        Me.cbx_FileSelector.Location = New System.Drawing.Point(182, 64)
        Me.cbx_FileSelector.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbx_FileSelector.Name = "cbx_FileSelector"
        Me.cbx_FileSelector.Size = New System.Drawing.Size(529, 28)
        Me.cbx_FileSelector.TabIndex = 79
        '
        'Symmetrization_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(723, 337)
        Me.Controls.Add(Me.cbx_FileSelector)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.grp_Properties)
        Me.Controls.Add(Me.lbl_FileSelector)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Symmetrization_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Symmetrization_FORM"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.grp_Properties.ResumeLayout(False)
        Me.grp_Properties.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Public WithEvents lbl_Title As Label
    Friend WithEvents closePanel As Panel
    Public WithEvents btn_Close As Button
    Public WithEvents InformationLabel As Label
    Public WithEvents btn_Apply As Button
    Public WithEvents cbx_symmetryPlaneSelector As ComboBox
    Public WithEvents grp_Properties As GroupBox
    Public WithEvents lbl_FileSelector As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Public WithEvents cbx_symmetryMethodSelector As ComboBox
    Public WithEvents lbl_SymmetryMethodSelector As Label
    Public WithEvents lbl_SymmetryPlaneSelector As Label
    Public WithEvents cbx_FileSelector As ComboBox
End Class
