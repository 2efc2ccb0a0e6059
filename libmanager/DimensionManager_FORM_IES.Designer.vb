<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DimensionManager_FORM_IES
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblLuminousShape = New System.Windows.Forms.Label()
        Me.grbProperties = New System.Windows.Forms.GroupBox()
        Me.pbxLumShape = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.lblLenght = New System.Windows.Forms.Label()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.UnitsFeetRDB = New System.Windows.Forms.RadioButton()
        Me.UnitsMetersRDB = New System.Windows.Forms.RadioButton()
        Me.cmbLuminousShape = New System.Windows.Forms.ComboBox()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.grbProperties.SuspendLayout()
        CType(Me.pbxLumShape, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.pnlCaption.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblLuminousShape
        '
        Me.lblLuminousShape.AutoSize = True
        Me.lblLuminousShape.Location = New System.Drawing.Point(22, 31)
        Me.lblLuminousShape.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLuminousShape.Name = "lblLuminousShape"
        Me.lblLuminousShape.Size = New System.Drawing.Size(173, 20)
        Me.lblLuminousShape.TabIndex = 13
        Me.lblLuminousShape.Text = "Select luminaire shape:"
        '
        'grbProperties
        '
        Me.grbProperties.Controls.Add(Me.pbxLumShape)
        Me.grbProperties.Controls.Add(Me.GroupBox3)
        Me.grbProperties.Controls.Add(Me.GroupBox2)
        Me.grbProperties.Controls.Add(Me.cmbLuminousShape)
        Me.grbProperties.Controls.Add(Me.lblLuminousShape)
        Me.grbProperties.Location = New System.Drawing.Point(18, 61)
        Me.grbProperties.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grbProperties.Name = "grbProperties"
        Me.grbProperties.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grbProperties.Size = New System.Drawing.Size(990, 706)
        Me.grbProperties.TabIndex = 14
        Me.grbProperties.TabStop = False
        Me.grbProperties.Text = "Properties"
        '
        'pbxLumShape
        '
        Me.pbxLumShape.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pbxLumShape.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxLumShape.Location = New System.Drawing.Point(27, 68)
        Me.pbxLumShape.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pbxLumShape.Name = "pbxLumShape"
        Me.pbxLumShape.Size = New System.Drawing.Size(712, 628)
        Me.pbxLumShape.TabIndex = 26
        Me.pbxLumShape.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.NumericUpDown3)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox3.Controls.Add(Me.lblHeight)
        Me.GroupBox3.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox3.Controls.Add(Me.lblLenght)
        Me.GroupBox3.Controls.Add(Me.lblWidth)
        Me.GroupBox3.Location = New System.Drawing.Point(748, 119)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(233, 579)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Units Type"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.DecimalPlaces = 3
        Me.NumericUpDown3.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NumericUpDown3.Location = New System.Drawing.Point(107, 112)
        Me.NumericUpDown3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(109, 26)
        Me.NumericUpDown3.TabIndex = 20
        Me.NumericUpDown3.ThousandsSeparator = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 3
        Me.NumericUpDown1.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NumericUpDown1.Location = New System.Drawing.Point(107, 32)
        Me.NumericUpDown1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(109, 26)
        Me.NumericUpDown1.TabIndex = 18
        Me.NumericUpDown1.ThousandsSeparator = True
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.Location = New System.Drawing.Point(19, 115)
        Me.lblHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(60, 20)
        Me.lblHeight.TabIndex = 23
        Me.lblHeight.Text = "Height:"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.DecimalPlaces = 3
        Me.NumericUpDown2.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NumericUpDown2.Location = New System.Drawing.Point(107, 72)
        Me.NumericUpDown2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(109, 26)
        Me.NumericUpDown2.TabIndex = 19
        Me.NumericUpDown2.ThousandsSeparator = True
        '
        'lblLenght
        '
        Me.lblLenght.AutoSize = True
        Me.lblLenght.Location = New System.Drawing.Point(19, 75)
        Me.lblLenght.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLenght.Name = "lblLenght"
        Me.lblLenght.Size = New System.Drawing.Size(63, 20)
        Me.lblLenght.TabIndex = 22
        Me.lblLenght.Text = "Length:"
        '
        'lblWidth
        '
        Me.lblWidth.AutoSize = True
        Me.lblWidth.Location = New System.Drawing.Point(19, 40)
        Me.lblWidth.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(54, 20)
        Me.lblWidth.TabIndex = 21
        Me.lblWidth.Text = "Width:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.UnitsFeetRDB)
        Me.GroupBox2.Controls.Add(Me.UnitsMetersRDB)
        Me.GroupBox2.Location = New System.Drawing.Point(748, 18)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(233, 92)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Units Type"
        '
        'UnitsFeetRDB
        '
        Me.UnitsFeetRDB.AutoSize = True
        Me.UnitsFeetRDB.Location = New System.Drawing.Point(24, 42)
        Me.UnitsFeetRDB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UnitsFeetRDB.Name = "UnitsFeetRDB"
        Me.UnitsFeetRDB.Size = New System.Drawing.Size(67, 24)
        Me.UnitsFeetRDB.TabIndex = 14
        Me.UnitsFeetRDB.TabStop = True
        Me.UnitsFeetRDB.Text = "Feet"
        Me.UnitsFeetRDB.UseVisualStyleBackColor = True
        '
        'UnitsMetersRDB
        '
        Me.UnitsMetersRDB.AutoSize = True
        Me.UnitsMetersRDB.Location = New System.Drawing.Point(117, 42)
        Me.UnitsMetersRDB.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UnitsMetersRDB.Name = "UnitsMetersRDB"
        Me.UnitsMetersRDB.Size = New System.Drawing.Size(83, 24)
        Me.UnitsMetersRDB.TabIndex = 15
        Me.UnitsMetersRDB.Text = "Meters"
        Me.UnitsMetersRDB.UseVisualStyleBackColor = True
        '
        'cmbLuminousShape
        '
        Me.cmbLuminousShape.FormattingEnabled = True
        Me.cmbLuminousShape.Items.AddRange(New Object() {"Point", "Rectangular", "Rectangular with Luminous Sides", "Circular", "Ellipse", "Vertical Cylinder", "Vertical Ellipsoidal Cylinder", "Sphere", "Ellipsoidal Spheroid", "Horizontal Cylinder Along Photometric Horizontal", "Horizontal Ellipsoidal Cylinder Along Photometric Horizontal", "Horizontal Cylinder Perpendicular to Photometric Horizontal", "Horizontal Ellipsoidal Cylinder Perpendicular to Photometric Horizontal", "Vertical Circle Facing Photometirc Horizontal", "Vertical Ellipse Facing Photometric Horizontal"})
        Me.cmbLuminousShape.Location = New System.Drawing.Point(206, 26)
        Me.cmbLuminousShape.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbLuminousShape.Name = "cmbLuminousShape"
        Me.cmbLuminousShape.Size = New System.Drawing.Size(532, 28)
        Me.cmbLuminousShape.TabIndex = 17
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(766, 778)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(112, 35)
        Me.btnApply.TabIndex = 15
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(896, 778)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 35)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnlCaption
        '
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1026, 51)
        Me.pnlCaption.TabIndex = 24
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(874, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 26
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(944, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 25
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(18, 14)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(236, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "DIMENSION MANAGER"
        '
        'InformationLabel
        '
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(18, 778)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(744, 35)
        Me.InformationLabel.TabIndex = 48
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DimensionManager_FORM_IES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1026, 828)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.grbProperties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "DimensionManager_FORM_IES"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dimension Manager"
        Me.grbProperties.ResumeLayout(False)
        Me.grbProperties.PerformLayout()
        CType(Me.pbxLumShape, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblLuminousShape As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents lblHeight As Label
    Friend WithEvents lblLenght As Label
    Friend WithEvents lblWidth As Label
    Friend WithEvents GroupBox2 As GroupBox
    Public WithEvents btnApply As Button
    Public WithEvents btnClose As Button
    Public WithEvents UnitsFeetRDB As RadioButton
    Public WithEvents UnitsMetersRDB As RadioButton
    Public WithEvents NumericUpDown3 As NumericUpDown
    Public WithEvents NumericUpDown1 As NumericUpDown
    Public WithEvents NumericUpDown2 As NumericUpDown
    Public WithEvents cmbLuminousShape As ComboBox
    Friend WithEvents pbxLumShape As PictureBox
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents lbl_Title As Label
    Public WithEvents InformationLabel As Label
    Public WithEvents grbProperties As GroupBox
End Class
