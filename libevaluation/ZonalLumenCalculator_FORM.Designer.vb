<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ZonalLumenCalculator_FORM
    Inherits System.Windows.Forms.Form

    'Form-Überschreibungen bereinigen nach Löschordner.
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
        Me.cmbHStartPoint = New System.Windows.Forms.ComboBox()
        Me.cmbHEndPoint = New System.Windows.Forms.ComboBox()
        Me.cmbVStartPoint = New System.Windows.Forms.ComboBox()
        Me.cmbVEndPoint = New System.Windows.Forms.ComboBox()
        Me.lblHStartPoint = New System.Windows.Forms.Label()
        Me.lblHEndPoint = New System.Windows.Forms.Label()
        Me.lblVStartPoint = New System.Windows.Forms.Label()
        Me.lblVEndPoint = New System.Windows.Forms.Label()
        Me.btnCalculate = New System.Windows.Forms.Button()
        Me.lblCalculatedZonalLumen = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grpProperties = New System.Windows.Forms.GroupBox()
        Me.cbxInverseCalc = New System.Windows.Forms.CheckBox()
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
        'cmbHStartPoint
        '
        Me.cmbHStartPoint.FormattingEnabled = True
        Me.cmbHStartPoint.Location = New System.Drawing.Point(240, 35)
        Me.cmbHStartPoint.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbHStartPoint.Name = "cmbHStartPoint"
        Me.cmbHStartPoint.Size = New System.Drawing.Size(180, 28)
        Me.cmbHStartPoint.TabIndex = 0
        '
        'cmbHEndPoint
        '
        Me.cmbHEndPoint.FormattingEnabled = True
        Me.cmbHEndPoint.Location = New System.Drawing.Point(240, 78)
        Me.cmbHEndPoint.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbHEndPoint.Name = "cmbHEndPoint"
        Me.cmbHEndPoint.Size = New System.Drawing.Size(180, 28)
        Me.cmbHEndPoint.TabIndex = 1
        '
        'cmbVStartPoint
        '
        Me.cmbVStartPoint.FormattingEnabled = True
        Me.cmbVStartPoint.Location = New System.Drawing.Point(240, 119)
        Me.cmbVStartPoint.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbVStartPoint.Name = "cmbVStartPoint"
        Me.cmbVStartPoint.Size = New System.Drawing.Size(180, 28)
        Me.cmbVStartPoint.TabIndex = 2
        '
        'cmbVEndPoint
        '
        Me.cmbVEndPoint.FormattingEnabled = True
        Me.cmbVEndPoint.Location = New System.Drawing.Point(240, 160)
        Me.cmbVEndPoint.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbVEndPoint.Name = "cmbVEndPoint"
        Me.cmbVEndPoint.Size = New System.Drawing.Size(180, 28)
        Me.cmbVEndPoint.TabIndex = 3
        '
        'lblHStartPoint
        '
        Me.lblHStartPoint.AutoSize = True
        Me.lblHStartPoint.Location = New System.Drawing.Point(9, 39)
        Me.lblHStartPoint.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHStartPoint.Name = "lblHStartPoint"
        Me.lblHStartPoint.Size = New System.Drawing.Size(107, 20)
        Me.lblHStartPoint.TabIndex = 4
        Me.lblHStartPoint.Text = "lblHStartPoint"
        '
        'lblHEndPoint
        '
        Me.lblHEndPoint.AutoSize = True
        Me.lblHEndPoint.Location = New System.Drawing.Point(9, 81)
        Me.lblHEndPoint.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHEndPoint.Name = "lblHEndPoint"
        Me.lblHEndPoint.Size = New System.Drawing.Size(100, 20)
        Me.lblHEndPoint.TabIndex = 5
        Me.lblHEndPoint.Text = "lblVEndPoint"
        '
        'lblVStartPoint
        '
        Me.lblVStartPoint.AutoSize = True
        Me.lblVStartPoint.Location = New System.Drawing.Point(9, 122)
        Me.lblVStartPoint.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVStartPoint.Name = "lblVStartPoint"
        Me.lblVStartPoint.Size = New System.Drawing.Size(106, 20)
        Me.lblVStartPoint.TabIndex = 6
        Me.lblVStartPoint.Text = "lblVStartPoint"
        '
        'lblVEndPoint
        '
        Me.lblVEndPoint.AutoSize = True
        Me.lblVEndPoint.Location = New System.Drawing.Point(9, 165)
        Me.lblVEndPoint.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblVEndPoint.Name = "lblVEndPoint"
        Me.lblVEndPoint.Size = New System.Drawing.Size(100, 20)
        Me.lblVEndPoint.TabIndex = 7
        Me.lblVEndPoint.Text = "lblVEndPoint"
        '
        'btnCalculate
        '
        Me.btnCalculate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalculate.Location = New System.Drawing.Point(591, 408)
        Me.btnCalculate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(112, 34)
        Me.btnCalculate.TabIndex = 8
        Me.btnCalculate.Text = "btnCalculate"
        Me.btnCalculate.UseVisualStyleBackColor = True
        '
        'lblCalculatedZonalLumen
        '
        Me.lblCalculatedZonalLumen.AutoSize = True
        Me.lblCalculatedZonalLumen.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblCalculatedZonalLumen.Location = New System.Drawing.Point(75, 94)
        Me.lblCalculatedZonalLumen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCalculatedZonalLumen.Name = "lblCalculatedZonalLumen"
        Me.lblCalculatedZonalLumen.Size = New System.Drawing.Size(566, 55)
        Me.lblCalculatedZonalLumen.TabIndex = 15
        Me.lblCalculatedZonalLumen.Text = "lblCalculatedZonalLumen"
        Me.lblCalculatedZonalLumen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(711, 408)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 35)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grpProperties
        '
        Me.grpProperties.Controls.Add(Me.cbxInverseCalc)
        Me.grpProperties.Controls.Add(Me.cmbVStartPoint)
        Me.grpProperties.Controls.Add(Me.cmbHStartPoint)
        Me.grpProperties.Controls.Add(Me.cmbHEndPoint)
        Me.grpProperties.Controls.Add(Me.cmbVEndPoint)
        Me.grpProperties.Controls.Add(Me.lblHStartPoint)
        Me.grpProperties.Controls.Add(Me.lblHEndPoint)
        Me.grpProperties.Controls.Add(Me.lblVEndPoint)
        Me.grpProperties.Controls.Add(Me.lblVStartPoint)
        Me.grpProperties.Location = New System.Drawing.Point(14, 118)
        Me.grpProperties.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpProperties.Name = "grpProperties"
        Me.grpProperties.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpProperties.Size = New System.Drawing.Size(449, 280)
        Me.grpProperties.TabIndex = 17
        Me.grpProperties.TabStop = False
        Me.grpProperties.Text = "grpProperties"
        '
        'cbxInverseCalc
        '
        Me.cbxInverseCalc.AutoSize = True
        Me.cbxInverseCalc.Location = New System.Drawing.Point(14, 225)
        Me.cbxInverseCalc.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxInverseCalc.Name = "cbxInverseCalc"
        Me.cbxInverseCalc.Size = New System.Drawing.Size(143, 24)
        Me.cbxInverseCalc.TabIndex = 8
        Me.cbxInverseCalc.Text = "cbcInverseCalc"
        Me.cbxInverseCalc.UseVisualStyleBackColor = True
        '
        'grpResult
        '
        Me.grpResult.Controls.Add(Me.lblCalculatedZonalLumen)
        Me.grpResult.Location = New System.Drawing.Point(471, 119)
        Me.grpResult.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpResult.Name = "grpResult"
        Me.grpResult.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grpResult.Size = New System.Drawing.Size(351, 280)
        Me.grpResult.TabIndex = 18
        Me.grpResult.TabStop = False
        Me.grpResult.Text = "grpResult"
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Controls.Add(Me.lblTitle)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(838, 51)
        Me.pnlCaption.TabIndex = 16
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(692, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 26
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(763, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 25
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(16, 11)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(76, 28)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "lblTitle"
        '
        'cbxFileSelector
        '
        Me.cbxFileSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxFileSelector.FormattingEnabled = True
        Me.cbxFileSelector.Location = New System.Drawing.Point(156, 69)
        Me.cbxFileSelector.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxFileSelector.Name = "cbxFileSelector"
        Me.cbxFileSelector.Size = New System.Drawing.Size(669, 28)
        Me.cbxFileSelector.TabIndex = 70
        '
        'lblFileSelector
        '
        Me.lblFileSelector.AutoSize = True
        Me.lblFileSelector.Location = New System.Drawing.Point(22, 72)
        Me.lblFileSelector.Name = "lblFileSelector"
        Me.lblFileSelector.Size = New System.Drawing.Size(108, 20)
        Me.lblFileSelector.TabIndex = 69
        Me.lblFileSelector.Text = "lblFileSelector"
        '
        'ZonalLumenCalculator_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(838, 456)
        Me.Controls.Add(Me.cbxFileSelector)
        Me.Controls.Add(Me.lblFileSelector)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.grpResult)
        Me.Controls.Add(Me.grpProperties)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCalculate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ZonalLumenCalculator_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zonal Lumen Calculator"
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
    Public WithEvents cmbHStartPoint As ComboBox
    Public WithEvents cmbHEndPoint As ComboBox
    Public WithEvents cmbVStartPoint As ComboBox
    Public WithEvents lblCalculatedZonalLumen As Label
    Public WithEvents cmbVEndPoint As ComboBox
    Public WithEvents btnClose As Button
    Public WithEvents cbxInverseCalc As CheckBox
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents cbxFileSelector As ComboBox
    Public WithEvents lblFileSelector As Label
    Public WithEvents grpResult As GroupBox
    Public WithEvents grpProperties As GroupBox
    Public WithEvents lblHStartPoint As Label
    Public WithEvents lblHEndPoint As Label
    Public WithEvents lblVStartPoint As Label
    Public WithEvents lblVEndPoint As Label
    Public WithEvents lblTitle As Label

End Class
