<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LampManager_FORM_LDT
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
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_ConversionFactor = New System.Windows.Forms.Label()
        Me.nud_ConversionFactor = New System.Windows.Forms.NumericUpDown()
        Me.cbx_AbsolutePhotometry = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Save_BTN = New System.Windows.Forms.Button()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.pnlCaption.SuspendLayout()
        CType(Me.nud_ConversionFactor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCaption
        '
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(600, 51)
        Me.pnlCaption.TabIndex = 17
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.minimizePanel.Location = New System.Drawing.Point(471, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 15
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(18, 11)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(175, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "LAMP MANAGER"
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.closePanel.Location = New System.Drawing.Point(540, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 13
        '
        'lbl_ConversionFactor
        '
        Me.lbl_ConversionFactor.AutoSize = True
        Me.lbl_ConversionFactor.Location = New System.Drawing.Point(26, 72)
        Me.lbl_ConversionFactor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_ConversionFactor.Name = "lbl_ConversionFactor"
        Me.lbl_ConversionFactor.Size = New System.Drawing.Size(137, 20)
        Me.lbl_ConversionFactor.TabIndex = 1
        Me.lbl_ConversionFactor.Text = "Conversion factor"
        '
        'nud_ConversionFactor
        '
        Me.nud_ConversionFactor.DecimalPlaces = 3
        Me.nud_ConversionFactor.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.nud_ConversionFactor.Location = New System.Drawing.Point(200, 68)
        Me.nud_ConversionFactor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_ConversionFactor.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nud_ConversionFactor.Name = "nud_ConversionFactor"
        Me.nud_ConversionFactor.Size = New System.Drawing.Size(150, 26)
        Me.nud_ConversionFactor.TabIndex = 2
        Me.nud_ConversionFactor.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbx_AbsolutePhotometry
        '
        Me.cbx_AbsolutePhotometry.AutoSize = True
        Me.cbx_AbsolutePhotometry.Location = New System.Drawing.Point(380, 70)
        Me.cbx_AbsolutePhotometry.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbx_AbsolutePhotometry.Name = "cbx_AbsolutePhotometry"
        Me.cbx_AbsolutePhotometry.Size = New System.Drawing.Size(185, 24)
        Me.cbx_AbsolutePhotometry.TabIndex = 3
        Me.cbx_AbsolutePhotometry.Text = "Absolute photometry"
        Me.cbx_AbsolutePhotometry.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Location = New System.Drawing.Point(17, 110)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(568, 250)
        Me.TabControl1.TabIndex = 4
        '
        'Save_BTN
        '
        Me.Save_BTN.Location = New System.Drawing.Point(473, 369)
        Me.Save_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Save_BTN.Name = "Save_BTN"
        Me.Save_BTN.Size = New System.Drawing.Size(112, 35)
        Me.Save_BTN.TabIndex = 5
        Me.Save_BTN.Text = "Save"
        Me.Save_BTN.UseVisualStyleBackColor = True
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.Location = New System.Drawing.Point(18, 369)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(440, 35)
        Me.InformationLabel.TabIndex = 28
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LampManager_FORM_LDT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 421)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.Save_BTN)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cbx_AbsolutePhotometry)
        Me.Controls.Add(Me.nud_ConversionFactor)
        Me.Controls.Add(Me.lbl_ConversionFactor)
        Me.Controls.Add(Me.pnlCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "LampManager_FORM_LDT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lamp Manager"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        CType(Me.nud_ConversionFactor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCaption As System.Windows.Forms.Panel
    Friend WithEvents minimizePanel As System.Windows.Forms.Panel
    Friend WithEvents closePanel As System.Windows.Forms.Panel
    Public WithEvents lbl_Title As System.Windows.Forms.Label
    Public WithEvents lbl_ConversionFactor As System.Windows.Forms.Label
    Public WithEvents nud_ConversionFactor As System.Windows.Forms.NumericUpDown
    Public WithEvents cbx_AbsolutePhotometry As System.Windows.Forms.CheckBox
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents Save_BTN As System.Windows.Forms.Button
    Public WithEvents InformationLabel As System.Windows.Forms.Label
End Class
