<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CU_Diagram_CTRL
    Inherits System.Windows.Forms.UserControl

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
        Me.ColorDialogBox = New System.Windows.Forms.ColorDialog()
        Me.ShowValuesUnit = New System.Windows.Forms.GroupBox()
        Me.CU_ShowFluxRatioInformation_CHKBox = New System.Windows.Forms.CheckBox()
        Me.CU_ShowMountingRatioInformation_CHKBox = New System.Windows.Forms.CheckBox()
        Me.CU_ShowInformation_CHKBox = New System.Windows.Forms.CheckBox()
        Me.CU_ShowSideInformation_CHKBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CUDiagram_StreetLineColor = New System.Windows.Forms.Button()
        Me.CUDiagram_HouseLineColor = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CUDiagram_MainLinesColor = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CUDiagram_BackGroundColor = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CUDiagram_DiagramBackGroundColor = New System.Windows.Forms.Button()
        Me.CUDiagram_SubLinesColor = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CUDiagram_AxisLineColor = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CU_FluxRatioInformationFontFamily_BTN = New System.Windows.Forms.Button()
        Me.CU_FluxRatioInformationFontFamily_TXTBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CU_FluxRatioInformationFontColor_BTN = New System.Windows.Forms.Button()
        Me.CU_MountingInformationFontFamily_TXTBox = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CU_SideInformationFontFamily_BTN = New System.Windows.Forms.Button()
        Me.CU_MountingRatioInformationFontColor_BTN = New System.Windows.Forms.Button()
        Me.CU_SideInformationFontFamily_TXTBox = New System.Windows.Forms.TextBox()
        Me.CU_MountingRatioInformationFontFamily_BTN = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CU_SideInformationFontColor_BTN = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CU_InformationFontFamily_BTN = New System.Windows.Forms.Button()
        Me.CU_InformationFontFamily_TXTBox = New System.Windows.Forms.TextBox()
        Me.CU_InformationFontColor_BTN = New System.Windows.Forms.Button()
        Me.FontDialogBox = New System.Windows.Forms.FontDialog()
        Me.ShowValuesUnit.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ShowValuesUnit
        '
        Me.ShowValuesUnit.Controls.Add(Me.CU_ShowFluxRatioInformation_CHKBox)
        Me.ShowValuesUnit.Controls.Add(Me.CU_ShowMountingRatioInformation_CHKBox)
        Me.ShowValuesUnit.Controls.Add(Me.CU_ShowInformation_CHKBox)
        Me.ShowValuesUnit.Controls.Add(Me.CU_ShowSideInformation_CHKBox)
        Me.ShowValuesUnit.Location = New System.Drawing.Point(3, 3)
        Me.ShowValuesUnit.Name = "ShowValuesUnit"
        Me.ShowValuesUnit.Size = New System.Drawing.Size(480, 68)
        Me.ShowValuesUnit.TabIndex = 31
        Me.ShowValuesUnit.TabStop = False
        Me.ShowValuesUnit.Text = "Diagram Settings"
        '
        'CU_ShowFluxRatioInformation_CHKBox
        '
        Me.CU_ShowFluxRatioInformation_CHKBox.AutoSize = True
        Me.CU_ShowFluxRatioInformation_CHKBox.Checked = True
        Me.CU_ShowFluxRatioInformation_CHKBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CU_ShowFluxRatioInformation_CHKBox.Location = New System.Drawing.Point(248, 19)
        Me.CU_ShowFluxRatioInformation_CHKBox.Name = "CU_ShowFluxRatioInformation_CHKBox"
        Me.CU_ShowFluxRatioInformation_CHKBox.Size = New System.Drawing.Size(149, 17)
        Me.CU_ShowFluxRatioInformation_CHKBox.TabIndex = 4
        Me.CU_ShowFluxRatioInformation_CHKBox.Text = "Show flux ratio information"
        Me.CU_ShowFluxRatioInformation_CHKBox.UseVisualStyleBackColor = True
        '
        'CU_ShowMountingRatioInformation_CHKBox
        '
        Me.CU_ShowMountingRatioInformation_CHKBox.AutoSize = True
        Me.CU_ShowMountingRatioInformation_CHKBox.Checked = True
        Me.CU_ShowMountingRatioInformation_CHKBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CU_ShowMountingRatioInformation_CHKBox.Location = New System.Drawing.Point(248, 42)
        Me.CU_ShowMountingRatioInformation_CHKBox.Name = "CU_ShowMountingRatioInformation_CHKBox"
        Me.CU_ShowMountingRatioInformation_CHKBox.Size = New System.Drawing.Size(176, 17)
        Me.CU_ShowMountingRatioInformation_CHKBox.TabIndex = 3
        Me.CU_ShowMountingRatioInformation_CHKBox.Text = "Show mounting ratio information"
        Me.CU_ShowMountingRatioInformation_CHKBox.UseVisualStyleBackColor = True
        '
        'CU_ShowInformation_CHKBox
        '
        Me.CU_ShowInformation_CHKBox.AutoSize = True
        Me.CU_ShowInformation_CHKBox.Checked = True
        Me.CU_ShowInformation_CHKBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CU_ShowInformation_CHKBox.Location = New System.Drawing.Point(18, 19)
        Me.CU_ShowInformation_CHKBox.Name = "CU_ShowInformation_CHKBox"
        Me.CU_ShowInformation_CHKBox.Size = New System.Drawing.Size(166, 17)
        Me.CU_ShowInformation_CHKBox.TabIndex = 2
        Me.CU_ShowInformation_CHKBox.Text = "Show h parameter information"
        Me.CU_ShowInformation_CHKBox.UseVisualStyleBackColor = True
        '
        'CU_ShowSideInformation_CHKBox
        '
        Me.CU_ShowSideInformation_CHKBox.AutoSize = True
        Me.CU_ShowSideInformation_CHKBox.Checked = True
        Me.CU_ShowSideInformation_CHKBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CU_ShowSideInformation_CHKBox.Location = New System.Drawing.Point(18, 39)
        Me.CU_ShowSideInformation_CHKBox.Name = "CU_ShowSideInformation_CHKBox"
        Me.CU_ShowSideInformation_CHKBox.Size = New System.Drawing.Size(211, 17)
        Me.CU_ShowSideInformation_CHKBox.TabIndex = 1
        Me.CU_ShowSideInformation_CHKBox.Text = "Show house and street side information"
        Me.CU_ShowSideInformation_CHKBox.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.CUDiagram_StreetLineColor)
        Me.GroupBox3.Controls.Add(Me.CUDiagram_HouseLineColor)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.CUDiagram_MainLinesColor)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.CUDiagram_BackGroundColor)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.CUDiagram_DiagramBackGroundColor)
        Me.GroupBox3.Controls.Add(Me.CUDiagram_SubLinesColor)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.CUDiagram_AxisLineColor)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 203)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(480, 127)
        Me.GroupBox3.TabIndex = 30
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Colors"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Diagram street line color:"
        '
        'CUDiagram_StreetLineColor
        '
        Me.CUDiagram_StreetLineColor.Location = New System.Drawing.Point(183, 91)
        Me.CUDiagram_StreetLineColor.Margin = New System.Windows.Forms.Padding(1)
        Me.CUDiagram_StreetLineColor.Name = "CUDiagram_StreetLineColor"
        Me.CUDiagram_StreetLineColor.Size = New System.Drawing.Size(24, 23)
        Me.CUDiagram_StreetLineColor.TabIndex = 36
        Me.CUDiagram_StreetLineColor.UseVisualStyleBackColor = True
        '
        'CUDiagram_HouseLineColor
        '
        Me.CUDiagram_HouseLineColor.Location = New System.Drawing.Point(444, 91)
        Me.CUDiagram_HouseLineColor.Margin = New System.Windows.Forms.Padding(1)
        Me.CUDiagram_HouseLineColor.Name = "CUDiagram_HouseLineColor"
        Me.CUDiagram_HouseLineColor.Size = New System.Drawing.Size(24, 23)
        Me.CUDiagram_HouseLineColor.TabIndex = 34
        Me.CUDiagram_HouseLineColor.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(250, 96)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(131, 13)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Diagram house lines color:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(139, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Diagram major gridline color:"
        '
        'CUDiagram_MainLinesColor
        '
        Me.CUDiagram_MainLinesColor.Location = New System.Drawing.Point(183, 66)
        Me.CUDiagram_MainLinesColor.Margin = New System.Windows.Forms.Padding(1)
        Me.CUDiagram_MainLinesColor.Name = "CUDiagram_MainLinesColor"
        Me.CUDiagram_MainLinesColor.Size = New System.Drawing.Size(24, 23)
        Me.CUDiagram_MainLinesColor.TabIndex = 32
        Me.CUDiagram_MainLinesColor.UseVisualStyleBackColor = True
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
        'CUDiagram_BackGroundColor
        '
        Me.CUDiagram_BackGroundColor.Location = New System.Drawing.Point(183, 16)
        Me.CUDiagram_BackGroundColor.Margin = New System.Windows.Forms.Padding(1)
        Me.CUDiagram_BackGroundColor.Name = "CUDiagram_BackGroundColor"
        Me.CUDiagram_BackGroundColor.Size = New System.Drawing.Size(24, 23)
        Me.CUDiagram_BackGroundColor.TabIndex = 30
        Me.CUDiagram_BackGroundColor.UseVisualStyleBackColor = True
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
        'CUDiagram_DiagramBackGroundColor
        '
        Me.CUDiagram_DiagramBackGroundColor.Location = New System.Drawing.Point(444, 16)
        Me.CUDiagram_DiagramBackGroundColor.Margin = New System.Windows.Forms.Padding(1)
        Me.CUDiagram_DiagramBackGroundColor.Name = "CUDiagram_DiagramBackGroundColor"
        Me.CUDiagram_DiagramBackGroundColor.Size = New System.Drawing.Size(24, 23)
        Me.CUDiagram_DiagramBackGroundColor.TabIndex = 28
        Me.CUDiagram_DiagramBackGroundColor.UseVisualStyleBackColor = True
        '
        'CUDiagram_SubLinesColor
        '
        Me.CUDiagram_SubLinesColor.Location = New System.Drawing.Point(444, 66)
        Me.CUDiagram_SubLinesColor.Margin = New System.Windows.Forms.Padding(1)
        Me.CUDiagram_SubLinesColor.Name = "CUDiagram_SubLinesColor"
        Me.CUDiagram_SubLinesColor.Size = New System.Drawing.Size(24, 23)
        Me.CUDiagram_SubLinesColor.TabIndex = 20
        Me.CUDiagram_SubLinesColor.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(250, 71)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(139, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Diagram minor gridline color:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Diagram axis lines color:"
        '
        'CUDiagram_AxisLineColor
        '
        Me.CUDiagram_AxisLineColor.Location = New System.Drawing.Point(183, 41)
        Me.CUDiagram_AxisLineColor.Margin = New System.Windows.Forms.Padding(1)
        Me.CUDiagram_AxisLineColor.Name = "CUDiagram_AxisLineColor"
        Me.CUDiagram_AxisLineColor.Size = New System.Drawing.Size(24, 23)
        Me.CUDiagram_AxisLineColor.TabIndex = 24
        Me.CUDiagram_AxisLineColor.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CU_FluxRatioInformationFontFamily_BTN)
        Me.GroupBox1.Controls.Add(Me.CU_FluxRatioInformationFontFamily_TXTBox)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.CU_FluxRatioInformationFontColor_BTN)
        Me.GroupBox1.Controls.Add(Me.CU_MountingInformationFontFamily_TXTBox)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.CU_SideInformationFontFamily_BTN)
        Me.GroupBox1.Controls.Add(Me.CU_MountingRatioInformationFontColor_BTN)
        Me.GroupBox1.Controls.Add(Me.CU_SideInformationFontFamily_TXTBox)
        Me.GroupBox1.Controls.Add(Me.CU_MountingRatioInformationFontFamily_BTN)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.CU_SideInformationFontColor_BTN)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.CU_InformationFontFamily_BTN)
        Me.GroupBox1.Controls.Add(Me.CU_InformationFontFamily_TXTBox)
        Me.GroupBox1.Controls.Add(Me.CU_InformationFontColor_BTN)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 76)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 121)
        Me.GroupBox1.TabIndex = 29
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fonts"
        '
        'CU_FluxRatioInformationFontFamily_BTN
        '
        Me.CU_FluxRatioInformationFontFamily_BTN.Location = New System.Drawing.Point(365, 65)
        Me.CU_FluxRatioInformationFontFamily_BTN.Name = "CU_FluxRatioInformationFontFamily_BTN"
        Me.CU_FluxRatioInformationFontFamily_BTN.Size = New System.Drawing.Size(25, 23)
        Me.CU_FluxRatioInformationFontFamily_BTN.TabIndex = 41
        Me.CU_FluxRatioInformationFontFamily_BTN.Text = "..."
        Me.CU_FluxRatioInformationFontFamily_BTN.UseVisualStyleBackColor = True
        '
        'CU_FluxRatioInformationFontFamily_TXTBox
        '
        Me.CU_FluxRatioInformationFontFamily_TXTBox.Location = New System.Drawing.Point(215, 66)
        Me.CU_FluxRatioInformationFontFamily_TXTBox.Name = "CU_FluxRatioInformationFontFamily_TXTBox"
        Me.CU_FluxRatioInformationFontFamily_TXTBox.Size = New System.Drawing.Size(142, 20)
        Me.CU_FluxRatioInformationFontFamily_TXTBox.TabIndex = 40
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(168, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Flux Ratio Information Font Family:"
        '
        'CU_FluxRatioInformationFontColor_BTN
        '
        Me.CU_FluxRatioInformationFontColor_BTN.Location = New System.Drawing.Point(393, 65)
        Me.CU_FluxRatioInformationFontColor_BTN.Margin = New System.Windows.Forms.Padding(1)
        Me.CU_FluxRatioInformationFontColor_BTN.Name = "CU_FluxRatioInformationFontColor_BTN"
        Me.CU_FluxRatioInformationFontColor_BTN.Size = New System.Drawing.Size(23, 23)
        Me.CU_FluxRatioInformationFontColor_BTN.TabIndex = 38
        Me.CU_FluxRatioInformationFontColor_BTN.UseVisualStyleBackColor = True
        '
        'CU_MountingInformationFontFamily_TXTBox
        '
        Me.CU_MountingInformationFontFamily_TXTBox.Location = New System.Drawing.Point(215, 92)
        Me.CU_MountingInformationFontFamily_TXTBox.Name = "CU_MountingInformationFontFamily_TXTBox"
        Me.CU_MountingInformationFontFamily_TXTBox.Size = New System.Drawing.Size(142, 20)
        Me.CU_MountingInformationFontFamily_TXTBox.TabIndex = 32
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(15, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(193, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Mounting Ratio Information Font Family:"
        '
        'CU_SideInformationFontFamily_BTN
        '
        Me.CU_SideInformationFontFamily_BTN.Location = New System.Drawing.Point(365, 41)
        Me.CU_SideInformationFontFamily_BTN.Name = "CU_SideInformationFontFamily_BTN"
        Me.CU_SideInformationFontFamily_BTN.Size = New System.Drawing.Size(25, 23)
        Me.CU_SideInformationFontFamily_BTN.TabIndex = 37
        Me.CU_SideInformationFontFamily_BTN.Text = "..."
        Me.CU_SideInformationFontFamily_BTN.UseVisualStyleBackColor = True
        '
        'CU_MountingRatioInformationFontColor_BTN
        '
        Me.CU_MountingRatioInformationFontColor_BTN.Location = New System.Drawing.Point(393, 91)
        Me.CU_MountingRatioInformationFontColor_BTN.Margin = New System.Windows.Forms.Padding(1)
        Me.CU_MountingRatioInformationFontColor_BTN.Name = "CU_MountingRatioInformationFontColor_BTN"
        Me.CU_MountingRatioInformationFontColor_BTN.Size = New System.Drawing.Size(23, 23)
        Me.CU_MountingRatioInformationFontColor_BTN.TabIndex = 30
        Me.CU_MountingRatioInformationFontColor_BTN.UseVisualStyleBackColor = True
        '
        'CU_SideInformationFontFamily_TXTBox
        '
        Me.CU_SideInformationFontFamily_TXTBox.Location = New System.Drawing.Point(215, 42)
        Me.CU_SideInformationFontFamily_TXTBox.Name = "CU_SideInformationFontFamily_TXTBox"
        Me.CU_SideInformationFontFamily_TXTBox.Size = New System.Drawing.Size(142, 20)
        Me.CU_SideInformationFontFamily_TXTBox.TabIndex = 36
        '
        'CU_MountingRatioInformationFontFamily_BTN
        '
        Me.CU_MountingRatioInformationFontFamily_BTN.Location = New System.Drawing.Point(365, 91)
        Me.CU_MountingRatioInformationFontFamily_BTN.Name = "CU_MountingRatioInformationFontFamily_BTN"
        Me.CU_MountingRatioInformationFontFamily_BTN.Size = New System.Drawing.Size(25, 23)
        Me.CU_MountingRatioInformationFontFamily_BTN.TabIndex = 33
        Me.CU_MountingRatioInformationFontFamily_BTN.Text = "..."
        Me.CU_MountingRatioInformationFontFamily_BTN.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(142, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Side Information Font Family:"
        '
        'CU_SideInformationFontColor_BTN
        '
        Me.CU_SideInformationFontColor_BTN.Location = New System.Drawing.Point(393, 41)
        Me.CU_SideInformationFontColor_BTN.Margin = New System.Windows.Forms.Padding(1)
        Me.CU_SideInformationFontColor_BTN.Name = "CU_SideInformationFontColor_BTN"
        Me.CU_SideInformationFontColor_BTN.Size = New System.Drawing.Size(23, 23)
        Me.CU_SideInformationFontColor_BTN.TabIndex = 34
        Me.CU_SideInformationFontColor_BTN.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(127, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "h Information Font Family:"
        '
        'CU_InformationFontFamily_BTN
        '
        Me.CU_InformationFontFamily_BTN.Location = New System.Drawing.Point(365, 16)
        Me.CU_InformationFontFamily_BTN.Name = "CU_InformationFontFamily_BTN"
        Me.CU_InformationFontFamily_BTN.Size = New System.Drawing.Size(25, 23)
        Me.CU_InformationFontFamily_BTN.TabIndex = 29
        Me.CU_InformationFontFamily_BTN.Text = "..."
        Me.CU_InformationFontFamily_BTN.UseVisualStyleBackColor = True
        '
        'CU_InformationFontFamily_TXTBox
        '
        Me.CU_InformationFontFamily_TXTBox.Location = New System.Drawing.Point(215, 18)
        Me.CU_InformationFontFamily_TXTBox.Name = "CU_InformationFontFamily_TXTBox"
        Me.CU_InformationFontFamily_TXTBox.Size = New System.Drawing.Size(142, 20)
        Me.CU_InformationFontFamily_TXTBox.TabIndex = 28
        '
        'CU_InformationFontColor_BTN
        '
        Me.CU_InformationFontColor_BTN.Location = New System.Drawing.Point(393, 16)
        Me.CU_InformationFontColor_BTN.Margin = New System.Windows.Forms.Padding(1)
        Me.CU_InformationFontColor_BTN.Name = "CU_InformationFontColor_BTN"
        Me.CU_InformationFontColor_BTN.Size = New System.Drawing.Size(23, 23)
        Me.CU_InformationFontColor_BTN.TabIndex = 26
        Me.CU_InformationFontColor_BTN.UseVisualStyleBackColor = True
        '
        'CU_Diagram_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ShowValuesUnit)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Location = New System.Drawing.Point(5, 15)
        Me.Name = "CU_Diagram_CTRL"
        Me.Size = New System.Drawing.Size(493, 370)
        Me.ShowValuesUnit.ResumeLayout(False)
        Me.ShowValuesUnit.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ColorDialogBox As System.Windows.Forms.ColorDialog
    Friend WithEvents ShowValuesUnit As GroupBox
    Friend WithEvents CU_ShowMountingRatioInformation_CHKBox As CheckBox
    Friend WithEvents CU_ShowInformation_CHKBox As CheckBox
    Friend WithEvents CU_ShowSideInformation_CHKBox As CheckBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label11 As Label
    Public WithEvents CUDiagram_MainLinesColor As Button
    Friend WithEvents Label4 As Label
    Public WithEvents CUDiagram_BackGroundColor As Button
    Friend WithEvents Label3 As Label
    Public WithEvents CUDiagram_DiagramBackGroundColor As Button
    Public WithEvents CUDiagram_SubLinesColor As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents Label6 As Label
    Public WithEvents CUDiagram_AxisLineColor As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents CU_FluxRatioInformationFontFamily_BTN As Button
    Public WithEvents CU_FluxRatioInformationFontFamily_TXTBox As TextBox
    Friend WithEvents Label10 As Label
    Public WithEvents CU_FluxRatioInformationFontColor_BTN As Button
    Public WithEvents CU_MountingInformationFontFamily_TXTBox As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents CU_SideInformationFontFamily_BTN As Button
    Public WithEvents CU_MountingRatioInformationFontColor_BTN As Button
    Public WithEvents CU_SideInformationFontFamily_TXTBox As TextBox
    Friend WithEvents CU_MountingRatioInformationFontFamily_BTN As Button
    Friend WithEvents Label9 As Label
    Public WithEvents CU_SideInformationFontColor_BTN As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents CU_InformationFontFamily_BTN As Button
    Public WithEvents CU_InformationFontFamily_TXTBox As TextBox
    Public WithEvents CU_InformationFontColor_BTN As Button
    Friend WithEvents FontDialogBox As FontDialog
    Friend WithEvents CU_ShowFluxRatioInformation_CHKBox As CheckBox
    Friend WithEvents Label2 As Label
    Public WithEvents CUDiagram_StreetLineColor As Button
    Public WithEvents CUDiagram_HouseLineColor As Button
    Friend WithEvents Label12 As Label
End Class
