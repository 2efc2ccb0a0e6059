<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FluxConverter_FORM
    Inherits Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_FluxConvertToTitle = New System.Windows.Forms.Label()
        Me.nud_NormalizeTo = New System.Windows.Forms.NumericUpDown()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.lbl_LumenUnit = New System.Windows.Forms.Label()
        Me.cbx_FileSelector = New System.Windows.Forms.ComboBox()
        Me.lbl_FileSelector = New System.Windows.Forms.Label()
        Me.grp_Properties = New System.Windows.Forms.GroupBox()
        CType(Me.nud_NormalizeTo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCaption.SuspendLayout()
        Me.grp_Properties.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_FluxConvertToTitle
        '
        Me.lbl_FluxConvertToTitle.AutoSize = True
        Me.lbl_FluxConvertToTitle.Location = New System.Drawing.Point(24, 49)
        Me.lbl_FluxConvertToTitle.Name = "lbl_FluxConvertToTitle"
        Me.lbl_FluxConvertToTitle.Size = New System.Drawing.Size(164, 20)
        Me.lbl_FluxConvertToTitle.TabIndex = 0
        Me.lbl_FluxConvertToTitle.Text = "lbl_FluxConvertToTitle"
        '
        'nud_NormalizeTo
        '
        Me.nud_NormalizeTo.Location = New System.Drawing.Point(406, 45)
        Me.nud_NormalizeTo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.nud_NormalizeTo.Maximum = New Decimal(New Integer() {1410065408, 2, 0, 0})
        Me.nud_NormalizeTo.Name = "nud_NormalizeTo"
        Me.nud_NormalizeTo.Size = New System.Drawing.Size(178, 26)
        Me.nud_NormalizeTo.TabIndex = 1
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(14, 262)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(405, 35)
        Me.InformationLabel.TabIndex = 32
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(546, 262)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(112, 35)
        Me.btn_Close.TabIndex = 31
        Me.btn_Close.Text = "btn_Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Apply
        '
        Me.btn_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Apply.Location = New System.Drawing.Point(424, 262)
        Me.btn_Apply.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(112, 35)
        Me.btn_Apply.TabIndex = 30
        Me.btn_Apply.Text = "btn_Apply"
        Me.btn_Apply.UseVisualStyleBackColor = True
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
        Me.pnlCaption.Size = New System.Drawing.Size(670, 51)
        Me.pnlCaption.TabIndex = 33
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(530, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 19
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(598, 0)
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
        Me.lbl_Title.Size = New System.Drawing.Size(129, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "NORMALIZE"
        '
        'lbl_LumenUnit
        '
        Me.lbl_LumenUnit.AutoSize = True
        Me.lbl_LumenUnit.Location = New System.Drawing.Point(591, 49)
        Me.lbl_LumenUnit.Name = "lbl_LumenUnit"
        Me.lbl_LumenUnit.Size = New System.Drawing.Size(25, 20)
        Me.lbl_LumenUnit.TabIndex = 36
        Me.lbl_LumenUnit.Text = "lm"
        '
        'cbx_FileSelector
        '
        Me.cbx_FileSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_FileSelector.FormattingEnabled = True
        Me.cbx_FileSelector.Location = New System.Drawing.Point(143, 70)
        Me.cbx_FileSelector.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbx_FileSelector.Name = "cbx_FileSelector"
        Me.cbx_FileSelector.Size = New System.Drawing.Size(514, 28)
        Me.cbx_FileSelector.TabIndex = 81
        '
        'lbl_FileSelector
        '
        Me.lbl_FileSelector.AutoSize = True
        Me.lbl_FileSelector.Location = New System.Drawing.Point(19, 74)
        Me.lbl_FileSelector.Name = "lbl_FileSelector"
        Me.lbl_FileSelector.Size = New System.Drawing.Size(117, 20)
        Me.lbl_FileSelector.TabIndex = 80
        Me.lbl_FileSelector.Text = "lbl_FileSelector"
        '
        'grp_Properties
        '
        Me.grp_Properties.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Properties.Controls.Add(Me.nud_NormalizeTo)
        Me.grp_Properties.Controls.Add(Me.lbl_FluxConvertToTitle)
        Me.grp_Properties.Controls.Add(Me.lbl_LumenUnit)
        Me.grp_Properties.Location = New System.Drawing.Point(17, 122)
        Me.grp_Properties.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grp_Properties.Name = "grp_Properties"
        Me.grp_Properties.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.grp_Properties.Size = New System.Drawing.Size(640, 106)
        Me.grp_Properties.TabIndex = 82
        Me.grp_Properties.TabStop = False
        Me.grp_Properties.Text = "grp_Properties"
        '
        'FluxConverter_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 305)
        Me.Controls.Add(Me.grp_Properties)
        Me.Controls.Add(Me.cbx_FileSelector)
        Me.Controls.Add(Me.lbl_FileSelector)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Apply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "FluxConverter_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Normalize"
        CType(Me.nud_NormalizeTo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.grp_Properties.ResumeLayout(False)
        Me.grp_Properties.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents InformationLabel As Label
    Public WithEvents btn_Close As Button
    Public WithEvents btn_Apply As Button
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents nud_NormalizeTo As NumericUpDown
    Public WithEvents lbl_Title As Label
    Public WithEvents cbx_FileSelector As ComboBox
    Public WithEvents lbl_FileSelector As Label
    Public WithEvents grp_Properties As GroupBox
    Public WithEvents lbl_FluxConvertToTitle As Label
    Public WithEvents lbl_LumenUnit As Label
End Class
