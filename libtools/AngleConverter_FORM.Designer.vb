<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AngleConverter_FORM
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.grp_Properties = New System.Windows.Forms.GroupBox()
        Me.cbxSelectorOfStepForG = New System.Windows.Forms.ComboBox()
        Me.cbxSelectorOfStepForC = New System.Windows.Forms.ComboBox()
        Me.lbl_stepOfGTitle = New System.Windows.Forms.Label()
        Me.lbl_stepOfCTitle = New System.Windows.Forms.Label()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.lbl_FileSelector = New System.Windows.Forms.Label()
        Me.cbxFileSelector = New System.Windows.Forms.ComboBox()
        Me.pnlCaption.SuspendLayout()
        Me.grp_Properties.SuspendLayout()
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
        Me.pnlCaption.Size = New System.Drawing.Size(650, 51)
        Me.pnlCaption.TabIndex = 15
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(507, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 9
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(578, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 7
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(18, 14)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(167, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "CONVERT TOOL"
        '
        'grp_Properties
        '
        Me.grp_Properties.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Properties.Controls.Add(Me.cbxSelectorOfStepForG)
        Me.grp_Properties.Controls.Add(Me.cbxSelectorOfStepForC)
        Me.grp_Properties.Controls.Add(Me.lbl_stepOfGTitle)
        Me.grp_Properties.Controls.Add(Me.lbl_stepOfCTitle)
        Me.grp_Properties.Location = New System.Drawing.Point(12, 121)
        Me.grp_Properties.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.grp_Properties.Name = "grp_Properties"
        Me.grp_Properties.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.grp_Properties.Size = New System.Drawing.Size(626, 168)
        Me.grp_Properties.TabIndex = 16
        Me.grp_Properties.TabStop = False
        Me.grp_Properties.Text = "Properties"
        '
        'cbxSelectorOfStepForG
        '
        Me.cbxSelectorOfStepForG.FormattingEnabled = True
        Me.cbxSelectorOfStepForG.Items.AddRange(New Object() {"0.1", "0.15", "0.2", "0.25", "0.5", "1", "1.5", "2", "2.5", "5"})
        Me.cbxSelectorOfStepForG.Location = New System.Drawing.Point(366, 95)
        Me.cbxSelectorOfStepForG.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cbxSelectorOfStepForG.Name = "cbxSelectorOfStepForG"
        Me.cbxSelectorOfStepForG.Size = New System.Drawing.Size(136, 28)
        Me.cbxSelectorOfStepForG.TabIndex = 45
        '
        'cbxSelectorOfStepForC
        '
        Me.cbxSelectorOfStepForC.FormattingEnabled = True
        Me.cbxSelectorOfStepForC.Items.AddRange(New Object() {"1", "2", "2.5", "5", "10", "15", "20", "22.5", "30"})
        Me.cbxSelectorOfStepForC.Location = New System.Drawing.Point(366, 45)
        Me.cbxSelectorOfStepForC.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cbxSelectorOfStepForC.Name = "cbxSelectorOfStepForC"
        Me.cbxSelectorOfStepForC.Size = New System.Drawing.Size(136, 28)
        Me.cbxSelectorOfStepForC.TabIndex = 44
        '
        'lbl_stepOfGTitle
        '
        Me.lbl_stepOfGTitle.AutoSize = True
        Me.lbl_stepOfGTitle.Location = New System.Drawing.Point(22, 98)
        Me.lbl_stepOfGTitle.Name = "lbl_stepOfGTitle"
        Me.lbl_stepOfGTitle.Size = New System.Drawing.Size(273, 20)
        Me.lbl_stepOfGTitle.TabIndex = 43
        Me.lbl_stepOfGTitle.Text = "Select the step of the gamma angles:"
        '
        'lbl_stepOfCTitle
        '
        Me.lbl_stepOfCTitle.AutoSize = True
        Me.lbl_stepOfCTitle.Location = New System.Drawing.Point(22, 48)
        Me.lbl_stepOfCTitle.Name = "lbl_stepOfCTitle"
        Me.lbl_stepOfCTitle.Size = New System.Drawing.Size(231, 20)
        Me.lbl_stepOfCTitle.TabIndex = 42
        Me.lbl_stepOfCTitle.Text = "Select the step of C-halfplanes:"
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(10, 346)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(408, 35)
        Me.InformationLabel.TabIndex = 39
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(536, 346)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.TabIndex = 41
        Me.btn_Close.Text = "btnClose"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'btn_Apply
        '
        Me.btn_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Apply.Location = New System.Drawing.Point(428, 346)
        Me.btn_Apply.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(100, 35)
        Me.btn_Apply.TabIndex = 40
        Me.btn_Apply.Text = "btnApply"
        Me.btn_Apply.UseVisualStyleBackColor = True
        '
        'lbl_FileSelector
        '
        Me.lbl_FileSelector.AutoSize = True
        Me.lbl_FileSelector.Location = New System.Drawing.Point(16, 73)
        Me.lbl_FileSelector.Name = "lbl_FileSelector"
        Me.lbl_FileSelector.Size = New System.Drawing.Size(108, 20)
        Me.lbl_FileSelector.TabIndex = 0
        Me.lbl_FileSelector.Text = "lblFileSelector"
        '
        'cbxFileSelector
        '
        Me.cbxFileSelector.FormattingEnabled = True
        Me.cbxFileSelector.Location = New System.Drawing.Point(131, 70)
        Me.cbxFileSelector.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbxFileSelector.Name = "cbxFileSelector"
        Me.cbxFileSelector.Size = New System.Drawing.Size(507, 28)
        Me.cbxFileSelector.TabIndex = 46
        '
        'AngleConverter_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(650, 392)
        Me.Controls.Add(Me.cbxFileSelector)
        Me.Controls.Add(Me.lbl_FileSelector)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.grp_Properties)
        Me.Controls.Add(Me.pnlCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "AngleConverter_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Convert_FORM"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.grp_Properties.ResumeLayout(False)
        Me.grp_Properties.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents lbl_Title As Label
    Public WithEvents InformationLabel As Label
    Public WithEvents btn_Close As Button
    Public WithEvents btn_Apply As Button
    Public WithEvents grp_Properties As GroupBox
    Public WithEvents lbl_stepOfGTitle As Label
    Public WithEvents lbl_stepOfCTitle As Label
    Public WithEvents lbl_FileSelector As Label
    Public WithEvents cbxSelectorOfStepForC As ComboBox
    Public WithEvents cbxSelectorOfStepForG As ComboBox
    Public WithEvents cbxFileSelector As ComboBox
End Class
