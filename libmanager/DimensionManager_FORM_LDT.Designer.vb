<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DimensionManager_FORM_LDT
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
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.Close_BTN = New System.Windows.Forms.Button()
        Me.Save_BTN = New System.Windows.Forms.Button()
        Me.lbl_WidthOfLuminare = New System.Windows.Forms.Label()
        Me.lbl_LengthOfLuminare = New System.Windows.Forms.Label()
        Me.lbl_HeightOfLuminare = New System.Windows.Forms.Label()
        Me.lbl_LengthOfLuminousArea = New System.Windows.Forms.Label()
        Me.lbl_WidthOfLuminousArea = New System.Windows.Forms.Label()
        Me.lbl_HeightOfLuminousAreaC180 = New System.Windows.Forms.Label()
        Me.lbl_HeightOfLuminousAreaC90 = New System.Windows.Forms.Label()
        Me.lbl_HeightOfLuminousAreaC0 = New System.Windows.Forms.Label()
        Me.lbl_HeightOfLuminousAreaC270 = New System.Windows.Forms.Label()
        Me.nud_LengthOfLuminare = New System.Windows.Forms.NumericUpDown()
        Me.nud_WidthOfLuminare = New System.Windows.Forms.NumericUpDown()
        Me.nud_HeightOfLuminare = New System.Windows.Forms.NumericUpDown()
        Me.nud_LengthOfLuminousArea = New System.Windows.Forms.NumericUpDown()
        Me.nud_WidthOfLuminousArea = New System.Windows.Forms.NumericUpDown()
        Me.nud_HeightOfLuminousAreaC0 = New System.Windows.Forms.NumericUpDown()
        Me.nud_HeightOfLuminousAreaC90 = New System.Windows.Forms.NumericUpDown()
        Me.nud_HeightOfLuminousAreaC180 = New System.Windows.Forms.NumericUpDown()
        Me.nud_HeightOfLuminousAreaC270 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.Properties_GRP = New System.Windows.Forms.GroupBox()
        Me.pnlCaption.SuspendLayout()
        CType(Me.nud_LengthOfLuminare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_WidthOfLuminare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_HeightOfLuminare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_LengthOfLuminousArea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_WidthOfLuminousArea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_HeightOfLuminousAreaC0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_HeightOfLuminousAreaC90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_HeightOfLuminousAreaC180, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_HeightOfLuminousAreaC270, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Properties_GRP.SuspendLayout()
        Me.SuspendLayout()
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
        Me.pnlCaption.Size = New System.Drawing.Size(634, 51)
        Me.pnlCaption.TabIndex = 19
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(483, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 26
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(552, 0)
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
        'Close_BTN
        '
        Me.Close_BTN.Location = New System.Drawing.Point(500, 461)
        Me.Close_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Close_BTN.Name = "Close_BTN"
        Me.Close_BTN.Size = New System.Drawing.Size(112, 35)
        Me.Close_BTN.TabIndex = 18
        Me.Close_BTN.Text = "Close"
        Me.Close_BTN.UseVisualStyleBackColor = True
        '
        'Save_BTN
        '
        Me.Save_BTN.Location = New System.Drawing.Point(370, 461)
        Me.Save_BTN.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Save_BTN.Name = "Save_BTN"
        Me.Save_BTN.Size = New System.Drawing.Size(112, 34)
        Me.Save_BTN.TabIndex = 17
        Me.Save_BTN.Text = "Save"
        Me.Save_BTN.UseVisualStyleBackColor = True
        '
        'lbl_WidthOfLuminare
        '
        Me.lbl_WidthOfLuminare.AutoSize = True
        Me.lbl_WidthOfLuminare.Location = New System.Drawing.Point(9, 69)
        Me.lbl_WidthOfLuminare.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_WidthOfLuminare.Name = "lbl_WidthOfLuminare"
        Me.lbl_WidthOfLuminare.Size = New System.Drawing.Size(135, 20)
        Me.lbl_WidthOfLuminare.TabIndex = 20
        Me.lbl_WidthOfLuminare.Text = "Width of luminaire"
        '
        'lbl_LengthOfLuminare
        '
        Me.lbl_LengthOfLuminare.AutoSize = True
        Me.lbl_LengthOfLuminare.Location = New System.Drawing.Point(9, 29)
        Me.lbl_LengthOfLuminare.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_LengthOfLuminare.Name = "lbl_LengthOfLuminare"
        Me.lbl_LengthOfLuminare.Size = New System.Drawing.Size(220, 20)
        Me.lbl_LengthOfLuminare.TabIndex = 21
        Me.lbl_LengthOfLuminare.Text = "Length/diameter of Luminaire "
        '
        'lbl_HeightOfLuminare
        '
        Me.lbl_HeightOfLuminare.AutoSize = True
        Me.lbl_HeightOfLuminare.Location = New System.Drawing.Point(9, 109)
        Me.lbl_HeightOfLuminare.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_HeightOfLuminare.Name = "lbl_HeightOfLuminare"
        Me.lbl_HeightOfLuminare.Size = New System.Drawing.Size(141, 20)
        Me.lbl_HeightOfLuminare.TabIndex = 22
        Me.lbl_HeightOfLuminare.Text = "Height of luminaire"
        '
        'lbl_LengthOfLuminousArea
        '
        Me.lbl_LengthOfLuminousArea.AutoSize = True
        Me.lbl_LengthOfLuminousArea.Location = New System.Drawing.Point(9, 149)
        Me.lbl_LengthOfLuminousArea.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_LengthOfLuminousArea.Name = "lbl_LengthOfLuminousArea"
        Me.lbl_LengthOfLuminousArea.Size = New System.Drawing.Size(246, 20)
        Me.lbl_LengthOfLuminousArea.TabIndex = 23
        Me.lbl_LengthOfLuminousArea.Text = "Length/diameter of luminous area"
        '
        'lbl_WidthOfLuminousArea
        '
        Me.lbl_WidthOfLuminousArea.AutoSize = True
        Me.lbl_WidthOfLuminousArea.Location = New System.Drawing.Point(9, 189)
        Me.lbl_WidthOfLuminousArea.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_WidthOfLuminousArea.Name = "lbl_WidthOfLuminousArea"
        Me.lbl_WidthOfLuminousArea.Size = New System.Drawing.Size(171, 20)
        Me.lbl_WidthOfLuminousArea.TabIndex = 24
        Me.lbl_WidthOfLuminousArea.Text = "Width of luminous area"
        '
        'lbl_HeightOfLuminousAreaC180
        '
        Me.lbl_HeightOfLuminousAreaC180.AutoSize = True
        Me.lbl_HeightOfLuminousAreaC180.Location = New System.Drawing.Point(9, 309)
        Me.lbl_HeightOfLuminousAreaC180.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_HeightOfLuminousAreaC180.Name = "lbl_HeightOfLuminousAreaC180"
        Me.lbl_HeightOfLuminousAreaC180.Size = New System.Drawing.Size(263, 20)
        Me.lbl_HeightOfLuminousAreaC180.TabIndex = 25
        Me.lbl_HeightOfLuminousAreaC180.Text = "Height of luminous area C180-plane"
        '
        'lbl_HeightOfLuminousAreaC90
        '
        Me.lbl_HeightOfLuminousAreaC90.AutoSize = True
        Me.lbl_HeightOfLuminousAreaC90.Location = New System.Drawing.Point(9, 269)
        Me.lbl_HeightOfLuminousAreaC90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_HeightOfLuminousAreaC90.Name = "lbl_HeightOfLuminousAreaC90"
        Me.lbl_HeightOfLuminousAreaC90.Size = New System.Drawing.Size(254, 20)
        Me.lbl_HeightOfLuminousAreaC90.TabIndex = 26
        Me.lbl_HeightOfLuminousAreaC90.Text = "Height of luminous area C90-plane"
        '
        'lbl_HeightOfLuminousAreaC0
        '
        Me.lbl_HeightOfLuminousAreaC0.AutoSize = True
        Me.lbl_HeightOfLuminousAreaC0.Location = New System.Drawing.Point(9, 229)
        Me.lbl_HeightOfLuminousAreaC0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_HeightOfLuminousAreaC0.Name = "lbl_HeightOfLuminousAreaC0"
        Me.lbl_HeightOfLuminousAreaC0.Size = New System.Drawing.Size(245, 20)
        Me.lbl_HeightOfLuminousAreaC0.TabIndex = 27
        Me.lbl_HeightOfLuminousAreaC0.Text = "Height of luminous area C0-plane"
        '
        'lbl_HeightOfLuminousAreaC270
        '
        Me.lbl_HeightOfLuminousAreaC270.AutoSize = True
        Me.lbl_HeightOfLuminousAreaC270.Location = New System.Drawing.Point(9, 349)
        Me.lbl_HeightOfLuminousAreaC270.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_HeightOfLuminousAreaC270.Name = "lbl_HeightOfLuminousAreaC270"
        Me.lbl_HeightOfLuminousAreaC270.Size = New System.Drawing.Size(263, 20)
        Me.lbl_HeightOfLuminousAreaC270.TabIndex = 28
        Me.lbl_HeightOfLuminousAreaC270.Text = "Height of luminous area C270-plane"
        '
        'nud_LengthOfLuminare
        '
        Me.nud_LengthOfLuminare.Location = New System.Drawing.Point(361, 26)
        Me.nud_LengthOfLuminare.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_LengthOfLuminare.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_LengthOfLuminare.Name = "nud_LengthOfLuminare"
        Me.nud_LengthOfLuminare.Size = New System.Drawing.Size(180, 26)
        Me.nud_LengthOfLuminare.TabIndex = 29
        '
        'nud_WidthOfLuminare
        '
        Me.nud_WidthOfLuminare.Location = New System.Drawing.Point(361, 66)
        Me.nud_WidthOfLuminare.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_WidthOfLuminare.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_WidthOfLuminare.Name = "nud_WidthOfLuminare"
        Me.nud_WidthOfLuminare.Size = New System.Drawing.Size(180, 26)
        Me.nud_WidthOfLuminare.TabIndex = 30
        '
        'nud_HeightOfLuminare
        '
        Me.nud_HeightOfLuminare.Location = New System.Drawing.Point(361, 106)
        Me.nud_HeightOfLuminare.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_HeightOfLuminare.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_HeightOfLuminare.Name = "nud_HeightOfLuminare"
        Me.nud_HeightOfLuminare.Size = New System.Drawing.Size(180, 26)
        Me.nud_HeightOfLuminare.TabIndex = 31
        '
        'nud_LengthOfLuminousArea
        '
        Me.nud_LengthOfLuminousArea.Location = New System.Drawing.Point(361, 146)
        Me.nud_LengthOfLuminousArea.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_LengthOfLuminousArea.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_LengthOfLuminousArea.Name = "nud_LengthOfLuminousArea"
        Me.nud_LengthOfLuminousArea.Size = New System.Drawing.Size(180, 26)
        Me.nud_LengthOfLuminousArea.TabIndex = 32
        '
        'nud_WidthOfLuminousArea
        '
        Me.nud_WidthOfLuminousArea.Location = New System.Drawing.Point(361, 186)
        Me.nud_WidthOfLuminousArea.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_WidthOfLuminousArea.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_WidthOfLuminousArea.Name = "nud_WidthOfLuminousArea"
        Me.nud_WidthOfLuminousArea.Size = New System.Drawing.Size(180, 26)
        Me.nud_WidthOfLuminousArea.TabIndex = 33
        '
        'nud_HeightOfLuminousAreaC0
        '
        Me.nud_HeightOfLuminousAreaC0.Location = New System.Drawing.Point(361, 226)
        Me.nud_HeightOfLuminousAreaC0.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_HeightOfLuminousAreaC0.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_HeightOfLuminousAreaC0.Name = "nud_HeightOfLuminousAreaC0"
        Me.nud_HeightOfLuminousAreaC0.Size = New System.Drawing.Size(180, 26)
        Me.nud_HeightOfLuminousAreaC0.TabIndex = 34
        '
        'nud_HeightOfLuminousAreaC90
        '
        Me.nud_HeightOfLuminousAreaC90.Location = New System.Drawing.Point(361, 266)
        Me.nud_HeightOfLuminousAreaC90.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_HeightOfLuminousAreaC90.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_HeightOfLuminousAreaC90.Name = "nud_HeightOfLuminousAreaC90"
        Me.nud_HeightOfLuminousAreaC90.Size = New System.Drawing.Size(180, 26)
        Me.nud_HeightOfLuminousAreaC90.TabIndex = 35
        '
        'nud_HeightOfLuminousAreaC180
        '
        Me.nud_HeightOfLuminousAreaC180.Location = New System.Drawing.Point(361, 306)
        Me.nud_HeightOfLuminousAreaC180.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_HeightOfLuminousAreaC180.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_HeightOfLuminousAreaC180.Name = "nud_HeightOfLuminousAreaC180"
        Me.nud_HeightOfLuminousAreaC180.Size = New System.Drawing.Size(180, 26)
        Me.nud_HeightOfLuminousAreaC180.TabIndex = 36
        '
        'nud_HeightOfLuminousAreaC270
        '
        Me.nud_HeightOfLuminousAreaC270.Location = New System.Drawing.Point(361, 346)
        Me.nud_HeightOfLuminousAreaC270.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_HeightOfLuminousAreaC270.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nud_HeightOfLuminousAreaC270.Name = "nud_HeightOfLuminousAreaC270"
        Me.nud_HeightOfLuminousAreaC270.Size = New System.Drawing.Size(180, 26)
        Me.nud_HeightOfLuminousAreaC270.TabIndex = 37
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(550, 29)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 20)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "mm"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(550, 69)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 20)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "mm"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(550, 109)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 20)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "mm"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(550, 149)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(35, 20)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "mm"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(550, 189)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 20)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "mm"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(550, 229)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 20)
        Me.Label15.TabIndex = 43
        Me.Label15.Text = "mm"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(550, 269)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(35, 20)
        Me.Label16.TabIndex = 44
        Me.Label16.Text = "mm"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(550, 309)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(35, 20)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "mm"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(550, 349)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(35, 20)
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "mm"
        '
        'InformationLabel
        '
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(17, 462)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(327, 35)
        Me.InformationLabel.TabIndex = 47
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Properties_GRP
        '
        Me.Properties_GRP.Controls.Add(Me.lbl_LengthOfLuminare)
        Me.Properties_GRP.Controls.Add(Me.lbl_WidthOfLuminare)
        Me.Properties_GRP.Controls.Add(Me.Label18)
        Me.Properties_GRP.Controls.Add(Me.lbl_HeightOfLuminare)
        Me.Properties_GRP.Controls.Add(Me.Label17)
        Me.Properties_GRP.Controls.Add(Me.lbl_LengthOfLuminousArea)
        Me.Properties_GRP.Controls.Add(Me.Label16)
        Me.Properties_GRP.Controls.Add(Me.lbl_WidthOfLuminousArea)
        Me.Properties_GRP.Controls.Add(Me.Label15)
        Me.Properties_GRP.Controls.Add(Me.lbl_HeightOfLuminousAreaC180)
        Me.Properties_GRP.Controls.Add(Me.Label14)
        Me.Properties_GRP.Controls.Add(Me.lbl_HeightOfLuminousAreaC90)
        Me.Properties_GRP.Controls.Add(Me.Label13)
        Me.Properties_GRP.Controls.Add(Me.lbl_HeightOfLuminousAreaC0)
        Me.Properties_GRP.Controls.Add(Me.Label12)
        Me.Properties_GRP.Controls.Add(Me.lbl_HeightOfLuminousAreaC270)
        Me.Properties_GRP.Controls.Add(Me.Label11)
        Me.Properties_GRP.Controls.Add(Me.nud_LengthOfLuminare)
        Me.Properties_GRP.Controls.Add(Me.Label10)
        Me.Properties_GRP.Controls.Add(Me.nud_WidthOfLuminare)
        Me.Properties_GRP.Controls.Add(Me.nud_HeightOfLuminousAreaC270)
        Me.Properties_GRP.Controls.Add(Me.nud_HeightOfLuminare)
        Me.Properties_GRP.Controls.Add(Me.nud_HeightOfLuminousAreaC180)
        Me.Properties_GRP.Controls.Add(Me.nud_LengthOfLuminousArea)
        Me.Properties_GRP.Controls.Add(Me.nud_HeightOfLuminousAreaC90)
        Me.Properties_GRP.Controls.Add(Me.nud_WidthOfLuminousArea)
        Me.Properties_GRP.Controls.Add(Me.nud_HeightOfLuminousAreaC0)
        Me.Properties_GRP.Location = New System.Drawing.Point(18, 60)
        Me.Properties_GRP.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Properties_GRP.Name = "Properties_GRP"
        Me.Properties_GRP.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Properties_GRP.Size = New System.Drawing.Size(594, 398)
        Me.Properties_GRP.TabIndex = 48
        Me.Properties_GRP.TabStop = False
        Me.Properties_GRP.Text = "Properties"
        '
        'DimensionManager_FORM_LDT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 512)
        Me.Controls.Add(Me.Properties_GRP)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.Close_BTN)
        Me.Controls.Add(Me.Save_BTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "DimensionManager_FORM_LDT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dimension Manager"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        CType(Me.nud_LengthOfLuminare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_WidthOfLuminare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_HeightOfLuminare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_LengthOfLuminousArea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_WidthOfLuminousArea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_HeightOfLuminousAreaC0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_HeightOfLuminousAreaC90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_HeightOfLuminousAreaC180, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_HeightOfLuminousAreaC270, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Properties_GRP.ResumeLayout(False)
        Me.Properties_GRP.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlCaption As System.Windows.Forms.Panel
    Friend WithEvents minimizePanel As System.Windows.Forms.Panel
    Friend WithEvents closePanel As System.Windows.Forms.Panel
    Public WithEvents Close_BTN As System.Windows.Forms.Button
    Public WithEvents Save_BTN As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents nud_LengthOfLuminare As System.Windows.Forms.NumericUpDown
    Public WithEvents nud_WidthOfLuminare As System.Windows.Forms.NumericUpDown
    Public WithEvents nud_HeightOfLuminare As System.Windows.Forms.NumericUpDown
    Public WithEvents nud_LengthOfLuminousArea As System.Windows.Forms.NumericUpDown
    Public WithEvents nud_WidthOfLuminousArea As System.Windows.Forms.NumericUpDown
    Public WithEvents nud_HeightOfLuminousAreaC0 As System.Windows.Forms.NumericUpDown
    Public WithEvents nud_HeightOfLuminousAreaC90 As System.Windows.Forms.NumericUpDown
    Public WithEvents nud_HeightOfLuminousAreaC180 As System.Windows.Forms.NumericUpDown
    Public WithEvents nud_HeightOfLuminousAreaC270 As System.Windows.Forms.NumericUpDown
    Public WithEvents lbl_WidthOfLuminare As System.Windows.Forms.Label
    Public WithEvents lbl_LengthOfLuminare As System.Windows.Forms.Label
    Public WithEvents lbl_LengthOfLuminousArea As System.Windows.Forms.Label
    Public WithEvents lbl_WidthOfLuminousArea As System.Windows.Forms.Label
    Public WithEvents InformationLabel As System.Windows.Forms.Label
    Public WithEvents lbl_Title As System.Windows.Forms.Label
    Public WithEvents Properties_GRP As System.Windows.Forms.GroupBox
    Public WithEvents lbl_HeightOfLuminare As System.Windows.Forms.Label
    Public WithEvents lbl_HeightOfLuminousAreaC180 As System.Windows.Forms.Label
    Public WithEvents lbl_HeightOfLuminousAreaC90 As System.Windows.Forms.Label
    Public WithEvents lbl_HeightOfLuminousAreaC0 As System.Windows.Forms.Label
    Public WithEvents lbl_HeightOfLuminousAreaC270 As System.Windows.Forms.Label
End Class
