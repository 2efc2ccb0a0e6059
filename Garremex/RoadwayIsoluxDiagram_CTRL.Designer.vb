<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RoadwayIsoluxDiagram_CTRL
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.grpDiagramColors = New System.Windows.Forms.GroupBox()
        Me.lblMBCPColor = New System.Windows.Forms.Label()
        Me.btnMBCPColor = New System.Windows.Forms.Button()
        Me.lblDiagramFrameColor = New System.Windows.Forms.Label()
        Me.btnDiagramFrameColor = New System.Windows.Forms.Button()
        Me.lblBgColor = New System.Windows.Forms.Label()
        Me.btnBgColor = New System.Windows.Forms.Button()
        Me.lblDiagramBgColor = New System.Windows.Forms.Label()
        Me.lblMainLineColor = New System.Windows.Forms.Label()
        Me.btnDiagramBgColor = New System.Windows.Forms.Button()
        Me.btnMainLineColor = New System.Windows.Forms.Button()
        Me.lblSubLineColor = New System.Windows.Forms.Label()
        Me.btnSubLineColor = New System.Windows.Forms.Button()
        Me.grpDiagramFonts = New System.Windows.Forms.GroupBox()
        Me.btnFontType = New System.Windows.Forms.Button()
        Me.tbxFontStyleValue = New System.Windows.Forms.TextBox()
        Me.lblFontStyle = New System.Windows.Forms.Label()
        Me.btnFontsColor = New System.Windows.Forms.Button()
        Me.grpDiagramInformations = New System.Windows.Forms.GroupBox()
        Me.cbxShowHouseAndStreetSide = New System.Windows.Forms.CheckBox()
        Me.cbxShowMBCP = New System.Windows.Forms.CheckBox()
        Me.ColorDialogBox = New System.Windows.Forms.ColorDialog()
        Me.FontDialogBox = New System.Windows.Forms.FontDialog()
        Me.grpCalculationMethod = New System.Windows.Forms.GroupBox()
        Me.nudRangeOfDiagram = New System.Windows.Forms.NumericUpDown()
        Me.lblRangeOfDiagram = New System.Windows.Forms.Label()
        Me.nudMountingHeight = New System.Windows.Forms.NumericUpDown()
        Me.cbxUnitOfMountingHeight = New System.Windows.Forms.ComboBox()
        Me.lblUnitOfMountingHeight = New System.Windows.Forms.Label()
        Me.lblMountingHeight = New System.Windows.Forms.Label()
        Me.grpIsolines = New System.Windows.Forms.GroupBox()
        Me.btnAddIsoline = New System.Windows.Forms.Button()
        Me.grpDiagramColors.SuspendLayout()
        Me.grpDiagramFonts.SuspendLayout()
        Me.grpDiagramInformations.SuspendLayout()
        Me.grpCalculationMethod.SuspendLayout()
        CType(Me.nudRangeOfDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMountingHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpIsolines.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDiagramColors
        '
        Me.grpDiagramColors.Controls.Add(Me.lblMBCPColor)
        Me.grpDiagramColors.Controls.Add(Me.btnMBCPColor)
        Me.grpDiagramColors.Controls.Add(Me.lblDiagramFrameColor)
        Me.grpDiagramColors.Controls.Add(Me.btnDiagramFrameColor)
        Me.grpDiagramColors.Controls.Add(Me.lblBgColor)
        Me.grpDiagramColors.Controls.Add(Me.btnBgColor)
        Me.grpDiagramColors.Controls.Add(Me.lblDiagramBgColor)
        Me.grpDiagramColors.Controls.Add(Me.lblMainLineColor)
        Me.grpDiagramColors.Controls.Add(Me.btnDiagramBgColor)
        Me.grpDiagramColors.Controls.Add(Me.btnMainLineColor)
        Me.grpDiagramColors.Controls.Add(Me.lblSubLineColor)
        Me.grpDiagramColors.Controls.Add(Me.btnSubLineColor)
        Me.grpDiagramColors.Location = New System.Drawing.Point(7, 164)
        Me.grpDiagramColors.Name = "grpDiagramColors"
        Me.grpDiagramColors.Size = New System.Drawing.Size(480, 111)
        Me.grpDiagramColors.TabIndex = 11
        Me.grpDiagramColors.TabStop = False
        Me.grpDiagramColors.Text = "grpDiagramColors"
        '
        'lblMBCPColor
        '
        Me.lblMBCPColor.AutoSize = True
        Me.lblMBCPColor.Location = New System.Drawing.Point(260, 28)
        Me.lblMBCPColor.Name = "lblMBCPColor"
        Me.lblMBCPColor.Size = New System.Drawing.Size(92, 13)
        Me.lblMBCPColor.TabIndex = 61
        Me.lblMBCPColor.Text = "lblMBCPColorText"
        '
        'btnMBCPColor
        '
        Me.btnMBCPColor.Location = New System.Drawing.Point(390, 23)
        Me.btnMBCPColor.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMBCPColor.Name = "btnMBCPColor"
        Me.btnMBCPColor.Size = New System.Drawing.Size(24, 23)
        Me.btnMBCPColor.TabIndex = 62
        Me.btnMBCPColor.UseVisualStyleBackColor = True
        '
        'lblDiagramFrameColor
        '
        Me.lblDiagramFrameColor.AutoSize = True
        Me.lblDiagramFrameColor.Location = New System.Drawing.Point(260, 54)
        Me.lblDiagramFrameColor.Name = "lblDiagramFrameColor"
        Me.lblDiagramFrameColor.Size = New System.Drawing.Size(130, 13)
        Me.lblDiagramFrameColor.TabIndex = 59
        Me.lblDiagramFrameColor.Text = "lblDiagramFrameColorText"
        '
        'btnDiagramFrameColor
        '
        Me.btnDiagramFrameColor.Location = New System.Drawing.Point(390, 49)
        Me.btnDiagramFrameColor.Margin = New System.Windows.Forms.Padding(1)
        Me.btnDiagramFrameColor.Name = "btnDiagramFrameColor"
        Me.btnDiagramFrameColor.Size = New System.Drawing.Size(24, 23)
        Me.btnDiagramFrameColor.TabIndex = 60
        Me.btnDiagramFrameColor.UseVisualStyleBackColor = True
        '
        'lblBgColor
        '
        Me.lblBgColor.AutoSize = True
        Me.lblBgColor.Location = New System.Drawing.Point(17, 28)
        Me.lblBgColor.Name = "lblBgColor"
        Me.lblBgColor.Size = New System.Drawing.Size(75, 13)
        Me.lblBgColor.TabIndex = 57
        Me.lblBgColor.Text = "lblBgColorText"
        '
        'btnBgColor
        '
        Me.btnBgColor.Location = New System.Drawing.Point(166, 23)
        Me.btnBgColor.Margin = New System.Windows.Forms.Padding(1)
        Me.btnBgColor.Name = "btnBgColor"
        Me.btnBgColor.Size = New System.Drawing.Size(24, 23)
        Me.btnBgColor.TabIndex = 58
        Me.btnBgColor.UseVisualStyleBackColor = True
        '
        'lblDiagramBgColor
        '
        Me.lblDiagramBgColor.AutoSize = True
        Me.lblDiagramBgColor.Location = New System.Drawing.Point(17, 54)
        Me.lblDiagramBgColor.Name = "lblDiagramBgColor"
        Me.lblDiagramBgColor.Size = New System.Drawing.Size(114, 13)
        Me.lblDiagramBgColor.TabIndex = 55
        Me.lblDiagramBgColor.Text = "lblDiagramBgColorText"
        '
        'lblMainLineColor
        '
        Me.lblMainLineColor.AutoSize = True
        Me.lblMainLineColor.Location = New System.Drawing.Point(17, 79)
        Me.lblMainLineColor.Name = "lblMainLineColor"
        Me.lblMainLineColor.Size = New System.Drawing.Size(105, 13)
        Me.lblMainLineColor.TabIndex = 51
        Me.lblMainLineColor.Text = "lblMainLineColorText"
        '
        'btnDiagramBgColor
        '
        Me.btnDiagramBgColor.Location = New System.Drawing.Point(166, 49)
        Me.btnDiagramBgColor.Margin = New System.Windows.Forms.Padding(1)
        Me.btnDiagramBgColor.Name = "btnDiagramBgColor"
        Me.btnDiagramBgColor.Size = New System.Drawing.Size(24, 23)
        Me.btnDiagramBgColor.TabIndex = 56
        Me.btnDiagramBgColor.UseVisualStyleBackColor = True
        '
        'btnMainLineColor
        '
        Me.btnMainLineColor.Location = New System.Drawing.Point(166, 74)
        Me.btnMainLineColor.Margin = New System.Windows.Forms.Padding(1)
        Me.btnMainLineColor.Name = "btnMainLineColor"
        Me.btnMainLineColor.Size = New System.Drawing.Size(24, 23)
        Me.btnMainLineColor.TabIndex = 52
        Me.btnMainLineColor.UseVisualStyleBackColor = True
        '
        'lblSubLineColor
        '
        Me.lblSubLineColor.AutoSize = True
        Me.lblSubLineColor.Location = New System.Drawing.Point(260, 79)
        Me.lblSubLineColor.Name = "lblSubLineColor"
        Me.lblSubLineColor.Size = New System.Drawing.Size(101, 13)
        Me.lblSubLineColor.TabIndex = 53
        Me.lblSubLineColor.Text = "lblSubLineColorText"
        '
        'btnSubLineColor
        '
        Me.btnSubLineColor.Location = New System.Drawing.Point(390, 74)
        Me.btnSubLineColor.Margin = New System.Windows.Forms.Padding(1)
        Me.btnSubLineColor.Name = "btnSubLineColor"
        Me.btnSubLineColor.Size = New System.Drawing.Size(24, 23)
        Me.btnSubLineColor.TabIndex = 54
        Me.btnSubLineColor.UseVisualStyleBackColor = True
        '
        'grpDiagramFonts
        '
        Me.grpDiagramFonts.Controls.Add(Me.btnFontType)
        Me.grpDiagramFonts.Controls.Add(Me.tbxFontStyleValue)
        Me.grpDiagramFonts.Controls.Add(Me.lblFontStyle)
        Me.grpDiagramFonts.Controls.Add(Me.btnFontsColor)
        Me.grpDiagramFonts.Location = New System.Drawing.Point(7, 281)
        Me.grpDiagramFonts.Name = "grpDiagramFonts"
        Me.grpDiagramFonts.Size = New System.Drawing.Size(480, 53)
        Me.grpDiagramFonts.TabIndex = 9
        Me.grpDiagramFonts.TabStop = False
        Me.grpDiagramFonts.Text = "grpDiagramFonts"
        '
        'btnFontType
        '
        Me.btnFontType.Location = New System.Drawing.Point(324, 21)
        Me.btnFontType.Name = "btnFontType"
        Me.btnFontType.Size = New System.Drawing.Size(24, 23)
        Me.btnFontType.TabIndex = 57
        Me.btnFontType.Text = "..."
        Me.btnFontType.UseVisualStyleBackColor = True
        '
        'tbxFontStyleValue
        '
        Me.tbxFontStyleValue.Location = New System.Drawing.Point(176, 22)
        Me.tbxFontStyleValue.Name = "tbxFontStyleValue"
        Me.tbxFontStyleValue.Size = New System.Drawing.Size(139, 20)
        Me.tbxFontStyleValue.TabIndex = 53
        Me.tbxFontStyleValue.Text = "tbxFontStyleValue"
        '
        'lblFontStyle
        '
        Me.lblFontStyle.AutoSize = True
        Me.lblFontStyle.Location = New System.Drawing.Point(19, 24)
        Me.lblFontStyle.Name = "lblFontStyle"
        Me.lblFontStyle.Size = New System.Drawing.Size(86, 13)
        Me.lblFontStyle.TabIndex = 51
        Me.lblFontStyle.Text = "lblFontStypeText"
        '
        'btnFontsColor
        '
        Me.btnFontsColor.Location = New System.Drawing.Point(352, 21)
        Me.btnFontsColor.Margin = New System.Windows.Forms.Padding(1)
        Me.btnFontsColor.Name = "btnFontsColor"
        Me.btnFontsColor.Size = New System.Drawing.Size(24, 23)
        Me.btnFontsColor.TabIndex = 52
        Me.btnFontsColor.UseVisualStyleBackColor = True
        '
        'grpDiagramInformations
        '
        Me.grpDiagramInformations.Controls.Add(Me.cbxShowHouseAndStreetSide)
        Me.grpDiagramInformations.Controls.Add(Me.cbxShowMBCP)
        Me.grpDiagramInformations.Location = New System.Drawing.Point(7, 4)
        Me.grpDiagramInformations.Name = "grpDiagramInformations"
        Me.grpDiagramInformations.Size = New System.Drawing.Size(480, 47)
        Me.grpDiagramInformations.TabIndex = 10
        Me.grpDiagramInformations.TabStop = False
        Me.grpDiagramInformations.Text = "grpDiagramInformations"
        '
        'cbxShowHouseAndStreetSide
        '
        Me.cbxShowHouseAndStreetSide.AutoSize = True
        Me.cbxShowHouseAndStreetSide.Location = New System.Drawing.Point(263, 21)
        Me.cbxShowHouseAndStreetSide.Name = "cbxShowHouseAndStreetSide"
        Me.cbxShowHouseAndStreetSide.Size = New System.Drawing.Size(169, 17)
        Me.cbxShowHouseAndStreetSide.TabIndex = 1
        Me.cbxShowHouseAndStreetSide.Text = "cbxShowHouseAndStreetSide"
        Me.cbxShowHouseAndStreetSide.UseVisualStyleBackColor = True
        '
        'cbxShowMBCP
        '
        Me.cbxShowMBCP.AutoSize = True
        Me.cbxShowMBCP.Location = New System.Drawing.Point(20, 21)
        Me.cbxShowMBCP.Name = "cbxShowMBCP"
        Me.cbxShowMBCP.Size = New System.Drawing.Size(100, 17)
        Me.cbxShowMBCP.TabIndex = 0
        Me.cbxShowMBCP.Text = "cbxShowMBCP"
        Me.cbxShowMBCP.UseVisualStyleBackColor = True
        '
        'grpCalculationMethod
        '
        Me.grpCalculationMethod.Controls.Add(Me.nudRangeOfDiagram)
        Me.grpCalculationMethod.Controls.Add(Me.lblRangeOfDiagram)
        Me.grpCalculationMethod.Controls.Add(Me.nudMountingHeight)
        Me.grpCalculationMethod.Controls.Add(Me.cbxUnitOfMountingHeight)
        Me.grpCalculationMethod.Controls.Add(Me.lblUnitOfMountingHeight)
        Me.grpCalculationMethod.Controls.Add(Me.lblMountingHeight)
        Me.grpCalculationMethod.Location = New System.Drawing.Point(7, 57)
        Me.grpCalculationMethod.Name = "grpCalculationMethod"
        Me.grpCalculationMethod.Size = New System.Drawing.Size(480, 101)
        Me.grpCalculationMethod.TabIndex = 58
        Me.grpCalculationMethod.TabStop = False
        Me.grpCalculationMethod.Text = "grpCalculationMethod"
        '
        'nudRangeOfDiagram
        '
        Me.nudRangeOfDiagram.Location = New System.Drawing.Point(166, 20)
        Me.nudRangeOfDiagram.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudRangeOfDiagram.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRangeOfDiagram.Name = "nudRangeOfDiagram"
        Me.nudRangeOfDiagram.Size = New System.Drawing.Size(120, 20)
        Me.nudRangeOfDiagram.TabIndex = 56
        Me.nudRangeOfDiagram.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblRangeOfDiagram
        '
        Me.lblRangeOfDiagram.AutoSize = True
        Me.lblRangeOfDiagram.Location = New System.Drawing.Point(17, 22)
        Me.lblRangeOfDiagram.Name = "lblRangeOfDiagram"
        Me.lblRangeOfDiagram.Size = New System.Drawing.Size(120, 13)
        Me.lblRangeOfDiagram.TabIndex = 55
        Me.lblRangeOfDiagram.Text = "lblRangeOfDiagramText"
        '
        'nudMountingHeight
        '
        Me.nudMountingHeight.DecimalPlaces = 1
        Me.nudMountingHeight.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudMountingHeight.Location = New System.Drawing.Point(167, 46)
        Me.nudMountingHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.nudMountingHeight.Name = "nudMountingHeight"
        Me.nudMountingHeight.Size = New System.Drawing.Size(120, 20)
        Me.nudMountingHeight.TabIndex = 54
        Me.nudMountingHeight.Value = New Decimal(New Integer() {1, 0, 0, 65536})
        '
        'cbxUnitOfMountingHeight
        '
        Me.cbxUnitOfMountingHeight.FormattingEnabled = True
        Me.cbxUnitOfMountingHeight.Items.AddRange(New Object() {"m", "ft"})
        Me.cbxUnitOfMountingHeight.Location = New System.Drawing.Point(166, 72)
        Me.cbxUnitOfMountingHeight.Name = "cbxUnitOfMountingHeight"
        Me.cbxUnitOfMountingHeight.Size = New System.Drawing.Size(121, 21)
        Me.cbxUnitOfMountingHeight.TabIndex = 53
        '
        'lblUnitOfMountingHeight
        '
        Me.lblUnitOfMountingHeight.AutoSize = True
        Me.lblUnitOfMountingHeight.Location = New System.Drawing.Point(17, 75)
        Me.lblUnitOfMountingHeight.Name = "lblUnitOfMountingHeight"
        Me.lblUnitOfMountingHeight.Size = New System.Drawing.Size(143, 13)
        Me.lblUnitOfMountingHeight.TabIndex = 52
        Me.lblUnitOfMountingHeight.Text = "lblUnitOfMountingHeightText"
        '
        'lblMountingHeight
        '
        Me.lblMountingHeight.AutoSize = True
        Me.lblMountingHeight.Location = New System.Drawing.Point(17, 48)
        Me.lblMountingHeight.Name = "lblMountingHeight"
        Me.lblMountingHeight.Size = New System.Drawing.Size(113, 13)
        Me.lblMountingHeight.TabIndex = 51
        Me.lblMountingHeight.Text = "lblMountingHeightText"
        '
        'grpIsolines
        '
        Me.grpIsolines.Controls.Add(Me.btnAddIsoline)
        Me.grpIsolines.Location = New System.Drawing.Point(7, 340)
        Me.grpIsolines.Name = "grpIsolines"
        Me.grpIsolines.Size = New System.Drawing.Size(480, 50)
        Me.grpIsolines.TabIndex = 58
        Me.grpIsolines.TabStop = False
        Me.grpIsolines.Text = "grpIsolines"
        '
        'btnAddIsoline
        '
        Me.btnAddIsoline.Location = New System.Drawing.Point(390, 19)
        Me.btnAddIsoline.Name = "btnAddIsoline"
        Me.btnAddIsoline.Size = New System.Drawing.Size(75, 23)
        Me.btnAddIsoline.TabIndex = 0
        Me.btnAddIsoline.Text = "btnAddIsoline"
        Me.btnAddIsoline.UseVisualStyleBackColor = True
        '
        'RoadwayIsoluxDiagram_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpIsolines)
        Me.Controls.Add(Me.grpCalculationMethod)
        Me.Controls.Add(Me.grpDiagramColors)
        Me.Controls.Add(Me.grpDiagramFonts)
        Me.Controls.Add(Me.grpDiagramInformations)
        Me.Name = "RoadwayIsoluxDiagram_CTRL"
        Me.Size = New System.Drawing.Size(496, 397)
        Me.grpDiagramColors.ResumeLayout(False)
        Me.grpDiagramColors.PerformLayout()
        Me.grpDiagramFonts.ResumeLayout(False)
        Me.grpDiagramFonts.PerformLayout()
        Me.grpDiagramInformations.ResumeLayout(False)
        Me.grpDiagramInformations.PerformLayout()
        Me.grpCalculationMethod.ResumeLayout(False)
        Me.grpCalculationMethod.PerformLayout()
        CType(Me.nudRangeOfDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMountingHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIsolines.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpDiagramColors As Windows.Forms.GroupBox
    Friend WithEvents lblDiagramBgColor As Windows.Forms.Label
    Friend WithEvents lblMainLineColor As Windows.Forms.Label
    Public WithEvents btnDiagramBgColor As Windows.Forms.Button
    Public WithEvents btnMainLineColor As Windows.Forms.Button
    Friend WithEvents lblSubLineColor As Windows.Forms.Label
    Public WithEvents btnSubLineColor As Windows.Forms.Button
    Friend WithEvents grpDiagramFonts As Windows.Forms.GroupBox
    Friend WithEvents btnFontType As Windows.Forms.Button
    Friend WithEvents tbxFontStyleValue As Windows.Forms.TextBox
    Friend WithEvents lblFontStyle As Windows.Forms.Label
    Public WithEvents btnFontsColor As Windows.Forms.Button
    Friend WithEvents grpDiagramInformations As Windows.Forms.GroupBox
    Friend WithEvents cbxShowMBCP As Windows.Forms.CheckBox
    Friend WithEvents lblBgColor As Windows.Forms.Label
    Public WithEvents btnBgColor As Windows.Forms.Button
    Friend WithEvents lblMBCPColor As Windows.Forms.Label
    Public WithEvents btnMBCPColor As Windows.Forms.Button
    Friend WithEvents lblDiagramFrameColor As Windows.Forms.Label
    Public WithEvents btnDiagramFrameColor As Windows.Forms.Button
    Friend WithEvents ColorDialogBox As Windows.Forms.ColorDialog
    Friend WithEvents FontDialogBox As Windows.Forms.FontDialog
    Friend WithEvents grpCalculationMethod As Windows.Forms.GroupBox
    Friend WithEvents nudRangeOfDiagram As Windows.Forms.NumericUpDown
    Friend WithEvents lblRangeOfDiagram As Windows.Forms.Label
    Friend WithEvents nudMountingHeight As Windows.Forms.NumericUpDown
    Friend WithEvents cbxUnitOfMountingHeight As Windows.Forms.ComboBox
    Friend WithEvents lblUnitOfMountingHeight As Windows.Forms.Label
    Friend WithEvents lblMountingHeight As Windows.Forms.Label
    Friend WithEvents cbxShowHouseAndStreetSide As Windows.Forms.CheckBox
    Friend WithEvents grpIsolines As Windows.Forms.GroupBox
    Friend WithEvents btnAddIsoline As Windows.Forms.Button
End Class
