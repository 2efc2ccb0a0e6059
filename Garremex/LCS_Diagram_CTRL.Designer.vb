<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LCS_Diagram_CTRL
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.UH_FillColor = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.UL_FillColor = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BVH_FillColor = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BH_FillColor = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BM_FillColor = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BL_FillColor = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FVH_FillColor = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FH_FillColor = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FM_FillColor = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FL_FillColor = New System.Windows.Forms.Button()
        Me.ColorDialogBox = New System.Windows.Forms.ColorDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.SideInformationFontType = New System.Windows.Forms.Button()
        Me.FluxValueInformationFontType = New System.Windows.Forms.Button()
        Me.TextBox_FluxValueInformationFontType = New System.Windows.Forms.TextBox()
        Me.TextBox_SideInformationFontType = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.FluxValueInformationFontColor = New System.Windows.Forms.Button()
        Me.SideInformationFontColor = New System.Windows.Forms.Button()
        Me.AreaInformationFontType = New System.Windows.Forms.Button()
        Me.AngleInformationFontType = New System.Windows.Forms.Button()
        Me.TextBox_AreaInformationFontType = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.AreaInformationFontColor = New System.Windows.Forms.Button()
        Me.TextBox_AngleInformationFontType = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.AngleInformationFontColor = New System.Windows.Forms.Button()
        Me.FontDialogBox = New System.Windows.Forms.FontDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LCS_ShowSideInformation = New System.Windows.Forms.CheckBox()
        Me.LCS_ShowValuesOnTheDiagram = New System.Windows.Forms.CheckBox()
        Me.LCS_ShowAngleInformation = New System.Windows.Forms.CheckBox()
        Me.LCS_ShowAreaInformation = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ValueBackGroundColor = New System.Windows.Forms.Button()
        Me.DiagramBackgroundColor = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.DiagramLineColor = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.UH_FillColor)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.UL_FillColor)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.BVH_FillColor)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.BH_FillColor)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.BM_FillColor)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.BL_FillColor)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.FVH_FillColor)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.FH_FillColor)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.FM_FillColor)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.FL_FillColor)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 460)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(720, 295)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Area Colors"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(26, 243)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(105, 20)
        Me.Label10.TabIndex = 49
        Me.Label10.Text = "Upward High:"
        '
        'UH_FillColor
        '
        Me.UH_FillColor.Location = New System.Drawing.Point(220, 235)
        Me.UH_FillColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.UH_FillColor.Name = "UH_FillColor"
        Me.UH_FillColor.Size = New System.Drawing.Size(36, 35)
        Me.UH_FillColor.TabIndex = 50
        Me.UH_FillColor.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(26, 203)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 20)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "Upward Low:"
        '
        'UL_FillColor
        '
        Me.UL_FillColor.Location = New System.Drawing.Point(220, 195)
        Me.UL_FillColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.UL_FillColor.Name = "UL_FillColor"
        Me.UL_FillColor.Size = New System.Drawing.Size(36, 35)
        Me.UL_FillColor.TabIndex = 48
        Me.UL_FillColor.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(410, 158)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(156, 20)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Backward Very High:"
        '
        'BVH_FillColor
        '
        Me.BVH_FillColor.Location = New System.Drawing.Point(604, 151)
        Me.BVH_FillColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.BVH_FillColor.Name = "BVH_FillColor"
        Me.BVH_FillColor.Size = New System.Drawing.Size(36, 35)
        Me.BVH_FillColor.TabIndex = 46
        Me.BVH_FillColor.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(410, 120)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Backward High:"
        '
        'BH_FillColor
        '
        Me.BH_FillColor.Location = New System.Drawing.Point(604, 112)
        Me.BH_FillColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.BH_FillColor.Name = "BH_FillColor"
        Me.BH_FillColor.Size = New System.Drawing.Size(36, 35)
        Me.BH_FillColor.TabIndex = 44
        Me.BH_FillColor.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(410, 82)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(143, 20)
        Me.Label7.TabIndex = 41
        Me.Label7.Text = "Backward Medium:"
        '
        'BM_FillColor
        '
        Me.BM_FillColor.Location = New System.Drawing.Point(604, 74)
        Me.BM_FillColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.BM_FillColor.Name = "BM_FillColor"
        Me.BM_FillColor.Size = New System.Drawing.Size(36, 35)
        Me.BM_FillColor.TabIndex = 42
        Me.BM_FillColor.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(410, 43)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 20)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Backward Low:"
        '
        'BL_FillColor
        '
        Me.BL_FillColor.Location = New System.Drawing.Point(604, 35)
        Me.BL_FillColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.BL_FillColor.Name = "BL_FillColor"
        Me.BL_FillColor.Size = New System.Drawing.Size(36, 35)
        Me.BL_FillColor.TabIndex = 40
        Me.BL_FillColor.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 158)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 20)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Forward Very High:"
        '
        'FVH_FillColor
        '
        Me.FVH_FillColor.Location = New System.Drawing.Point(220, 151)
        Me.FVH_FillColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.FVH_FillColor.Name = "FVH_FillColor"
        Me.FVH_FillColor.Size = New System.Drawing.Size(36, 35)
        Me.FVH_FillColor.TabIndex = 38
        Me.FVH_FillColor.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 120)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 20)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Forward High:"
        '
        'FH_FillColor
        '
        Me.FH_FillColor.Location = New System.Drawing.Point(220, 112)
        Me.FH_FillColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.FH_FillColor.Name = "FH_FillColor"
        Me.FH_FillColor.Size = New System.Drawing.Size(36, 35)
        Me.FH_FillColor.TabIndex = 36
        Me.FH_FillColor.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 82)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(131, 20)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Forward Medium:"
        '
        'FM_FillColor
        '
        Me.FM_FillColor.Location = New System.Drawing.Point(220, 74)
        Me.FM_FillColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.FM_FillColor.Name = "FM_FillColor"
        Me.FM_FillColor.Size = New System.Drawing.Size(36, 35)
        Me.FM_FillColor.TabIndex = 34
        Me.FM_FillColor.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 43)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 20)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Forward Low:"
        '
        'FL_FillColor
        '
        Me.FL_FillColor.Location = New System.Drawing.Point(220, 35)
        Me.FL_FillColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.FL_FillColor.Name = "FL_FillColor"
        Me.FL_FillColor.Size = New System.Drawing.Size(36, 35)
        Me.FL_FillColor.TabIndex = 32
        Me.FL_FillColor.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.SideInformationFontType)
        Me.GroupBox2.Controls.Add(Me.FluxValueInformationFontType)
        Me.GroupBox2.Controls.Add(Me.TextBox_FluxValueInformationFontType)
        Me.GroupBox2.Controls.Add(Me.TextBox_SideInformationFontType)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.FluxValueInformationFontColor)
        Me.GroupBox2.Controls.Add(Me.SideInformationFontColor)
        Me.GroupBox2.Controls.Add(Me.AreaInformationFontType)
        Me.GroupBox2.Controls.Add(Me.AngleInformationFontType)
        Me.GroupBox2.Controls.Add(Me.TextBox_AreaInformationFontType)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.AreaInformationFontColor)
        Me.GroupBox2.Controls.Add(Me.TextBox_AngleInformationFontType)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.AngleInformationFontColor)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 120)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox2.Size = New System.Drawing.Size(720, 197)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Fonts"
        '
        'SideInformationFontType
        '
        Me.SideInformationFontType.Location = New System.Drawing.Point(486, 109)
        Me.SideInformationFontType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SideInformationFontType.Name = "SideInformationFontType"
        Me.SideInformationFontType.Size = New System.Drawing.Size(36, 35)
        Me.SideInformationFontType.TabIndex = 66
        Me.SideInformationFontType.Text = "..."
        Me.SideInformationFontType.UseVisualStyleBackColor = True
        '
        'FluxValueInformationFontType
        '
        Me.FluxValueInformationFontType.Location = New System.Drawing.Point(486, 154)
        Me.FluxValueInformationFontType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.FluxValueInformationFontType.Name = "FluxValueInformationFontType"
        Me.FluxValueInformationFontType.Size = New System.Drawing.Size(36, 35)
        Me.FluxValueInformationFontType.TabIndex = 62
        Me.FluxValueInformationFontType.Text = "..."
        Me.FluxValueInformationFontType.UseVisualStyleBackColor = True
        '
        'TextBox_FluxValueInformationFontType
        '
        Me.TextBox_FluxValueInformationFontType.Location = New System.Drawing.Point(264, 157)
        Me.TextBox_FluxValueInformationFontType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBox_FluxValueInformationFontType.Name = "TextBox_FluxValueInformationFontType"
        Me.TextBox_FluxValueInformationFontType.Size = New System.Drawing.Size(206, 26)
        Me.TextBox_FluxValueInformationFontType.TabIndex = 61
        '
        'TextBox_SideInformationFontType
        '
        Me.TextBox_SideInformationFontType.Location = New System.Drawing.Point(264, 114)
        Me.TextBox_SideInformationFontType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBox_SideInformationFontType.Name = "TextBox_SideInformationFontType"
        Me.TextBox_SideInformationFontType.Size = New System.Drawing.Size(206, 26)
        Me.TextBox_SideInformationFontType.TabIndex = 65
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(28, 117)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(173, 20)
        Me.Label14.TabIndex = 63
        Me.Label14.Text = "LCS Side Informations:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(28, 160)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(180, 20)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "Flux Value Informations:"
        '
        'FluxValueInformationFontColor
        '
        Me.FluxValueInformationFontColor.Location = New System.Drawing.Point(528, 154)
        Me.FluxValueInformationFontColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.FluxValueInformationFontColor.Name = "FluxValueInformationFontColor"
        Me.FluxValueInformationFontColor.Size = New System.Drawing.Size(36, 35)
        Me.FluxValueInformationFontColor.TabIndex = 60
        Me.FluxValueInformationFontColor.UseVisualStyleBackColor = True
        '
        'SideInformationFontColor
        '
        Me.SideInformationFontColor.Location = New System.Drawing.Point(528, 109)
        Me.SideInformationFontColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.SideInformationFontColor.Name = "SideInformationFontColor"
        Me.SideInformationFontColor.Size = New System.Drawing.Size(36, 35)
        Me.SideInformationFontColor.TabIndex = 64
        Me.SideInformationFontColor.UseVisualStyleBackColor = True
        '
        'AreaInformationFontType
        '
        Me.AreaInformationFontType.Location = New System.Drawing.Point(486, 71)
        Me.AreaInformationFontType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.AreaInformationFontType.Name = "AreaInformationFontType"
        Me.AreaInformationFontType.Size = New System.Drawing.Size(36, 35)
        Me.AreaInformationFontType.TabIndex = 58
        Me.AreaInformationFontType.Text = "..."
        Me.AreaInformationFontType.UseVisualStyleBackColor = True
        '
        'AngleInformationFontType
        '
        Me.AngleInformationFontType.Location = New System.Drawing.Point(486, 29)
        Me.AngleInformationFontType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.AngleInformationFontType.Name = "AngleInformationFontType"
        Me.AngleInformationFontType.Size = New System.Drawing.Size(36, 35)
        Me.AngleInformationFontType.TabIndex = 57
        Me.AngleInformationFontType.Text = "..."
        Me.AngleInformationFontType.UseVisualStyleBackColor = True
        '
        'TextBox_AreaInformationFontType
        '
        Me.TextBox_AreaInformationFontType.Location = New System.Drawing.Point(264, 74)
        Me.TextBox_AreaInformationFontType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBox_AreaInformationFontType.Name = "TextBox_AreaInformationFontType"
        Me.TextBox_AreaInformationFontType.Size = New System.Drawing.Size(206, 26)
        Me.TextBox_AreaInformationFontType.TabIndex = 56
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(28, 77)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(175, 20)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "LCS Area Informations:"
        '
        'AreaInformationFontColor
        '
        Me.AreaInformationFontColor.Location = New System.Drawing.Point(528, 71)
        Me.AreaInformationFontColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.AreaInformationFontColor.Name = "AreaInformationFontColor"
        Me.AreaInformationFontColor.Size = New System.Drawing.Size(36, 35)
        Me.AreaInformationFontColor.TabIndex = 55
        Me.AreaInformationFontColor.UseVisualStyleBackColor = True
        '
        'TextBox_AngleInformationFontType
        '
        Me.TextBox_AngleInformationFontType.Location = New System.Drawing.Point(264, 34)
        Me.TextBox_AngleInformationFontType.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBox_AngleInformationFontType.Name = "TextBox_AngleInformationFontType"
        Me.TextBox_AngleInformationFontType.Size = New System.Drawing.Size(206, 26)
        Me.TextBox_AngleInformationFontType.TabIndex = 53
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(28, 37)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(182, 20)
        Me.Label11.TabIndex = 51
        Me.Label11.Text = "LCS Angle Informations:"
        '
        'AngleInformationFontColor
        '
        Me.AngleInformationFontColor.Location = New System.Drawing.Point(528, 29)
        Me.AngleInformationFontColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.AngleInformationFontColor.Name = "AngleInformationFontColor"
        Me.AngleInformationFontColor.Size = New System.Drawing.Size(36, 35)
        Me.AngleInformationFontColor.TabIndex = 52
        Me.AngleInformationFontColor.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LCS_ShowSideInformation)
        Me.GroupBox3.Controls.Add(Me.LCS_ShowValuesOnTheDiagram)
        Me.GroupBox3.Controls.Add(Me.LCS_ShowAngleInformation)
        Me.GroupBox3.Controls.Add(Me.LCS_ShowAreaInformation)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 5)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox3.Size = New System.Drawing.Size(720, 106)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Diagram Settings"
        '
        'LCS_ShowSideInformation
        '
        Me.LCS_ShowSideInformation.AutoSize = True
        Me.LCS_ShowSideInformation.Location = New System.Drawing.Point(324, 66)
        Me.LCS_ShowSideInformation.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LCS_ShowSideInformation.Name = "LCS_ShowSideInformation"
        Me.LCS_ShowSideInformation.Size = New System.Drawing.Size(191, 24)
        Me.LCS_ShowSideInformation.TabIndex = 3
        Me.LCS_ShowSideInformation.Text = "Show side information"
        Me.LCS_ShowSideInformation.UseVisualStyleBackColor = True
        '
        'LCS_ShowValuesOnTheDiagram
        '
        Me.LCS_ShowValuesOnTheDiagram.AutoSize = True
        Me.LCS_ShowValuesOnTheDiagram.Location = New System.Drawing.Point(324, 31)
        Me.LCS_ShowValuesOnTheDiagram.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LCS_ShowValuesOnTheDiagram.Name = "LCS_ShowValuesOnTheDiagram"
        Me.LCS_ShowValuesOnTheDiagram.Size = New System.Drawing.Size(234, 24)
        Me.LCS_ShowValuesOnTheDiagram.TabIndex = 2
        Me.LCS_ShowValuesOnTheDiagram.Text = "Show values on the diagram"
        Me.LCS_ShowValuesOnTheDiagram.UseVisualStyleBackColor = True
        '
        'LCS_ShowAngleInformation
        '
        Me.LCS_ShowAngleInformation.AutoSize = True
        Me.LCS_ShowAngleInformation.Location = New System.Drawing.Point(30, 66)
        Me.LCS_ShowAngleInformation.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LCS_ShowAngleInformation.Name = "LCS_ShowAngleInformation"
        Me.LCS_ShowAngleInformation.Size = New System.Drawing.Size(201, 24)
        Me.LCS_ShowAngleInformation.TabIndex = 1
        Me.LCS_ShowAngleInformation.Text = "Show angle information"
        Me.LCS_ShowAngleInformation.UseVisualStyleBackColor = True
        '
        'LCS_ShowAreaInformation
        '
        Me.LCS_ShowAreaInformation.AutoSize = True
        Me.LCS_ShowAreaInformation.Location = New System.Drawing.Point(30, 31)
        Me.LCS_ShowAreaInformation.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LCS_ShowAreaInformation.Name = "LCS_ShowAreaInformation"
        Me.LCS_ShowAreaInformation.Size = New System.Drawing.Size(194, 24)
        Me.LCS_ShowAreaInformation.TabIndex = 0
        Me.LCS_ShowAreaInformation.Text = "Show area information"
        Me.LCS_ShowAreaInformation.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.ValueBackGroundColor)
        Me.GroupBox4.Controls.Add(Me.DiagramBackgroundColor)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.DiagramLineColor)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 326)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox4.Size = New System.Drawing.Size(720, 125)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Colors"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(410, 34)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(185, 20)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "Value Background Color:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(26, 34)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(140, 20)
        Me.Label17.TabIndex = 51
        Me.Label17.Text = "Background Color:"
        '
        'ValueBackGroundColor
        '
        Me.ValueBackGroundColor.Location = New System.Drawing.Point(604, 26)
        Me.ValueBackGroundColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.ValueBackGroundColor.Name = "ValueBackGroundColor"
        Me.ValueBackGroundColor.Size = New System.Drawing.Size(36, 35)
        Me.ValueBackGroundColor.TabIndex = 56
        Me.ValueBackGroundColor.UseVisualStyleBackColor = True
        '
        'DiagramBackgroundColor
        '
        Me.DiagramBackgroundColor.Location = New System.Drawing.Point(220, 26)
        Me.DiagramBackgroundColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.DiagramBackgroundColor.Name = "DiagramBackgroundColor"
        Me.DiagramBackgroundColor.Size = New System.Drawing.Size(36, 35)
        Me.DiagramBackgroundColor.TabIndex = 52
        Me.DiagramBackgroundColor.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(26, 72)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(148, 20)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "Diagram Line Color:"
        '
        'DiagramLineColor
        '
        Me.DiagramLineColor.Location = New System.Drawing.Point(220, 65)
        Me.DiagramLineColor.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.DiagramLineColor.Name = "DiagramLineColor"
        Me.DiagramLineColor.Size = New System.Drawing.Size(36, 35)
        Me.DiagramLineColor.TabIndex = 54
        Me.DiagramLineColor.UseVisualStyleBackColor = True
        '
        'LCS_Diagram_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Location = New System.Drawing.Point(5, 15)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "LCS_Diagram_CTRL"
        Me.Size = New System.Drawing.Size(744, 766)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ColorDialogBox As ColorDialog
    Friend WithEvents Label3 As Label
    Public WithEvents FVH_FillColor As Button
    Friend WithEvents Label2 As Label
    Public WithEvents FH_FillColor As Button
    Friend WithEvents Label1 As Label
    Public WithEvents FM_FillColor As Button
    Friend WithEvents Label4 As Label
    Public WithEvents FL_FillColor As Button
    Friend WithEvents Label10 As Label
    Public WithEvents UH_FillColor As Button
    Friend WithEvents Label9 As Label
    Public WithEvents UL_FillColor As Button
    Friend WithEvents Label5 As Label
    Public WithEvents BVH_FillColor As Button
    Friend WithEvents Label6 As Label
    Public WithEvents BH_FillColor As Button
    Friend WithEvents Label7 As Label
    Public WithEvents BM_FillColor As Button
    Friend WithEvents Label8 As Label
    Public WithEvents BL_FillColor As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TextBox_AngleInformationFontType As TextBox
    Friend WithEvents Label11 As Label
    Public WithEvents AngleInformationFontColor As Button
    Friend WithEvents TextBox_AreaInformationFontType As TextBox
    Friend WithEvents Label12 As Label
    Public WithEvents AreaInformationFontColor As Button
    Friend WithEvents AreaInformationFontType As Button
    Friend WithEvents AngleInformationFontType As Button
    Friend WithEvents FluxValueInformationFontType As Button
    Friend WithEvents TextBox_FluxValueInformationFontType As TextBox
    Friend WithEvents Label13 As Label
    Public WithEvents FluxValueInformationFontColor As Button
    Friend WithEvents FontDialogBox As FontDialog
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents LCS_ShowValuesOnTheDiagram As CheckBox
    Friend WithEvents LCS_ShowAngleInformation As CheckBox
    Friend WithEvents LCS_ShowAreaInformation As CheckBox
    Friend WithEvents LCS_ShowSideInformation As CheckBox
    Friend WithEvents SideInformationFontType As Button
    Friend WithEvents TextBox_SideInformationFontType As TextBox
    Friend WithEvents Label14 As Label
    Public WithEvents SideInformationFontColor As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label17 As Label
    Public WithEvents ValueBackGroundColor As Button
    Public WithEvents DiagramBackgroundColor As Button
    Friend WithEvents Label16 As Label
    Public WithEvents DiagramLineColor As Button
End Class
