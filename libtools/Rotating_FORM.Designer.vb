<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rotating_FORM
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
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.grp_Properties = New System.Windows.Forms.GroupBox()
        Me.lbl_RotationAngle = New System.Windows.Forms.Label()
        Me.nud_RotationAngle = New System.Windows.Forms.NumericUpDown()
        Me.lbl_PropertiesInfo = New System.Windows.Forms.Label()
        Me.cbx_FileSelector = New System.Windows.Forms.ComboBox()
        Me.lbl_FileSelector = New System.Windows.Forms.Label()
        Me.pnlCaption.SuspendLayout()
        Me.grp_Properties.SuspendLayout()
        CType(Me.nud_RotationAngle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(534, 288)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.TabIndex = 56
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(10, 288)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(407, 35)
        Me.InformationLabel.TabIndex = 55
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Apply
        '
        Me.btn_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Apply.Location = New System.Drawing.Point(425, 288)
        Me.btn_Apply.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(100, 35)
        Me.btn_Apply.TabIndex = 54
        Me.btn_Apply.Text = "Apply"
        Me.btn_Apply.UseVisualStyleBackColor = True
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
        Me.pnlCaption.Size = New System.Drawing.Size(651, 51)
        Me.pnlCaption.TabIndex = 53
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(502, 0)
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
        Me.lbl_Title.Location = New System.Drawing.Point(15, 10)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(176, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "ROTATING TOOL"
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(572, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 17
        '
        'grp_Properties
        '
        Me.grp_Properties.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Properties.Controls.Add(Me.lbl_RotationAngle)
        Me.grp_Properties.Controls.Add(Me.nud_RotationAngle)
        Me.grp_Properties.Controls.Add(Me.lbl_PropertiesInfo)
        Me.grp_Properties.Location = New System.Drawing.Point(12, 121)
        Me.grp_Properties.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grp_Properties.Name = "grp_Properties"
        Me.grp_Properties.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grp_Properties.Size = New System.Drawing.Size(620, 118)
        Me.grp_Properties.TabIndex = 64
        Me.grp_Properties.TabStop = False
        Me.grp_Properties.Text = "Properties"
        '
        'lbl_RotationAngle
        '
        Me.lbl_RotationAngle.AutoSize = True
        Me.lbl_RotationAngle.Location = New System.Drawing.Point(18, 76)
        Me.lbl_RotationAngle.Name = "lbl_RotationAngle"
        Me.lbl_RotationAngle.Size = New System.Drawing.Size(143, 20)
        Me.lbl_RotationAngle.TabIndex = 61
        Me.lbl_RotationAngle.Text = "Add rotation angle:"
        '
        'nud_RotationAngle
        '
        Me.nud_RotationAngle.DecimalPlaces = 1
        Me.nud_RotationAngle.Location = New System.Drawing.Point(459, 70)
        Me.nud_RotationAngle.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.nud_RotationAngle.Maximum = New Decimal(New Integer() {180, 0, 0, 0})
        Me.nud_RotationAngle.Minimum = New Decimal(New Integer() {180, 0, 0, -2147483648})
        Me.nud_RotationAngle.Name = "nud_RotationAngle"
        Me.nud_RotationAngle.Size = New System.Drawing.Size(135, 26)
        Me.nud_RotationAngle.TabIndex = 60
        '
        'lbl_PropertiesInfo
        '
        Me.lbl_PropertiesInfo.AutoSize = True
        Me.lbl_PropertiesInfo.Location = New System.Drawing.Point(18, 36)
        Me.lbl_PropertiesInfo.Name = "lbl_PropertiesInfo"
        Me.lbl_PropertiesInfo.Size = New System.Drawing.Size(356, 20)
        Me.lbl_PropertiesInfo.TabIndex = 59
        Me.lbl_PropertiesInfo.Text = "During rotation, the axis of rotation is the Z-plane."
        '
        'cbx_FileSelector
        '
        Me.cbx_FileSelector.FormattingEnabled = True
        Me.cbx_FileSelector.Location = New System.Drawing.Point(123, 69)
        Me.cbx_FileSelector.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbx_FileSelector.Name = "cbx_FileSelector"
        Me.cbx_FileSelector.Size = New System.Drawing.Size(509, 28)
        Me.cbx_FileSelector.TabIndex = 89
        '
        'lbl_FileSelector
        '
        Me.lbl_FileSelector.AutoSize = True
        Me.lbl_FileSelector.Location = New System.Drawing.Point(16, 73)
        Me.lbl_FileSelector.Name = "lbl_FileSelector"
        Me.lbl_FileSelector.Size = New System.Drawing.Size(98, 20)
        Me.lbl_FileSelector.TabIndex = 88
        Me.lbl_FileSelector.Text = "File selector:"
        '
        'Rotating_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 336)
        Me.Controls.Add(Me.cbx_FileSelector)
        Me.Controls.Add(Me.lbl_FileSelector)
        Me.Controls.Add(Me.grp_Properties)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.pnlCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Rotating_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rotating_FORM"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.grp_Properties.ResumeLayout(False)
        Me.grp_Properties.PerformLayout()
        CType(Me.nud_RotationAngle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents btn_Close As Button
    Public WithEvents InformationLabel As Label
    Public WithEvents btn_Apply As Button
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Public WithEvents lbl_Title As Label
    Friend WithEvents closePanel As Panel
    Public WithEvents grp_Properties As GroupBox
    Public WithEvents lbl_PropertiesInfo As Label
    Public WithEvents lbl_RotationAngle As Label
    Public WithEvents nud_RotationAngle As NumericUpDown
    Public WithEvents cbx_FileSelector As ComboBox
    Public WithEvents lbl_FileSelector As Label
End Class
