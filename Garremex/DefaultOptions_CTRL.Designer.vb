<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DefaultOptions_CTRL
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TotalLumFlux_Round_ToValue = New System.Windows.Forms.NumericUpDown()
        Me.DownLumFlux_Round_ToValue = New System.Windows.Forms.NumericUpDown()
        Me.UpLumFlux_Round_ToValue = New System.Windows.Forms.NumericUpDown()
        Me.CBCP_Round_ToValue = New System.Windows.Forms.NumericUpDown()
        Me.MBCP_Round_ToValue = New System.Windows.Forms.NumericUpDown()
        Me.ZonalLumensTable_Round_ToValue = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.IntensityTable_Round_ToValue = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.AutoCorr_CandellaMultiplier_ToValue = New System.Windows.Forms.NumericUpDown()
        Me.AutoCorr_CandellaMultiplier = New System.Windows.Forms.CheckBox()
        Me.AutoCorr_BallastLampFactor_ToValue = New System.Windows.Forms.NumericUpDown()
        Me.AutoCorr_BallastLampFactor = New System.Windows.Forms.CheckBox()
        Me.AutoCorr_BallastFactor_ToValue = New System.Windows.Forms.NumericUpDown()
        Me.AutoCorr_BallastFactor = New System.Windows.Forms.CheckBox()
        Me.AutoCorr_NumberOfLamps_ToValue = New System.Windows.Forms.NumericUpDown()
        Me.AutoCorr_NumberOfLamps = New System.Windows.Forms.CheckBox()
        Me.AutoCorr_InputWatts_ToValue = New System.Windows.Forms.NumericUpDown()
        Me.AutoCorr_InputWatts = New System.Windows.Forms.CheckBox()
        Me.AutoCorr_ZenithCandela = New System.Windows.Forms.CheckBox()
        Me.AutoCorr_NadirCandela = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.AutoCorr_NegativeIntensity = New System.Windows.Forms.CheckBox()
        Me.AutoCorr_NegativeIntensity_ToValue = New System.Windows.Forms.ComboBox()
        CType(Me.TotalLumFlux_Round_ToValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DownLumFlux_Round_ToValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpLumFlux_Round_ToValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CBCP_Round_ToValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MBCP_Round_ToValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZonalLumensTable_Round_ToValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntensityTable_Round_ToValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.AutoCorr_CandellaMultiplier_ToValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoCorr_BallastLampFactor_ToValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoCorr_BallastFactor_ToValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoCorr_NumberOfLamps_ToValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoCorr_InputWatts_ToValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TotalLumFlux_Round_ToValue
        '
        Me.TotalLumFlux_Round_ToValue.Location = New System.Drawing.Point(161, 14)
        Me.TotalLumFlux_Round_ToValue.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.TotalLumFlux_Round_ToValue.Name = "TotalLumFlux_Round_ToValue"
        Me.TotalLumFlux_Round_ToValue.Size = New System.Drawing.Size(120, 20)
        Me.TotalLumFlux_Round_ToValue.TabIndex = 0
        '
        'DownLumFlux_Round_ToValue
        '
        Me.DownLumFlux_Round_ToValue.Location = New System.Drawing.Point(161, 40)
        Me.DownLumFlux_Round_ToValue.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.DownLumFlux_Round_ToValue.Name = "DownLumFlux_Round_ToValue"
        Me.DownLumFlux_Round_ToValue.Size = New System.Drawing.Size(120, 20)
        Me.DownLumFlux_Round_ToValue.TabIndex = 1
        '
        'UpLumFlux_Round_ToValue
        '
        Me.UpLumFlux_Round_ToValue.Location = New System.Drawing.Point(161, 66)
        Me.UpLumFlux_Round_ToValue.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.UpLumFlux_Round_ToValue.Name = "UpLumFlux_Round_ToValue"
        Me.UpLumFlux_Round_ToValue.Size = New System.Drawing.Size(120, 20)
        Me.UpLumFlux_Round_ToValue.TabIndex = 2
        '
        'CBCP_Round_ToValue
        '
        Me.CBCP_Round_ToValue.Location = New System.Drawing.Point(161, 92)
        Me.CBCP_Round_ToValue.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.CBCP_Round_ToValue.Name = "CBCP_Round_ToValue"
        Me.CBCP_Round_ToValue.Size = New System.Drawing.Size(120, 20)
        Me.CBCP_Round_ToValue.TabIndex = 3
        '
        'MBCP_Round_ToValue
        '
        Me.MBCP_Round_ToValue.Location = New System.Drawing.Point(161, 118)
        Me.MBCP_Round_ToValue.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.MBCP_Round_ToValue.Name = "MBCP_Round_ToValue"
        Me.MBCP_Round_ToValue.Size = New System.Drawing.Size(120, 20)
        Me.MBCP_Round_ToValue.TabIndex = 4
        '
        'ZonalLumensTable_Round_ToValue
        '
        Me.ZonalLumensTable_Round_ToValue.Location = New System.Drawing.Point(161, 144)
        Me.ZonalLumensTable_Round_ToValue.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.ZonalLumensTable_Round_ToValue.Name = "ZonalLumensTable_Round_ToValue"
        Me.ZonalLumensTable_Round_ToValue.Size = New System.Drawing.Size(120, 20)
        Me.ZonalLumensTable_Round_ToValue.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Total Luminous Flux"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(124, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Downlight Luminous Flux"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Uplight Luminous Flux"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Center Beam Intensity"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Maximum Intensity"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 146)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Zonal Lumens Table"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Intensity Table"
        '
        'IntensityTable_Round_ToValue
        '
        Me.IntensityTable_Round_ToValue.Location = New System.Drawing.Point(161, 171)
        Me.IntensityTable_Round_ToValue.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.IntensityTable_Round_ToValue.Name = "IntensityTable_Round_ToValue"
        Me.IntensityTable_Round_ToValue.Size = New System.Drawing.Size(120, 20)
        Me.IntensityTable_Round_ToValue.TabIndex = 14
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.AutoCorr_NegativeIntensity_ToValue)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_NegativeIntensity)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_CandellaMultiplier_ToValue)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_CandellaMultiplier)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_BallastLampFactor_ToValue)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_BallastLampFactor)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_BallastFactor_ToValue)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_BallastFactor)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_NumberOfLamps_ToValue)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_NumberOfLamps)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_InputWatts_ToValue)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_InputWatts)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_ZenithCandela)
        Me.GroupBox1.Controls.Add(Me.AutoCorr_NadirCandela)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(493, 211)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Auto-corrections"
        '
        'AutoCorr_CandellaMultiplier_ToValue
        '
        Me.AutoCorr_CandellaMultiplier_ToValue.DecimalPlaces = 3
        Me.AutoCorr_CandellaMultiplier_ToValue.Location = New System.Drawing.Point(376, 62)
        Me.AutoCorr_CandellaMultiplier_ToValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AutoCorr_CandellaMultiplier_ToValue.Name = "AutoCorr_CandellaMultiplier_ToValue"
        Me.AutoCorr_CandellaMultiplier_ToValue.Size = New System.Drawing.Size(66, 20)
        Me.AutoCorr_CandellaMultiplier_ToValue.TabIndex = 26
        Me.AutoCorr_CandellaMultiplier_ToValue.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AutoCorr_CandellaMultiplier
        '
        Me.AutoCorr_CandellaMultiplier.AutoSize = True
        Me.AutoCorr_CandellaMultiplier.Location = New System.Drawing.Point(6, 65)
        Me.AutoCorr_CandellaMultiplier.Name = "AutoCorr_CandellaMultiplier"
        Me.AutoCorr_CandellaMultiplier.Size = New System.Drawing.Size(363, 17)
        Me.AutoCorr_CandellaMultiplier.TabIndex = 25
        Me.AutoCorr_CandellaMultiplier.Text = "Auto-correction of candela multiplier if equal or less than 0. Correction to"
        Me.AutoCorr_CandellaMultiplier.UseVisualStyleBackColor = True
        '
        'AutoCorr_BallastLampFactor_ToValue
        '
        Me.AutoCorr_BallastLampFactor_ToValue.DecimalPlaces = 3
        Me.AutoCorr_BallastLampFactor_ToValue.Location = New System.Drawing.Point(376, 154)
        Me.AutoCorr_BallastLampFactor_ToValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AutoCorr_BallastLampFactor_ToValue.Name = "AutoCorr_BallastLampFactor_ToValue"
        Me.AutoCorr_BallastLampFactor_ToValue.Size = New System.Drawing.Size(66, 20)
        Me.AutoCorr_BallastLampFactor_ToValue.TabIndex = 24
        Me.AutoCorr_BallastLampFactor_ToValue.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AutoCorr_BallastLampFactor
        '
        Me.AutoCorr_BallastLampFactor.AutoSize = True
        Me.AutoCorr_BallastLampFactor.Location = New System.Drawing.Point(6, 157)
        Me.AutoCorr_BallastLampFactor.Name = "AutoCorr_BallastLampFactor"
        Me.AutoCorr_BallastLampFactor.Size = New System.Drawing.Size(367, 17)
        Me.AutoCorr_BallastLampFactor.TabIndex = 23
        Me.AutoCorr_BallastLampFactor.Text = "Auto-correction of ballast lamp factor if equal or less than 0. Correction to"
        Me.AutoCorr_BallastLampFactor.UseVisualStyleBackColor = True
        '
        'AutoCorr_BallastFactor_ToValue
        '
        Me.AutoCorr_BallastFactor_ToValue.DecimalPlaces = 3
        Me.AutoCorr_BallastFactor_ToValue.Location = New System.Drawing.Point(376, 131)
        Me.AutoCorr_BallastFactor_ToValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AutoCorr_BallastFactor_ToValue.Name = "AutoCorr_BallastFactor_ToValue"
        Me.AutoCorr_BallastFactor_ToValue.Size = New System.Drawing.Size(66, 20)
        Me.AutoCorr_BallastFactor_ToValue.TabIndex = 22
        Me.AutoCorr_BallastFactor_ToValue.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AutoCorr_BallastFactor
        '
        Me.AutoCorr_BallastFactor.AutoSize = True
        Me.AutoCorr_BallastFactor.Location = New System.Drawing.Point(6, 134)
        Me.AutoCorr_BallastFactor.Name = "AutoCorr_BallastFactor"
        Me.AutoCorr_BallastFactor.Size = New System.Drawing.Size(342, 17)
        Me.AutoCorr_BallastFactor.TabIndex = 21
        Me.AutoCorr_BallastFactor.Text = "Auto-correction of ballast factor if equal or less than 0. Correction to"
        Me.AutoCorr_BallastFactor.UseVisualStyleBackColor = True
        '
        'AutoCorr_NumberOfLamps_ToValue
        '
        Me.AutoCorr_NumberOfLamps_ToValue.Location = New System.Drawing.Point(376, 108)
        Me.AutoCorr_NumberOfLamps_ToValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AutoCorr_NumberOfLamps_ToValue.Name = "AutoCorr_NumberOfLamps_ToValue"
        Me.AutoCorr_NumberOfLamps_ToValue.Size = New System.Drawing.Size(66, 20)
        Me.AutoCorr_NumberOfLamps_ToValue.TabIndex = 20
        Me.AutoCorr_NumberOfLamps_ToValue.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AutoCorr_NumberOfLamps
        '
        Me.AutoCorr_NumberOfLamps.AutoSize = True
        Me.AutoCorr_NumberOfLamps.Location = New System.Drawing.Point(6, 111)
        Me.AutoCorr_NumberOfLamps.Name = "AutoCorr_NumberOfLamps"
        Me.AutoCorr_NumberOfLamps.Size = New System.Drawing.Size(359, 17)
        Me.AutoCorr_NumberOfLamps.TabIndex = 19
        Me.AutoCorr_NumberOfLamps.Text = "Auto-correction of number of lamps if equal or less than 0. Correction to"
        Me.AutoCorr_NumberOfLamps.UseVisualStyleBackColor = True
        '
        'AutoCorr_InputWatts_ToValue
        '
        Me.AutoCorr_InputWatts_ToValue.DecimalPlaces = 3
        Me.AutoCorr_InputWatts_ToValue.Location = New System.Drawing.Point(376, 85)
        Me.AutoCorr_InputWatts_ToValue.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AutoCorr_InputWatts_ToValue.Name = "AutoCorr_InputWatts_ToValue"
        Me.AutoCorr_InputWatts_ToValue.Size = New System.Drawing.Size(66, 20)
        Me.AutoCorr_InputWatts_ToValue.TabIndex = 18
        Me.AutoCorr_InputWatts_ToValue.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AutoCorr_InputWatts
        '
        Me.AutoCorr_InputWatts.AutoSize = True
        Me.AutoCorr_InputWatts.Location = New System.Drawing.Point(6, 88)
        Me.AutoCorr_InputWatts.Name = "AutoCorr_InputWatts"
        Me.AutoCorr_InputWatts.Size = New System.Drawing.Size(333, 17)
        Me.AutoCorr_InputWatts.TabIndex = 2
        Me.AutoCorr_InputWatts.Text = "Auto-correction of input watts if equal or less than 0. Correction to"
        Me.AutoCorr_InputWatts.UseVisualStyleBackColor = True
        '
        'AutoCorr_ZenithCandela
        '
        Me.AutoCorr_ZenithCandela.AutoSize = True
        Me.AutoCorr_ZenithCandela.Location = New System.Drawing.Point(6, 42)
        Me.AutoCorr_ZenithCandela.Name = "AutoCorr_ZenithCandela"
        Me.AutoCorr_ZenithCandela.Size = New System.Drawing.Size(182, 17)
        Me.AutoCorr_ZenithCandela.TabIndex = 1
        Me.AutoCorr_ZenithCandela.Text = "Auto-correction of zenith candela"
        Me.AutoCorr_ZenithCandela.UseVisualStyleBackColor = True
        '
        'AutoCorr_NadirCandela
        '
        Me.AutoCorr_NadirCandela.AutoSize = True
        Me.AutoCorr_NadirCandela.Location = New System.Drawing.Point(6, 19)
        Me.AutoCorr_NadirCandela.Name = "AutoCorr_NadirCandela"
        Me.AutoCorr_NadirCandela.Size = New System.Drawing.Size(177, 17)
        Me.AutoCorr_NadirCandela.TabIndex = 0
        Me.AutoCorr_NadirCandela.Text = "Auto-correction of nadir candela"
        Me.AutoCorr_NadirCandela.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TotalLumFlux_Round_ToValue)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.DownLumFlux_Round_ToValue)
        Me.GroupBox2.Controls.Add(Me.IntensityTable_Round_ToValue)
        Me.GroupBox2.Controls.Add(Me.UpLumFlux_Round_ToValue)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.CBCP_Round_ToValue)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.MBCP_Round_ToValue)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ZonalLumensTable_Round_ToValue)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 217)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(493, 200)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rounds"
        '
        'AutoCorr_NegativeIntensity
        '
        Me.AutoCorr_NegativeIntensity.AutoSize = True
        Me.AutoCorr_NegativeIntensity.Location = New System.Drawing.Point(6, 180)
        Me.AutoCorr_NegativeIntensity.Name = "AutoCorr_NegativeIntensity"
        Me.AutoCorr_NegativeIntensity.Size = New System.Drawing.Size(313, 17)
        Me.AutoCorr_NegativeIntensity.TabIndex = 27
        Me.AutoCorr_NegativeIntensity.Text = "Auto-correction of intensity values if less than 0. Correction to"
        Me.AutoCorr_NegativeIntensity.UseVisualStyleBackColor = True
        '
        'AutoCorr_NegativeIntensity_ToValue
        '
        Me.AutoCorr_NegativeIntensity_ToValue.FormattingEnabled = True
        Me.AutoCorr_NegativeIntensity_ToValue.Items.AddRange(New Object() {"0", "ABS"})
        Me.AutoCorr_NegativeIntensity_ToValue.Location = New System.Drawing.Point(376, 180)
        Me.AutoCorr_NegativeIntensity_ToValue.Name = "AutoCorr_NegativeIntensity_ToValue"
        Me.AutoCorr_NegativeIntensity_ToValue.Size = New System.Drawing.Size(66, 21)
        Me.AutoCorr_NegativeIntensity_ToValue.TabIndex = 28
        '
        'DefaultOptions_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Location = New System.Drawing.Point(5, 15)
        Me.Name = "DefaultOptions_CTRL"
        Me.Size = New System.Drawing.Size(496, 428)
        CType(Me.TotalLumFlux_Round_ToValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DownLumFlux_Round_ToValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpLumFlux_Round_ToValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CBCP_Round_ToValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MBCP_Round_ToValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZonalLumensTable_Round_ToValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntensityTable_Round_ToValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.AutoCorr_CandellaMultiplier_ToValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoCorr_BallastLampFactor_ToValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoCorr_BallastFactor_ToValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoCorr_NumberOfLamps_ToValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AutoCorr_InputWatts_ToValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TotalLumFlux_Round_ToValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents DownLumFlux_Round_ToValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpLumFlux_Round_ToValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents CBCP_Round_ToValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents MBCP_Round_ToValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents ZonalLumensTable_Round_ToValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents IntensityTable_Round_ToValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents AutoCorr_InputWatts_ToValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents AutoCorr_InputWatts As System.Windows.Forms.CheckBox
    Friend WithEvents AutoCorr_ZenithCandela As System.Windows.Forms.CheckBox
    Friend WithEvents AutoCorr_NadirCandela As System.Windows.Forms.CheckBox
    Friend WithEvents AutoCorr_BallastLampFactor_ToValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents AutoCorr_BallastLampFactor As System.Windows.Forms.CheckBox
    Friend WithEvents AutoCorr_BallastFactor_ToValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents AutoCorr_BallastFactor As System.Windows.Forms.CheckBox
    Friend WithEvents AutoCorr_NumberOfLamps_ToValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents AutoCorr_NumberOfLamps As System.Windows.Forms.CheckBox
    Friend WithEvents AutoCorr_CandellaMultiplier_ToValue As System.Windows.Forms.NumericUpDown
    Friend WithEvents AutoCorr_CandellaMultiplier As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents AutoCorr_NegativeIntensity_ToValue As System.Windows.Forms.ComboBox
    Friend WithEvents AutoCorr_NegativeIntensity As System.Windows.Forms.CheckBox

End Class
