<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LampManager_FORM_IES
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
        Me.CandellaMultiplierLbl = New System.Windows.Forms.Label()
        Me.LumenPerLampLbl = New System.Windows.Forms.Label()
        Me.BallastFactorLbl = New System.Windows.Forms.Label()
        Me.NumberOfLampLbl = New System.Windows.Forms.Label()
        Me.BallastLampFactorLbl = New System.Windows.Forms.Label()
        Me.InputWattsLbl = New System.Windows.Forms.Label()
        Me.Properties_GRP = New System.Windows.Forms.GroupBox()
        Me.RelativePhotometry_CBX = New System.Windows.Forms.CheckBox()
        Me.InputWattsNUD = New System.Windows.Forms.NumericUpDown()
        Me.BallastFactorNUD = New System.Windows.Forms.NumericUpDown()
        Me.CandellaMultiplierNUD = New System.Windows.Forms.NumericUpDown()
        Me.LumenPerLampNUD = New System.Windows.Forms.NumericUpDown()
        Me.NumberOfLampsNUD = New System.Windows.Forms.NumericUpDown()
        Me.BallastLampFactorNUD = New System.Windows.Forms.NumericUpDown()
        Me.ApplyBtn = New System.Windows.Forms.Button()
        Me.CloseBtn = New System.Windows.Forms.Button()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.Properties_GRP.SuspendLayout()
        CType(Me.InputWattsNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BallastFactorNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CandellaMultiplierNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LumenPerLampNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberOfLampsNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BallastLampFactorNUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCaption.SuspendLayout()
        Me.SuspendLayout()
        '
        'CandellaMultiplierLbl
        '
        Me.CandellaMultiplierLbl.AutoSize = True
        Me.CandellaMultiplierLbl.Location = New System.Drawing.Point(26, 126)
        Me.CandellaMultiplierLbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.CandellaMultiplierLbl.Name = "CandellaMultiplierLbl"
        Me.CandellaMultiplierLbl.Size = New System.Drawing.Size(137, 20)
        Me.CandellaMultiplierLbl.TabIndex = 0
        Me.CandellaMultiplierLbl.Text = "Candella Multiplier"
        '
        'LumenPerLampLbl
        '
        Me.LumenPerLampLbl.AutoSize = True
        Me.LumenPerLampLbl.Location = New System.Drawing.Point(26, 86)
        Me.LumenPerLampLbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LumenPerLampLbl.Name = "LumenPerLampLbl"
        Me.LumenPerLampLbl.Size = New System.Drawing.Size(130, 20)
        Me.LumenPerLampLbl.TabIndex = 1
        Me.LumenPerLampLbl.Text = "Lumen Per Lamp"
        '
        'BallastFactorLbl
        '
        Me.BallastFactorLbl.AutoSize = True
        Me.BallastFactorLbl.Location = New System.Drawing.Point(26, 166)
        Me.BallastFactorLbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.BallastFactorLbl.Name = "BallastFactorLbl"
        Me.BallastFactorLbl.Size = New System.Drawing.Size(107, 20)
        Me.BallastFactorLbl.TabIndex = 2
        Me.BallastFactorLbl.Text = "Ballast Factor"
        '
        'NumberOfLampLbl
        '
        Me.NumberOfLampLbl.AutoSize = True
        Me.NumberOfLampLbl.Location = New System.Drawing.Point(26, 46)
        Me.NumberOfLampLbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NumberOfLampLbl.Name = "NumberOfLampLbl"
        Me.NumberOfLampLbl.Size = New System.Drawing.Size(127, 20)
        Me.NumberOfLampLbl.TabIndex = 3
        Me.NumberOfLampLbl.Text = "Number of Lamp"
        '
        'BallastLampFactorLbl
        '
        Me.BallastLampFactorLbl.AutoSize = True
        Me.BallastLampFactorLbl.Location = New System.Drawing.Point(26, 208)
        Me.BallastLampFactorLbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.BallastLampFactorLbl.Name = "BallastLampFactorLbl"
        Me.BallastLampFactorLbl.Size = New System.Drawing.Size(151, 20)
        Me.BallastLampFactorLbl.TabIndex = 4
        Me.BallastLampFactorLbl.Text = "Ballast Lamp Factor"
        '
        'InputWattsLbl
        '
        Me.InputWattsLbl.AutoSize = True
        Me.InputWattsLbl.Location = New System.Drawing.Point(26, 248)
        Me.InputWattsLbl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InputWattsLbl.Name = "InputWattsLbl"
        Me.InputWattsLbl.Size = New System.Drawing.Size(92, 20)
        Me.InputWattsLbl.TabIndex = 5
        Me.InputWattsLbl.Text = "Input Watts"
        '
        'Properties_GRP
        '
        Me.Properties_GRP.BackColor = System.Drawing.SystemColors.Control
        Me.Properties_GRP.Controls.Add(Me.RelativePhotometry_CBX)
        Me.Properties_GRP.Controls.Add(Me.InputWattsNUD)
        Me.Properties_GRP.Controls.Add(Me.BallastFactorNUD)
        Me.Properties_GRP.Controls.Add(Me.CandellaMultiplierNUD)
        Me.Properties_GRP.Controls.Add(Me.LumenPerLampNUD)
        Me.Properties_GRP.Controls.Add(Me.NumberOfLampsNUD)
        Me.Properties_GRP.Controls.Add(Me.BallastLampFactorNUD)
        Me.Properties_GRP.Controls.Add(Me.NumberOfLampLbl)
        Me.Properties_GRP.Controls.Add(Me.InputWattsLbl)
        Me.Properties_GRP.Controls.Add(Me.LumenPerLampLbl)
        Me.Properties_GRP.Controls.Add(Me.BallastLampFactorLbl)
        Me.Properties_GRP.Controls.Add(Me.CandellaMultiplierLbl)
        Me.Properties_GRP.Controls.Add(Me.BallastFactorLbl)
        Me.Properties_GRP.Location = New System.Drawing.Point(17, 59)
        Me.Properties_GRP.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Properties_GRP.Name = "Properties_GRP"
        Me.Properties_GRP.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Properties_GRP.Size = New System.Drawing.Size(568, 301)
        Me.Properties_GRP.TabIndex = 6
        Me.Properties_GRP.TabStop = False
        Me.Properties_GRP.Text = "Properties"
        '
        'RelativePhotometry_CBX
        '
        Me.RelativePhotometry_CBX.AutoSize = True
        Me.RelativePhotometry_CBX.Location = New System.Drawing.Point(315, 85)
        Me.RelativePhotometry_CBX.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RelativePhotometry_CBX.Name = "RelativePhotometry_CBX"
        Me.RelativePhotometry_CBX.Size = New System.Drawing.Size(22, 21)
        Me.RelativePhotometry_CBX.TabIndex = 12
        Me.RelativePhotometry_CBX.UseVisualStyleBackColor = True
        '
        'InputWattsNUD
        '
        Me.InputWattsNUD.DecimalPlaces = 3
        Me.InputWattsNUD.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.InputWattsNUD.Location = New System.Drawing.Point(346, 248)
        Me.InputWattsNUD.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.InputWattsNUD.Maximum = New Decimal(New Integer() {200000000, 0, 0, 0})
        Me.InputWattsNUD.Name = "InputWattsNUD"
        Me.InputWattsNUD.Size = New System.Drawing.Size(180, 26)
        Me.InputWattsNUD.TabIndex = 11
        '
        'BallastFactorNUD
        '
        Me.BallastFactorNUD.DecimalPlaces = 3
        Me.BallastFactorNUD.Location = New System.Drawing.Point(346, 166)
        Me.BallastFactorNUD.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BallastFactorNUD.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.BallastFactorNUD.Name = "BallastFactorNUD"
        Me.BallastFactorNUD.Size = New System.Drawing.Size(180, 26)
        Me.BallastFactorNUD.TabIndex = 10
        '
        'CandellaMultiplierNUD
        '
        Me.CandellaMultiplierNUD.DecimalPlaces = 3
        Me.CandellaMultiplierNUD.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.CandellaMultiplierNUD.Location = New System.Drawing.Point(346, 122)
        Me.CandellaMultiplierNUD.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CandellaMultiplierNUD.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.CandellaMultiplierNUD.Name = "CandellaMultiplierNUD"
        Me.CandellaMultiplierNUD.Size = New System.Drawing.Size(180, 26)
        Me.CandellaMultiplierNUD.TabIndex = 9
        '
        'LumenPerLampNUD
        '
        Me.LumenPerLampNUD.Location = New System.Drawing.Point(346, 81)
        Me.LumenPerLampNUD.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LumenPerLampNUD.Maximum = New Decimal(New Integer() {2000000000, 0, 0, 0})
        Me.LumenPerLampNUD.Name = "LumenPerLampNUD"
        Me.LumenPerLampNUD.Size = New System.Drawing.Size(180, 26)
        Me.LumenPerLampNUD.TabIndex = 8
        Me.LumenPerLampNUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumberOfLampsNUD
        '
        Me.NumberOfLampsNUD.Location = New System.Drawing.Point(346, 35)
        Me.NumberOfLampsNUD.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumberOfLampsNUD.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumberOfLampsNUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumberOfLampsNUD.Name = "NumberOfLampsNUD"
        Me.NumberOfLampsNUD.Size = New System.Drawing.Size(180, 26)
        Me.NumberOfLampsNUD.TabIndex = 7
        Me.NumberOfLampsNUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'BallastLampFactorNUD
        '
        Me.BallastLampFactorNUD.DecimalPlaces = 3
        Me.BallastLampFactorNUD.Location = New System.Drawing.Point(346, 208)
        Me.BallastLampFactorNUD.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BallastLampFactorNUD.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.BallastLampFactorNUD.Name = "BallastLampFactorNUD"
        Me.BallastLampFactorNUD.Size = New System.Drawing.Size(180, 26)
        Me.BallastLampFactorNUD.TabIndex = 6
        '
        'ApplyBtn
        '
        Me.ApplyBtn.Location = New System.Drawing.Point(354, 369)
        Me.ApplyBtn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ApplyBtn.Name = "ApplyBtn"
        Me.ApplyBtn.Size = New System.Drawing.Size(112, 35)
        Me.ApplyBtn.TabIndex = 7
        Me.ApplyBtn.Text = "Save"
        Me.ApplyBtn.UseVisualStyleBackColor = True
        '
        'CloseBtn
        '
        Me.CloseBtn.Location = New System.Drawing.Point(476, 369)
        Me.CloseBtn.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CloseBtn.Name = "CloseBtn"
        Me.CloseBtn.Size = New System.Drawing.Size(112, 35)
        Me.CloseBtn.TabIndex = 8
        Me.CloseBtn.Text = "Close"
        Me.CloseBtn.UseVisualStyleBackColor = True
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
        Me.pnlCaption.Size = New System.Drawing.Size(703, 51)
        Me.pnlCaption.TabIndex = 17
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(459, 0)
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
        Me.closePanel.Location = New System.Drawing.Point(528, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 13
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(18, 369)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(327, 35)
        Me.InformationLabel.TabIndex = 28
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LampManager_FORM_IES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 421)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.ApplyBtn)
        Me.Controls.Add(Me.CloseBtn)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.Properties_GRP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "LampManager_FORM_IES"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lamp Manager"
        Me.Properties_GRP.ResumeLayout(False)
        Me.Properties_GRP.PerformLayout()
        CType(Me.InputWattsNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BallastFactorNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CandellaMultiplierNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LumenPerLampNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberOfLampsNUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BallastLampFactorNUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents ApplyBtn As System.Windows.Forms.Button
    Public WithEvents CloseBtn As System.Windows.Forms.Button
    Public WithEvents NumberOfLampsNUD As System.Windows.Forms.NumericUpDown
    Public WithEvents CandellaMultiplierNUD As System.Windows.Forms.NumericUpDown
    Public WithEvents LumenPerLampNUD As System.Windows.Forms.NumericUpDown
    Public WithEvents BallastLampFactorNUD As System.Windows.Forms.NumericUpDown
    Public WithEvents InputWattsNUD As System.Windows.Forms.NumericUpDown
    Public WithEvents BallastFactorNUD As System.Windows.Forms.NumericUpDown
    Friend WithEvents pnlCaption As System.Windows.Forms.Panel
    Public WithEvents RelativePhotometry_CBX As System.Windows.Forms.CheckBox
    Friend WithEvents minimizePanel As System.Windows.Forms.Panel
    Friend WithEvents closePanel As System.Windows.Forms.Panel
    Public WithEvents InformationLabel As System.Windows.Forms.Label
    Public WithEvents CandellaMultiplierLbl As System.Windows.Forms.Label
    Public WithEvents LumenPerLampLbl As System.Windows.Forms.Label
    Public WithEvents BallastFactorLbl As System.Windows.Forms.Label
    Public WithEvents NumberOfLampLbl As System.Windows.Forms.Label
    Public WithEvents BallastLampFactorLbl As System.Windows.Forms.Label
    Public WithEvents InputWattsLbl As System.Windows.Forms.Label
    Public WithEvents lbl_Title As System.Windows.Forms.Label
    Public WithEvents Properties_GRP As System.Windows.Forms.GroupBox
End Class
