<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Rounding_FORM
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
        Me.grp_SecondStep = New System.Windows.Forms.GroupBox()
        Me.lbl_Info2 = New System.Windows.Forms.Label()
        Me.cbx_StartV = New System.Windows.Forms.ComboBox()
        Me.cbx_StartH = New System.Windows.Forms.ComboBox()
        Me.lbl_Plane2 = New System.Windows.Forms.Label()
        Me.lbl_Plane1 = New System.Windows.Forms.Label()
        Me.cbx_EndH = New System.Windows.Forms.ComboBox()
        Me.lbl_StartV = New System.Windows.Forms.Label()
        Me.lbl_EndH = New System.Windows.Forms.Label()
        Me.lbl_EndV = New System.Windows.Forms.Label()
        Me.lbl_StartH = New System.Windows.Forms.Label()
        Me.cbx_EndV = New System.Windows.Forms.ComboBox()
        Me.grp_FirstStep = New System.Windows.Forms.GroupBox()
        Me.nud_OpValue = New System.Windows.Forms.NumericUpDown()
        Me.lbl_OpValue = New System.Windows.Forms.Label()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.cbx_FileSelector = New System.Windows.Forms.ComboBox()
        Me.lbl_FileSelector = New System.Windows.Forms.Label()
        Me.grp_SecondStep.SuspendLayout()
        Me.grp_FirstStep.SuspendLayout()
        CType(Me.nud_OpValue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCaption.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_SecondStep
        '
        Me.grp_SecondStep.Controls.Add(Me.lbl_Info2)
        Me.grp_SecondStep.Controls.Add(Me.cbx_StartV)
        Me.grp_SecondStep.Controls.Add(Me.cbx_StartH)
        Me.grp_SecondStep.Controls.Add(Me.lbl_Plane2)
        Me.grp_SecondStep.Controls.Add(Me.lbl_Plane1)
        Me.grp_SecondStep.Controls.Add(Me.cbx_EndH)
        Me.grp_SecondStep.Controls.Add(Me.lbl_StartV)
        Me.grp_SecondStep.Controls.Add(Me.lbl_EndH)
        Me.grp_SecondStep.Controls.Add(Me.lbl_EndV)
        Me.grp_SecondStep.Controls.Add(Me.lbl_StartH)
        Me.grp_SecondStep.Controls.Add(Me.cbx_EndV)
        Me.grp_SecondStep.Location = New System.Drawing.Point(12, 234)
        Me.grp_SecondStep.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.grp_SecondStep.Name = "grp_SecondStep"
        Me.grp_SecondStep.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.grp_SecondStep.Size = New System.Drawing.Size(562, 185)
        Me.grp_SecondStep.TabIndex = 60
        Me.grp_SecondStep.TabStop = False
        Me.grp_SecondStep.Text = "2. step"
        '
        'lbl_Info2
        '
        Me.lbl_Info2.AutoSize = True
        Me.lbl_Info2.Location = New System.Drawing.Point(16, 35)
        Me.lbl_Info2.Name = "lbl_Info2"
        Me.lbl_Info2.Size = New System.Drawing.Size(372, 20)
        Me.lbl_Info2.TabIndex = 52
        Me.lbl_Info2.Text = "Select the field where the operations will be applied."
        '
        'cbx_StartV
        '
        Me.cbx_StartV.FormattingEnabled = True
        Me.cbx_StartV.Location = New System.Drawing.Point(188, 132)
        Me.cbx_StartV.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cbx_StartV.Name = "cbx_StartV"
        Me.cbx_StartV.Size = New System.Drawing.Size(136, 28)
        Me.cbx_StartV.TabIndex = 44
        '
        'cbx_StartH
        '
        Me.cbx_StartH.FormattingEnabled = True
        Me.cbx_StartH.Location = New System.Drawing.Point(188, 80)
        Me.cbx_StartH.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cbx_StartH.Name = "cbx_StartH"
        Me.cbx_StartH.Size = New System.Drawing.Size(136, 28)
        Me.cbx_StartH.TabIndex = 4
        '
        'lbl_Plane2
        '
        Me.lbl_Plane2.AutoSize = True
        Me.lbl_Plane2.Location = New System.Drawing.Point(16, 135)
        Me.lbl_Plane2.Name = "lbl_Plane2"
        Me.lbl_Plane2.Size = New System.Drawing.Size(59, 20)
        Me.lbl_Plane2.TabIndex = 51
        Me.lbl_Plane2.Text = "𝛾-plane"
        '
        'lbl_Plane1
        '
        Me.lbl_Plane1.AutoSize = True
        Me.lbl_Plane1.Location = New System.Drawing.Point(16, 85)
        Me.lbl_Plane1.Name = "lbl_Plane1"
        Me.lbl_Plane1.Size = New System.Drawing.Size(97, 20)
        Me.lbl_Plane1.TabIndex = 40
        Me.lbl_Plane1.Text = "C-plane field"
        '
        'cbx_EndH
        '
        Me.cbx_EndH.FormattingEnabled = True
        Me.cbx_EndH.Location = New System.Drawing.Point(370, 80)
        Me.cbx_EndH.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cbx_EndH.Name = "cbx_EndH"
        Me.cbx_EndH.Size = New System.Drawing.Size(136, 28)
        Me.cbx_EndH.TabIndex = 41
        '
        'lbl_StartV
        '
        Me.lbl_StartV.AutoSize = True
        Me.lbl_StartV.Location = New System.Drawing.Point(141, 135)
        Me.lbl_StartV.Name = "lbl_StartV"
        Me.lbl_StartV.Size = New System.Drawing.Size(41, 20)
        Me.lbl_StartV.TabIndex = 47
        Me.lbl_StartV.Text = "from"
        '
        'lbl_EndH
        '
        Me.lbl_EndH.AutoSize = True
        Me.lbl_EndH.Location = New System.Drawing.Point(342, 85)
        Me.lbl_EndH.Name = "lbl_EndH"
        Me.lbl_EndH.Size = New System.Drawing.Size(23, 20)
        Me.lbl_EndH.TabIndex = 42
        Me.lbl_EndH.Text = "to"
        '
        'lbl_EndV
        '
        Me.lbl_EndV.AutoSize = True
        Me.lbl_EndV.Location = New System.Drawing.Point(342, 135)
        Me.lbl_EndV.Name = "lbl_EndV"
        Me.lbl_EndV.Size = New System.Drawing.Size(23, 20)
        Me.lbl_EndV.TabIndex = 46
        Me.lbl_EndV.Text = "to"
        '
        'lbl_StartH
        '
        Me.lbl_StartH.AutoSize = True
        Me.lbl_StartH.Location = New System.Drawing.Point(141, 85)
        Me.lbl_StartH.Name = "lbl_StartH"
        Me.lbl_StartH.Size = New System.Drawing.Size(41, 20)
        Me.lbl_StartH.TabIndex = 43
        Me.lbl_StartH.Text = "from"
        '
        'cbx_EndV
        '
        Me.cbx_EndV.FormattingEnabled = True
        Me.cbx_EndV.Location = New System.Drawing.Point(370, 132)
        Me.cbx_EndV.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cbx_EndV.Name = "cbx_EndV"
        Me.cbx_EndV.Size = New System.Drawing.Size(136, 28)
        Me.cbx_EndV.TabIndex = 45
        '
        'grp_FirstStep
        '
        Me.grp_FirstStep.Controls.Add(Me.nud_OpValue)
        Me.grp_FirstStep.Controls.Add(Me.lbl_OpValue)
        Me.grp_FirstStep.Location = New System.Drawing.Point(13, 122)
        Me.grp_FirstStep.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.grp_FirstStep.Name = "grp_FirstStep"
        Me.grp_FirstStep.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.grp_FirstStep.Size = New System.Drawing.Size(562, 91)
        Me.grp_FirstStep.TabIndex = 59
        Me.grp_FirstStep.TabStop = False
        Me.grp_FirstStep.Text = "1. step"
        '
        'nud_OpValue
        '
        Me.nud_OpValue.Location = New System.Drawing.Point(243, 42)
        Me.nud_OpValue.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.nud_OpValue.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_OpValue.Name = "nud_OpValue"
        Me.nud_OpValue.Size = New System.Drawing.Size(135, 26)
        Me.nud_OpValue.TabIndex = 3
        Me.nud_OpValue.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lbl_OpValue
        '
        Me.lbl_OpValue.AutoSize = True
        Me.lbl_OpValue.Location = New System.Drawing.Point(16, 45)
        Me.lbl_OpValue.Name = "lbl_OpValue"
        Me.lbl_OpValue.Size = New System.Drawing.Size(120, 20)
        Me.lbl_OpValue.TabIndex = 50
        Me.lbl_OpValue.Text = "Decimal places:"
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(471, 454)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.TabIndex = 58
        Me.btn_Close.Text = "Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(15, 454)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(339, 35)
        Me.InformationLabel.TabIndex = 57
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Apply
        '
        Me.btn_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Apply.Location = New System.Drawing.Point(362, 454)
        Me.btn_Apply.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(100, 35)
        Me.btn_Apply.TabIndex = 56
        Me.btn_Apply.Text = "Apply"
        Me.btn_Apply.UseVisualStyleBackColor = True
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(586, 51)
        Me.pnlCaption.TabIndex = 63
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(447, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 19
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(18, 14)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(184, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "ROUNDING TOOL"
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(514, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 17
        '
        'cbx_FileSelector
        '
        Me.cbx_FileSelector.FormattingEnabled = True
        Me.cbx_FileSelector.Location = New System.Drawing.Point(122, 72)
        Me.cbx_FileSelector.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbx_FileSelector.Name = "cbx_FileSelector"
        Me.cbx_FileSelector.Size = New System.Drawing.Size(453, 28)
        Me.cbx_FileSelector.TabIndex = 82
        '
        'lbl_FileSelector
        '
        Me.lbl_FileSelector.AutoSize = True
        Me.lbl_FileSelector.Location = New System.Drawing.Point(15, 76)
        Me.lbl_FileSelector.Name = "lbl_FileSelector"
        Me.lbl_FileSelector.Size = New System.Drawing.Size(98, 20)
        Me.lbl_FileSelector.TabIndex = 81
        Me.lbl_FileSelector.Text = "File selector:"
        '
        'Rounding_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(586, 504)
        Me.Controls.Add(Me.cbx_FileSelector)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.lbl_FileSelector)
        Me.Controls.Add(Me.grp_SecondStep)
        Me.Controls.Add(Me.grp_FirstStep)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.btn_Apply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "Rounding_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rounding_FORM"
        Me.grp_SecondStep.ResumeLayout(False)
        Me.grp_SecondStep.PerformLayout()
        Me.grp_FirstStep.ResumeLayout(False)
        Me.grp_FirstStep.PerformLayout()
        CType(Me.nud_OpValue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents grp_SecondStep As Windows.Forms.GroupBox
    Public WithEvents lbl_Info2 As Windows.Forms.Label
    Public WithEvents cbx_StartV As Windows.Forms.ComboBox
    Public WithEvents cbx_StartH As Windows.Forms.ComboBox
    Public WithEvents lbl_Plane2 As Windows.Forms.Label
    Public WithEvents lbl_Plane1 As Windows.Forms.Label
    Public WithEvents cbx_EndH As Windows.Forms.ComboBox
    Friend WithEvents lbl_StartV As Windows.Forms.Label
    Friend WithEvents lbl_EndH As Windows.Forms.Label
    Friend WithEvents lbl_EndV As Windows.Forms.Label
    Friend WithEvents lbl_StartH As Windows.Forms.Label
    Public WithEvents cbx_EndV As Windows.Forms.ComboBox
    Public WithEvents grp_FirstStep As Windows.Forms.GroupBox
    Public WithEvents nud_OpValue As Windows.Forms.NumericUpDown
    Public WithEvents lbl_OpValue As Windows.Forms.Label
    Public WithEvents btn_Close As Windows.Forms.Button
    Public WithEvents InformationLabel As Windows.Forms.Label
    Public WithEvents btn_Apply As Windows.Forms.Button
    Friend WithEvents pnlCaption As Windows.Forms.Panel
    Friend WithEvents minimizePanel As Windows.Forms.Panel
    Public WithEvents lbl_Title As Windows.Forms.Label
    Friend WithEvents closePanel As Windows.Forms.Panel
    Public WithEvents cbx_FileSelector As System.Windows.Forms.ComboBox
    Public WithEvents lbl_FileSelector As System.Windows.Forms.Label
End Class
