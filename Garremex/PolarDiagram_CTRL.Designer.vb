<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PolarDiagram_CTRL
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar()
        Me.ValuesFontFamily_BTN = New System.Windows.Forms.Button()
        Me.ValuesFontFamily = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ValuesColor_BTN = New System.Windows.Forms.Button()
        Me.UnitInformationFontFamily = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.InformationsFontFamily_BTN = New System.Windows.Forms.Button()
        Me.UnitInformation_Color = New System.Windows.Forms.Button()
        Me.InformationsFontFamily = New System.Windows.Forms.TextBox()
        Me.UnitInformationFontFamily_BTN = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.InformationsColor_BTN = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.AnglesFontFamily_BTN = New System.Windows.Forms.Button()
        Me.AnglesFontFamily = New System.Windows.Forms.TextBox()
        Me.AnglesColor_BTN = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DefaultColorOfDiagramLines = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ColorDialogBox = New System.Windows.Forms.ColorDialog()
        Me.FontDialogBox = New System.Windows.Forms.FontDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.UnitInformation_BackgroundColor = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Values_BackGroundColor = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.SubLinesColor_BTN = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Default_BackgroundColor = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DefaultColorOfC90_270 = New System.Windows.Forms.Button()
        Me.Default_DiagramBackgroundColor = New System.Windows.Forms.Button()
        Me.DefaultColorOfC0_180 = New System.Windows.Forms.Button()
        Me.Default_BorderLineColor = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ShowValuesUnit = New System.Windows.Forms.GroupBox()
        Me.ShowUnit = New System.Windows.Forms.CheckBox()
        Me.ShowInformationOfPlanes = New System.Windows.Forms.CheckBox()
        Me.ShowAngles = New System.Windows.Forms.CheckBox()
        Me.ShowIntensityValues = New System.Windows.Forms.CheckBox()
        Me.ShowTotalLumen = New System.Windows.Forms.CheckBox()
        Me.ShowMaxIntensity = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DefaultColor_RotatedDiagram = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ShowValuesUnit.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(159, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Default values on polar diagram:"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"cd", "cd/klm"})
        Me.ComboBox1.Location = New System.Drawing.Point(194, 93)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(142, 21)
        Me.ComboBox1.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.HScrollBar1)
        Me.GroupBox1.Controls.Add(Me.ValuesFontFamily_BTN)
        Me.GroupBox1.Controls.Add(Me.ValuesFontFamily)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.ValuesColor_BTN)
        Me.GroupBox1.Controls.Add(Me.UnitInformationFontFamily)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.InformationsFontFamily_BTN)
        Me.GroupBox1.Controls.Add(Me.UnitInformation_Color)
        Me.GroupBox1.Controls.Add(Me.InformationsFontFamily)
        Me.GroupBox1.Controls.Add(Me.UnitInformationFontFamily_BTN)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.InformationsColor_BTN)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.AnglesFontFamily_BTN)
        Me.GroupBox1.Controls.Add(Me.AnglesFontFamily)
        Me.GroupBox1.Controls.Add(Me.AnglesColor_BTN)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 132)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 121)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fonts"
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Location = New System.Drawing.Point(479, 16)
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(80, 17)
        Me.HScrollBar1.TabIndex = 42
        '
        'ValuesFontFamily_BTN
        '
        Me.ValuesFontFamily_BTN.Location = New System.Drawing.Point(344, 65)
        Me.ValuesFontFamily_BTN.Name = "ValuesFontFamily_BTN"
        Me.ValuesFontFamily_BTN.Size = New System.Drawing.Size(25, 23)
        Me.ValuesFontFamily_BTN.TabIndex = 41
        Me.ValuesFontFamily_BTN.Text = "..."
        Me.ValuesFontFamily_BTN.UseVisualStyleBackColor = True
        '
        'ValuesFontFamily
        '
        Me.ValuesFontFamily.Location = New System.Drawing.Point(194, 66)
        Me.ValuesFontFamily.Name = "ValuesFontFamily"
        Me.ValuesFontFamily.Size = New System.Drawing.Size(142, 20)
        Me.ValuesFontFamily.TabIndex = 40
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Values Font Family:"
        '
        'ValuesColor_BTN
        '
        Me.ValuesColor_BTN.Location = New System.Drawing.Point(372, 65)
        Me.ValuesColor_BTN.Margin = New System.Windows.Forms.Padding(1)
        Me.ValuesColor_BTN.Name = "ValuesColor_BTN"
        Me.ValuesColor_BTN.Size = New System.Drawing.Size(23, 23)
        Me.ValuesColor_BTN.TabIndex = 38
        Me.ValuesColor_BTN.UseVisualStyleBackColor = True
        '
        'UnitInformationFontFamily
        '
        Me.UnitInformationFontFamily.Location = New System.Drawing.Point(194, 92)
        Me.UnitInformationFontFamily.Name = "UnitInformationFontFamily"
        Me.UnitInformationFontFamily.Size = New System.Drawing.Size(142, 20)
        Me.UnitInformationFontFamily.TabIndex = 32
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(85, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Unit Font Family:"
        '
        'InformationsFontFamily_BTN
        '
        Me.InformationsFontFamily_BTN.Location = New System.Drawing.Point(344, 41)
        Me.InformationsFontFamily_BTN.Name = "InformationsFontFamily_BTN"
        Me.InformationsFontFamily_BTN.Size = New System.Drawing.Size(25, 23)
        Me.InformationsFontFamily_BTN.TabIndex = 37
        Me.InformationsFontFamily_BTN.Text = "..."
        Me.InformationsFontFamily_BTN.UseVisualStyleBackColor = True
        '
        'UnitInformation_Color
        '
        Me.UnitInformation_Color.Location = New System.Drawing.Point(372, 91)
        Me.UnitInformation_Color.Margin = New System.Windows.Forms.Padding(1)
        Me.UnitInformation_Color.Name = "UnitInformation_Color"
        Me.UnitInformation_Color.Size = New System.Drawing.Size(23, 23)
        Me.UnitInformation_Color.TabIndex = 30
        Me.UnitInformation_Color.UseVisualStyleBackColor = True
        '
        'InformationsFontFamily
        '
        Me.InformationsFontFamily.Location = New System.Drawing.Point(194, 42)
        Me.InformationsFontFamily.Name = "InformationsFontFamily"
        Me.InformationsFontFamily.Size = New System.Drawing.Size(142, 20)
        Me.InformationsFontFamily.TabIndex = 36
        '
        'UnitInformationFontFamily_BTN
        '
        Me.UnitInformationFontFamily_BTN.Location = New System.Drawing.Point(344, 91)
        Me.UnitInformationFontFamily_BTN.Name = "UnitInformationFontFamily_BTN"
        Me.UnitInformationFontFamily_BTN.Size = New System.Drawing.Size(25, 23)
        Me.UnitInformationFontFamily_BTN.TabIndex = 33
        Me.UnitInformationFontFamily_BTN.Text = "..."
        Me.UnitInformationFontFamily_BTN.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(123, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Informations Font Family:"
        '
        'InformationsColor_BTN
        '
        Me.InformationsColor_BTN.Location = New System.Drawing.Point(372, 41)
        Me.InformationsColor_BTN.Margin = New System.Windows.Forms.Padding(1)
        Me.InformationsColor_BTN.Name = "InformationsColor_BTN"
        Me.InformationsColor_BTN.Size = New System.Drawing.Size(23, 23)
        Me.InformationsColor_BTN.TabIndex = 34
        Me.InformationsColor_BTN.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Angles Font Family:"
        '
        'AnglesFontFamily_BTN
        '
        Me.AnglesFontFamily_BTN.Location = New System.Drawing.Point(344, 16)
        Me.AnglesFontFamily_BTN.Name = "AnglesFontFamily_BTN"
        Me.AnglesFontFamily_BTN.Size = New System.Drawing.Size(25, 23)
        Me.AnglesFontFamily_BTN.TabIndex = 29
        Me.AnglesFontFamily_BTN.Text = "..."
        Me.AnglesFontFamily_BTN.UseVisualStyleBackColor = True
        '
        'AnglesFontFamily
        '
        Me.AnglesFontFamily.Location = New System.Drawing.Point(194, 18)
        Me.AnglesFontFamily.Name = "AnglesFontFamily"
        Me.AnglesFontFamily.Size = New System.Drawing.Size(142, 20)
        Me.AnglesFontFamily.TabIndex = 28
        '
        'AnglesColor_BTN
        '
        Me.AnglesColor_BTN.Location = New System.Drawing.Point(372, 16)
        Me.AnglesColor_BTN.Margin = New System.Windows.Forms.Padding(1)
        Me.AnglesColor_BTN.Name = "AnglesColor_BTN"
        Me.AnglesColor_BTN.Size = New System.Drawing.Size(23, 23)
        Me.AnglesColor_BTN.TabIndex = 26
        Me.AnglesColor_BTN.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(250, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Diagram border lines color:"
        '
        'DefaultColorOfDiagramLines
        '
        Me.DefaultColorOfDiagramLines.Location = New System.Drawing.Point(183, 41)
        Me.DefaultColorOfDiagramLines.Margin = New System.Windows.Forms.Padding(1)
        Me.DefaultColorOfDiagramLines.Name = "DefaultColorOfDiagramLines"
        Me.DefaultColorOfDiagramLines.Size = New System.Drawing.Size(24, 23)
        Me.DefaultColorOfDiagramLines.TabIndex = 24
        Me.DefaultColorOfDiagramLines.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Diagram major gridline color:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.UnitInformation_BackgroundColor)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.Values_BackGroundColor)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.SubLinesColor_BTN)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Default_BackgroundColor)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.DefaultColorOfC90_270)
        Me.GroupBox3.Controls.Add(Me.Default_DiagramBackgroundColor)
        Me.GroupBox3.Controls.Add(Me.DefaultColorOfC0_180)
        Me.GroupBox3.Controls.Add(Me.Default_BorderLineColor)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.DefaultColorOfDiagramLines)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 259)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(480, 145)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Colors"
        '
        'UnitInformation_BackgroundColor
        '
        Me.UnitInformation_BackgroundColor.Location = New System.Drawing.Point(444, 118)
        Me.UnitInformation_BackgroundColor.Margin = New System.Windows.Forms.Padding(1)
        Me.UnitInformation_BackgroundColor.Name = "UnitInformation_BackgroundColor"
        Me.UnitInformation_BackgroundColor.Size = New System.Drawing.Size(24, 23)
        Me.UnitInformation_BackgroundColor.TabIndex = 36
        Me.UnitInformation_BackgroundColor.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(250, 123)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(115, 13)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Unit background color:"
        '
        'Values_BackGroundColor
        '
        Me.Values_BackGroundColor.Location = New System.Drawing.Point(183, 118)
        Me.Values_BackGroundColor.Margin = New System.Windows.Forms.Padding(1)
        Me.Values_BackGroundColor.Name = "Values_BackGroundColor"
        Me.Values_BackGroundColor.Size = New System.Drawing.Size(24, 23)
        Me.Values_BackGroundColor.TabIndex = 34
        Me.Values_BackGroundColor.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(16, 123)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(128, 13)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Values background color:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(139, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Diagram minor gridline color:"
        '
        'SubLinesColor_BTN
        '
        Me.SubLinesColor_BTN.Location = New System.Drawing.Point(183, 66)
        Me.SubLinesColor_BTN.Margin = New System.Windows.Forms.Padding(1)
        Me.SubLinesColor_BTN.Name = "SubLinesColor_BTN"
        Me.SubLinesColor_BTN.Size = New System.Drawing.Size(24, 23)
        Me.SubLinesColor_BTN.TabIndex = 32
        Me.SubLinesColor_BTN.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(94, 13)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Background color:"
        '
        'Default_BackgroundColor
        '
        Me.Default_BackgroundColor.Location = New System.Drawing.Point(183, 16)
        Me.Default_BackgroundColor.Margin = New System.Windows.Forms.Padding(1)
        Me.Default_BackgroundColor.Name = "Default_BackgroundColor"
        Me.Default_BackgroundColor.Size = New System.Drawing.Size(24, 23)
        Me.Default_BackgroundColor.TabIndex = 30
        Me.Default_BackgroundColor.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(250, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(122, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "C90-270 halfplane color:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(250, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(135, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Diagram background color:"
        '
        'DefaultColorOfC90_270
        '
        Me.DefaultColorOfC90_270.Location = New System.Drawing.Point(444, 91)
        Me.DefaultColorOfC90_270.Margin = New System.Windows.Forms.Padding(1)
        Me.DefaultColorOfC90_270.Name = "DefaultColorOfC90_270"
        Me.DefaultColorOfC90_270.Size = New System.Drawing.Size(24, 23)
        Me.DefaultColorOfC90_270.TabIndex = 22
        Me.DefaultColorOfC90_270.UseVisualStyleBackColor = True
        '
        'Default_DiagramBackgroundColor
        '
        Me.Default_DiagramBackgroundColor.Location = New System.Drawing.Point(444, 16)
        Me.Default_DiagramBackgroundColor.Margin = New System.Windows.Forms.Padding(1)
        Me.Default_DiagramBackgroundColor.Name = "Default_DiagramBackgroundColor"
        Me.Default_DiagramBackgroundColor.Size = New System.Drawing.Size(24, 23)
        Me.Default_DiagramBackgroundColor.TabIndex = 28
        Me.Default_DiagramBackgroundColor.UseVisualStyleBackColor = True
        '
        'DefaultColorOfC0_180
        '
        Me.DefaultColorOfC0_180.Location = New System.Drawing.Point(183, 91)
        Me.DefaultColorOfC0_180.Margin = New System.Windows.Forms.Padding(1)
        Me.DefaultColorOfC0_180.Name = "DefaultColorOfC0_180"
        Me.DefaultColorOfC0_180.Size = New System.Drawing.Size(24, 23)
        Me.DefaultColorOfC0_180.TabIndex = 20
        Me.DefaultColorOfC0_180.UseVisualStyleBackColor = True
        '
        'Default_BorderLineColor
        '
        Me.Default_BorderLineColor.Location = New System.Drawing.Point(444, 41)
        Me.Default_BorderLineColor.Margin = New System.Windows.Forms.Padding(1)
        Me.Default_BorderLineColor.Name = "Default_BorderLineColor"
        Me.Default_BorderLineColor.Size = New System.Drawing.Size(24, 23)
        Me.Default_BorderLineColor.TabIndex = 26
        Me.Default_BorderLineColor.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(16, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(116, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "C0-180 halfplane color:"
        '
        'ShowValuesUnit
        '
        Me.ShowValuesUnit.Controls.Add(Me.ShowUnit)
        Me.ShowValuesUnit.Controls.Add(Me.ShowInformationOfPlanes)
        Me.ShowValuesUnit.Controls.Add(Me.ShowAngles)
        Me.ShowValuesUnit.Controls.Add(Me.ShowIntensityValues)
        Me.ShowValuesUnit.Controls.Add(Me.ShowTotalLumen)
        Me.ShowValuesUnit.Controls.Add(Me.ShowMaxIntensity)
        Me.ShowValuesUnit.Controls.Add(Me.ComboBox1)
        Me.ShowValuesUnit.Controls.Add(Me.Label1)
        Me.ShowValuesUnit.Location = New System.Drawing.Point(7, 3)
        Me.ShowValuesUnit.Name = "ShowValuesUnit"
        Me.ShowValuesUnit.Size = New System.Drawing.Size(480, 123)
        Me.ShowValuesUnit.TabIndex = 24
        Me.ShowValuesUnit.TabStop = False
        Me.ShowValuesUnit.Text = "Diagram Settings"
        '
        'ShowUnit
        '
        Me.ShowUnit.AutoSize = True
        Me.ShowUnit.Checked = True
        Me.ShowUnit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowUnit.Location = New System.Drawing.Point(268, 39)
        Me.ShowUnit.Name = "ShowUnit"
        Me.ShowUnit.Size = New System.Drawing.Size(146, 17)
        Me.ShowUnit.TabIndex = 6
        Me.ShowUnit.Text = "Show unit on the diagram"
        Me.ShowUnit.UseVisualStyleBackColor = True
        '
        'ShowInformationOfPlanes
        '
        Me.ShowInformationOfPlanes.AutoSize = True
        Me.ShowInformationOfPlanes.Checked = True
        Me.ShowInformationOfPlanes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowInformationOfPlanes.Location = New System.Drawing.Point(268, 19)
        Me.ShowInformationOfPlanes.Name = "ShowInformationOfPlanes"
        Me.ShowInformationOfPlanes.Size = New System.Drawing.Size(153, 17)
        Me.ShowInformationOfPlanes.TabIndex = 5
        Me.ShowInformationOfPlanes.Text = "Show information of planes"
        Me.ShowInformationOfPlanes.UseVisualStyleBackColor = True
        '
        'ShowAngles
        '
        Me.ShowAngles.AutoSize = True
        Me.ShowAngles.Checked = True
        Me.ShowAngles.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowAngles.Location = New System.Drawing.Point(18, 76)
        Me.ShowAngles.Name = "ShowAngles"
        Me.ShowAngles.Size = New System.Drawing.Size(87, 17)
        Me.ShowAngles.TabIndex = 4
        Me.ShowAngles.Text = "Show angles"
        Me.ShowAngles.UseVisualStyleBackColor = True
        '
        'ShowIntensityValues
        '
        Me.ShowIntensityValues.AutoSize = True
        Me.ShowIntensityValues.Checked = True
        Me.ShowIntensityValues.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowIntensityValues.Location = New System.Drawing.Point(18, 58)
        Me.ShowIntensityValues.Name = "ShowIntensityValues"
        Me.ShowIntensityValues.Size = New System.Drawing.Size(201, 17)
        Me.ShowIntensityValues.TabIndex = 3
        Me.ShowIntensityValues.Text = "Show intensity values on the diagram"
        Me.ShowIntensityValues.UseVisualStyleBackColor = True
        '
        'ShowTotalLumen
        '
        Me.ShowTotalLumen.AutoSize = True
        Me.ShowTotalLumen.Checked = True
        Me.ShowTotalLumen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowTotalLumen.Location = New System.Drawing.Point(18, 19)
        Me.ShowTotalLumen.Name = "ShowTotalLumen"
        Me.ShowTotalLumen.Size = New System.Drawing.Size(139, 17)
        Me.ShowTotalLumen.TabIndex = 2
        Me.ShowTotalLumen.Text = "Show total luminous flux"
        Me.ShowTotalLumen.UseVisualStyleBackColor = True
        '
        'ShowMaxIntensity
        '
        Me.ShowMaxIntensity.AutoSize = True
        Me.ShowMaxIntensity.Checked = True
        Me.ShowMaxIntensity.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowMaxIntensity.Location = New System.Drawing.Point(18, 39)
        Me.ShowMaxIntensity.Name = "ShowMaxIntensity"
        Me.ShowMaxIntensity.Size = New System.Drawing.Size(140, 17)
        Me.ShowMaxIntensity.TabIndex = 1
        Me.ShowMaxIntensity.Text = "Show maximum intensity"
        Me.ShowMaxIntensity.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Default color of animated curve:"
        '
        'DefaultColor_RotatedDiagram
        '
        Me.DefaultColor_RotatedDiagram.Location = New System.Drawing.Point(183, 23)
        Me.DefaultColor_RotatedDiagram.Margin = New System.Windows.Forms.Padding(1)
        Me.DefaultColor_RotatedDiagram.Name = "DefaultColor_RotatedDiagram"
        Me.DefaultColor_RotatedDiagram.Size = New System.Drawing.Size(24, 23)
        Me.DefaultColor_RotatedDiagram.TabIndex = 18
        Me.DefaultColor_RotatedDiagram.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DefaultColor_RotatedDiagram)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 410)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(480, 73)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Animation Settings"
        '
        'PolarDiagram_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.AutoValidate = System.Windows.Forms.AutoValidate.Disable
        Me.Controls.Add(Me.ShowValuesUnit)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(5, 15)
        Me.Name = "PolarDiagram_CTRL"
        Me.Size = New System.Drawing.Size(490, 486)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ShowValuesUnit.ResumeLayout(False)
        Me.ShowValuesUnit.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents ColorDialogBox As System.Windows.Forms.ColorDialog
    Public WithEvents AnglesColor_BTN As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents DefaultColorOfDiagramLines As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents FontDialogBox As System.Windows.Forms.FontDialog
    Friend WithEvents AnglesFontFamily_BTN As System.Windows.Forms.Button
    Public WithEvents AnglesFontFamily As System.Windows.Forms.TextBox
    Friend WithEvents ValuesFontFamily_BTN As System.Windows.Forms.Button
    Public WithEvents ValuesFontFamily As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents ValuesColor_BTN As System.Windows.Forms.Button
    Friend WithEvents InformationsFontFamily_BTN As System.Windows.Forms.Button
    Public WithEvents InformationsFontFamily As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents InformationsColor_BTN As System.Windows.Forms.Button
    Friend WithEvents UnitInformationFontFamily_BTN As System.Windows.Forms.Button
    Public WithEvents UnitInformationFontFamily As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents UnitInformation_Color As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Default_BorderLineColor As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents DefaultColorOfC0_180 As System.Windows.Forms.Button
    Public WithEvents DefaultColorOfC90_270 As System.Windows.Forms.Button
    Friend WithEvents ShowValuesUnit As System.Windows.Forms.GroupBox
    Friend WithEvents ShowTotalLumen As System.Windows.Forms.CheckBox
    Friend WithEvents ShowMaxIntensity As System.Windows.Forms.CheckBox
    Friend WithEvents ShowAngles As System.Windows.Forms.CheckBox
    Friend WithEvents ShowIntensityValues As System.Windows.Forms.CheckBox
    Friend WithEvents ShowInformationOfPlanes As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Default_DiagramBackgroundColor As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Default_BackgroundColor As System.Windows.Forms.Button
    Friend WithEvents ShowUnit As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents SubLinesColor_BTN As System.Windows.Forms.Button
    Public WithEvents Values_BackGroundColor As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents UnitInformation_BackgroundColor As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents DefaultColor_RotatedDiagram As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
