<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ConeLumenCalculator_Form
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
        Me.lblConeAngle = New System.Windows.Forms.Label()
        Me.ConeAngle = New System.Windows.Forms.ComboBox()
        Me.btnCalculate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.grpProperties = New System.Windows.Forms.GroupBox()
        Me.cbxInverseCalculation = New System.Windows.Forms.CheckBox()
        Me.grpResult = New System.Windows.Forms.GroupBox()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.cbxFileSelector = New System.Windows.Forms.ComboBox()
        Me.lblFileSelector = New System.Windows.Forms.Label()
        Me.grpProperties.SuspendLayout()
        Me.grpResult.SuspendLayout()
        Me.pnlCaption.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblConeAngle
        '
        Me.lblConeAngle.AutoSize = True
        Me.lblConeAngle.Location = New System.Drawing.Point(21, 34)
        Me.lblConeAngle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblConeAngle.Name = "lblConeAngle"
        Me.lblConeAngle.Size = New System.Drawing.Size(77, 16)
        Me.lblConeAngle.TabIndex = 15
        Me.lblConeAngle.Text = "Cone Angle"
        '
        'ConeAngle
        '
        Me.ConeAngle.FormattingEnabled = True
        Me.ConeAngle.Location = New System.Drawing.Point(120, 31)
        Me.ConeAngle.Margin = New System.Windows.Forms.Padding(4)
        Me.ConeAngle.Name = "ConeAngle"
        Me.ConeAngle.Size = New System.Drawing.Size(148, 24)
        Me.ConeAngle.TabIndex = 16
        '
        'btnCalculate
        '
        Me.btnCalculate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalculate.Location = New System.Drawing.Point(400, 263)
        Me.btnCalculate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(100, 28)
        Me.btnCalculate.TabIndex = 17
        Me.btnCalculate.Text = "Calculate"
        Me.btnCalculate.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(508, 263)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblResult
        '
        Me.lblResult.AutoSize = True
        Me.lblResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblResult.Location = New System.Drawing.Point(51, 64)
        Me.lblResult.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(178, 46)
        Me.lblResult.TabIndex = 19
        Me.lblResult.Text = "RESULT"
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpProperties
        '
        Me.grpProperties.Controls.Add(Me.cbxInverseCalculation)
        Me.grpProperties.Controls.Add(Me.ConeAngle)
        Me.grpProperties.Controls.Add(Me.lblConeAngle)
        Me.grpProperties.Location = New System.Drawing.Point(13, 83)
        Me.grpProperties.Margin = New System.Windows.Forms.Padding(4)
        Me.grpProperties.Name = "grpProperties"
        Me.grpProperties.Padding = New System.Windows.Forms.Padding(4)
        Me.grpProperties.Size = New System.Drawing.Size(291, 171)
        Me.grpProperties.TabIndex = 21
        Me.grpProperties.TabStop = False
        Me.grpProperties.Text = "Options"
        '
        'cbxInverseCalculation
        '
        Me.cbxInverseCalculation.AutoSize = True
        Me.cbxInverseCalculation.Location = New System.Drawing.Point(25, 64)
        Me.cbxInverseCalculation.Margin = New System.Windows.Forms.Padding(4)
        Me.cbxInverseCalculation.Name = "cbxInverseCalculation"
        Me.cbxInverseCalculation.Size = New System.Drawing.Size(140, 20)
        Me.cbxInverseCalculation.TabIndex = 23
        Me.cbxInverseCalculation.Text = "Inverse calculation"
        Me.cbxInverseCalculation.UseVisualStyleBackColor = True
        '
        'grpResult
        '
        Me.grpResult.Controls.Add(Me.lblResult)
        Me.grpResult.Location = New System.Drawing.Point(312, 83)
        Me.grpResult.Margin = New System.Windows.Forms.Padding(4)
        Me.grpResult.Name = "grpResult"
        Me.grpResult.Padding = New System.Windows.Forms.Padding(4)
        Me.grpResult.Size = New System.Drawing.Size(291, 171)
        Me.grpResult.TabIndex = 22
        Me.grpResult.TabStop = False
        Me.grpResult.Text = "Result"
        '
        'pnlCaption
        '
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Controls.Add(Me.lblTitle)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(755, 41)
        Me.pnlCaption.TabIndex = 21
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(493, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(53, 41)
        Me.minimizePanel.TabIndex = 24
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(555, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(53, 41)
        Me.closePanel.TabIndex = 23
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(16, 11)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(224, 21)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "CONE LUMEN CALCULATOR"
        '
        'cbxFileSelector
        '
        Me.cbxFileSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxFileSelector.FormattingEnabled = True
        Me.cbxFileSelector.Location = New System.Drawing.Point(112, 51)
        Me.cbxFileSelector.Margin = New System.Windows.Forms.Padding(4)
        Me.cbxFileSelector.Name = "cbxFileSelector"
        Me.cbxFileSelector.Size = New System.Drawing.Size(496, 24)
        Me.cbxFileSelector.TabIndex = 70
        '
        'lblFileSelector
        '
        Me.lblFileSelector.AutoSize = True
        Me.lblFileSelector.Location = New System.Drawing.Point(12, 55)
        Me.lblFileSelector.Name = "lblFileSelector"
        Me.lblFileSelector.Size = New System.Drawing.Size(93, 16)
        Me.lblFileSelector.TabIndex = 69
        Me.lblFileSelector.Text = "lblFileSelector"
        '
        'ConeLumenCalculator_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(620, 298)
        Me.Controls.Add(Me.cbxFileSelector)
        Me.Controls.Add(Me.lblFileSelector)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.grpResult)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.grpProperties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ConeLumenCalculator_Form"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cone Lumen Calculator"
        Me.grpProperties.ResumeLayout(False)
        Me.grpProperties.PerformLayout()
        Me.grpResult.ResumeLayout(False)
        Me.grpResult.PerformLayout()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents btnCalculate As Button
    Public WithEvents btnClose As Button
    Friend WithEvents pnlCaption As Panel
    Public WithEvents lblResult As Label
    Public WithEvents ConeAngle As ComboBox
    Public WithEvents cbxInverseCalculation As CheckBox
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents cbxFileSelector As ComboBox
    Public WithEvents lblFileSelector As Label
    Public WithEvents lblConeAngle As Label
    Public WithEvents grpProperties As GroupBox
    Public WithEvents grpResult As GroupBox
    Public WithEvents lblTitle As Label
End Class
