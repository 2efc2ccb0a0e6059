<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DirectRatios_FORM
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nud_k1 = New System.Windows.Forms.NumericUpDown()
        Me.nud_k2 = New System.Windows.Forms.NumericUpDown()
        Me.nud_k3 = New System.Windows.Forms.NumericUpDown()
        Me.nud_k4 = New System.Windows.Forms.NumericUpDown()
        Me.nud_k5 = New System.Windows.Forms.NumericUpDown()
        Me.nud_k6 = New System.Windows.Forms.NumericUpDown()
        Me.nud_k7 = New System.Windows.Forms.NumericUpDown()
        Me.nud_k8 = New System.Windows.Forms.NumericUpDown()
        Me.nud_k9 = New System.Windows.Forms.NumericUpDown()
        Me.nud_k10 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btn_Calculate = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cbx_SHR = New System.Windows.Forms.ComboBox()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_Save = New System.Windows.Forms.Button()
        Me.lbl_Filename = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Note = New System.Windows.Forms.GroupBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.pnlCaption.SuspendLayout()
        CType(Me.nud_k1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_k2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_k3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_k4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_k5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_k6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_k7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_k8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_k9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_k10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Note.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1056, 51)
        Me.pnlCaption.TabIndex = 20
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(915, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 19
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(984, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 18
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(18, 11)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(341, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "UTILIZATION FACTORS MANAGER"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 41)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 20)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "k = 0.60"
        '
        'nud_k1
        '
        Me.nud_k1.DecimalPlaces = 4
        Me.nud_k1.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.nud_k1.Location = New System.Drawing.Point(116, 39)
        Me.nud_k1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_k1.Name = "nud_k1"
        Me.nud_k1.Size = New System.Drawing.Size(180, 26)
        Me.nud_k1.TabIndex = 22
        '
        'nud_k2
        '
        Me.nud_k2.DecimalPlaces = 4
        Me.nud_k2.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.nud_k2.Location = New System.Drawing.Point(116, 79)
        Me.nud_k2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_k2.Name = "nud_k2"
        Me.nud_k2.Size = New System.Drawing.Size(180, 26)
        Me.nud_k2.TabIndex = 23
        '
        'nud_k3
        '
        Me.nud_k3.DecimalPlaces = 4
        Me.nud_k3.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.nud_k3.Location = New System.Drawing.Point(116, 119)
        Me.nud_k3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_k3.Name = "nud_k3"
        Me.nud_k3.Size = New System.Drawing.Size(180, 26)
        Me.nud_k3.TabIndex = 24
        '
        'nud_k4
        '
        Me.nud_k4.DecimalPlaces = 4
        Me.nud_k4.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.nud_k4.Location = New System.Drawing.Point(116, 159)
        Me.nud_k4.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_k4.Name = "nud_k4"
        Me.nud_k4.Size = New System.Drawing.Size(180, 26)
        Me.nud_k4.TabIndex = 25
        '
        'nud_k5
        '
        Me.nud_k5.DecimalPlaces = 4
        Me.nud_k5.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.nud_k5.Location = New System.Drawing.Point(116, 199)
        Me.nud_k5.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_k5.Name = "nud_k5"
        Me.nud_k5.Size = New System.Drawing.Size(180, 26)
        Me.nud_k5.TabIndex = 26
        '
        'nud_k6
        '
        Me.nud_k6.DecimalPlaces = 4
        Me.nud_k6.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.nud_k6.Location = New System.Drawing.Point(441, 39)
        Me.nud_k6.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_k6.Name = "nud_k6"
        Me.nud_k6.Size = New System.Drawing.Size(180, 26)
        Me.nud_k6.TabIndex = 27
        '
        'nud_k7
        '
        Me.nud_k7.DecimalPlaces = 4
        Me.nud_k7.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.nud_k7.Location = New System.Drawing.Point(441, 79)
        Me.nud_k7.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_k7.Name = "nud_k7"
        Me.nud_k7.Size = New System.Drawing.Size(180, 26)
        Me.nud_k7.TabIndex = 28
        '
        'nud_k8
        '
        Me.nud_k8.DecimalPlaces = 4
        Me.nud_k8.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.nud_k8.Location = New System.Drawing.Point(441, 119)
        Me.nud_k8.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_k8.Name = "nud_k8"
        Me.nud_k8.Size = New System.Drawing.Size(180, 26)
        Me.nud_k8.TabIndex = 29
        '
        'nud_k9
        '
        Me.nud_k9.DecimalPlaces = 4
        Me.nud_k9.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.nud_k9.Location = New System.Drawing.Point(441, 159)
        Me.nud_k9.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_k9.Name = "nud_k9"
        Me.nud_k9.Size = New System.Drawing.Size(180, 26)
        Me.nud_k9.TabIndex = 30
        '
        'nud_k10
        '
        Me.nud_k10.DecimalPlaces = 4
        Me.nud_k10.Increment = New Decimal(New Integer() {1, 0, 0, 262144})
        Me.nud_k10.Location = New System.Drawing.Point(441, 199)
        Me.nud_k10.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.nud_k10.Name = "nud_k10"
        Me.nud_k10.Size = New System.Drawing.Size(180, 26)
        Me.nud_k10.TabIndex = 31
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 81)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 20)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "k = 0.80"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 121)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 20)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "k = 1.00"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 161)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 20)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "k = 1.25"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 201)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 20)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "k = 1.50"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(342, 41)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(65, 20)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "k = 2.00"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(342, 81)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 20)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "k = 2.50"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(342, 121)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(65, 20)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "k = 3.00"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(342, 161)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 20)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "k = 4.00"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(342, 201)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 20)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "k = 5.00"
        '
        'btn_Calculate
        '
        Me.btn_Calculate.Location = New System.Drawing.Point(508, 260)
        Me.btn_Calculate.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Calculate.Name = "btn_Calculate"
        Me.btn_Calculate.Size = New System.Drawing.Size(112, 35)
        Me.btn_Calculate.TabIndex = 41
        Me.btn_Calculate.Text = "Calculate"
        Me.btn_Calculate.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(122, 268)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(172, 20)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Spacing to height ratio:"
        '
        'cbx_SHR
        '
        Me.cbx_SHR.FormattingEnabled = True
        Me.cbx_SHR.Items.AddRange(New Object() {"1.00", "1.25", "1.50"})
        Me.cbx_SHR.Location = New System.Drawing.Point(300, 262)
        Me.cbx_SHR.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbx_SHR.Name = "cbx_SHR"
        Me.cbx_SHR.Size = New System.Drawing.Size(180, 28)
        Me.cbx_SHR.TabIndex = 43
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(18, 469)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(778, 35)
        Me.InformationLabel.TabIndex = 46
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(927, 469)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(112, 35)
        Me.btn_Close.TabIndex = 45
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Save
        '
        Me.btn_Save.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save.Location = New System.Drawing.Point(806, 469)
        Me.btn_Save.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Save.Name = "btn_Save"
        Me.btn_Save.Size = New System.Drawing.Size(112, 35)
        Me.btn_Save.TabIndex = 44
        Me.btn_Save.Text = "Save"
        Me.btn_Save.UseVisualStyleBackColor = True
        '
        'lbl_Filename
        '
        Me.lbl_Filename.AutoSize = True
        Me.lbl_Filename.Location = New System.Drawing.Point(18, 69)
        Me.lbl_Filename.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Filename.Name = "lbl_Filename"
        Me.lbl_Filename.Size = New System.Drawing.Size(138, 20)
        Me.lbl_Filename.TabIndex = 47
        Me.lbl_Filename.Text = "Filename: xxxxx.ldt"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.nud_k1)
        Me.GroupBox1.Controls.Add(Me.nud_k2)
        Me.GroupBox1.Controls.Add(Me.nud_k3)
        Me.GroupBox1.Controls.Add(Me.nud_k4)
        Me.GroupBox1.Controls.Add(Me.nud_k5)
        Me.GroupBox1.Controls.Add(Me.nud_k6)
        Me.GroupBox1.Controls.Add(Me.nud_k7)
        Me.GroupBox1.Controls.Add(Me.btn_Calculate)
        Me.GroupBox1.Controls.Add(Me.cbx_SHR)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.nud_k8)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.nud_k9)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.nud_k10)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 101)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GroupBox1.Size = New System.Drawing.Size(636, 352)
        Me.GroupBox1.TabIndex = 48
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Properties"
        '
        'Note
        '
        Me.Note.Controls.Add(Me.RichTextBox1)
        Me.Note.Location = New System.Drawing.Point(663, 101)
        Me.Note.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Note.Name = "Note"
        Me.Note.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Note.Size = New System.Drawing.Size(377, 352)
        Me.Note.TabIndex = 52
        Me.Note.TabStop = False
        Me.Note.Text = "Note"
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Menu
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(9, 29)
        Me.RichTextBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(345, 301)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = "Utlization factors can be used just in Eulumdat files." & Global.Microsoft.VisualBasic.ChrW(10) & "In case of IES files these fact" &
    "ors will be added to the keywords."
        '
        'DirectRatios_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1058, 519)
        Me.Controls.Add(Me.Note)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbl_Filename)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Save)
        Me.Controls.Add(Me.pnlCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "DirectRatios_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Utilization Factors Manager"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        CType(Me.nud_k1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_k2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_k3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_k4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_k5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_k6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_k7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_k8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_k9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_k10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Note.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents closePanel As Panel
    Friend WithEvents lbl_Title As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Public WithEvents nud_k1 As NumericUpDown
    Public WithEvents nud_k2 As NumericUpDown
    Public WithEvents nud_k3 As NumericUpDown
    Public WithEvents nud_k4 As NumericUpDown
    Public WithEvents nud_k5 As NumericUpDown
    Public WithEvents nud_k6 As NumericUpDown
    Public WithEvents nud_k7 As NumericUpDown
    Public WithEvents nud_k8 As NumericUpDown
    Public WithEvents nud_k9 As NumericUpDown
    Public WithEvents nud_k10 As NumericUpDown
    Public WithEvents InformationLabel As Label
    Public WithEvents btn_Close As Button
    Public WithEvents btn_Save As Button
    Public WithEvents btn_Calculate As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Note As GroupBox
    Friend WithEvents RichTextBox1 As RichTextBox
    Public WithEvents lbl_Filename As Label
    Public WithEvents cbx_SHR As ComboBox
End Class
