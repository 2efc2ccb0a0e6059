<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Elimination_FORM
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
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.InformationLabel = New System.Windows.Forms.Label()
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
        Me.TopBorder = New System.Windows.Forms.Panel()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.cbx_EndV = New System.Windows.Forms.ComboBox()
        Me.lbl_FileSelector = New System.Windows.Forms.Label()
        Me.grp_Properties = New System.Windows.Forms.GroupBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.cbx_FileSelector = New System.Windows.Forms.ComboBox()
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
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(584, 51)
        Me.pnlCaption.TabIndex = 75
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(442, 0)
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
        Me.lbl_Title.Size = New System.Drawing.Size(205, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "ELIMINATION TOOL"
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(512, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 17
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(15, 362)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(336, 35)
        Me.InformationLabel.TabIndex = 69
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Info2
        '
        Me.lbl_Info2.AutoSize = True
        Me.lbl_Info2.Location = New System.Drawing.Point(16, 38)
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
        'TopBorder
        '
        Me.TopBorder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TopBorder.BackColor = System.Drawing.Color.Red
        Me.TopBorder.Location = New System.Drawing.Point(0, 0)
        Me.TopBorder.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TopBorder.Name = "TopBorder"
        Me.TopBorder.Size = New System.Drawing.Size(584, 2)
        Me.TopBorder.TabIndex = 79
        '
        'btn_Apply
        '
        Me.btn_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Apply.Location = New System.Drawing.Point(358, 362)
        Me.btn_Apply.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(100, 35)
        Me.btn_Apply.TabIndex = 68
        Me.btn_Apply.Text = "btn_Apply"
        Me.btn_Apply.UseVisualStyleBackColor = True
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
        'lbl_FileSelector
        '
        Me.lbl_FileSelector.AutoSize = True
        Me.lbl_FileSelector.Location = New System.Drawing.Point(15, 65)
        Me.lbl_FileSelector.Name = "lbl_FileSelector"
        Me.lbl_FileSelector.Size = New System.Drawing.Size(98, 20)
        Me.lbl_FileSelector.TabIndex = 73
        Me.lbl_FileSelector.Text = "File selector:"
        '
        'grp_Properties
        '
        Me.grp_Properties.Controls.Add(Me.lbl_Info2)
        Me.grp_Properties.Controls.Add(Me.cbx_StartV)
        Me.grp_Properties.Controls.Add(Me.cbx_StartH)
        Me.grp_Properties.Controls.Add(Me.lbl_Plane2)
        Me.grp_Properties.Controls.Add(Me.lbl_Plane1)
        Me.grp_Properties.Controls.Add(Me.cbx_EndH)
        Me.grp_Properties.Controls.Add(Me.lbl_StartV)
        Me.grp_Properties.Controls.Add(Me.lbl_EndH)
        Me.grp_Properties.Controls.Add(Me.lbl_EndV)
        Me.grp_Properties.Controls.Add(Me.lbl_StartH)
        Me.grp_Properties.Controls.Add(Me.cbx_EndV)
        Me.grp_Properties.Location = New System.Drawing.Point(17, 108)
        Me.grp_Properties.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.grp_Properties.Name = "grp_Properties"
        Me.grp_Properties.Padding = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.grp_Properties.Size = New System.Drawing.Size(555, 194)
        Me.grp_Properties.TabIndex = 72
        Me.grp_Properties.TabStop = False
        Me.grp_Properties.Text = "Properties"
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(466, 362)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.TabIndex = 70
        Me.btn_Close.Text = "btn_Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'cbx_FileSelector
        '
        Me.cbx_FileSelector.FormattingEnabled = True
        Me.cbx_FileSelector.Location = New System.Drawing.Point(121, 61)
        Me.cbx_FileSelector.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbx_FileSelector.Name = "cbx_FileSelector"
        Me.cbx_FileSelector.Size = New System.Drawing.Size(445, 28)
        Me.cbx_FileSelector.TabIndex = 80
        '
        'Elimination_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 413)
        Me.Controls.Add(Me.cbx_FileSelector)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.TopBorder)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.lbl_FileSelector)
        Me.Controls.Add(Me.grp_Properties)
        Me.Controls.Add(Me.btn_Close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "Elimination_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elimination"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.grp_Properties.ResumeLayout(False)
        Me.grp_Properties.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Public WithEvents lbl_Title As Label
    Friend WithEvents closePanel As Panel
    Public WithEvents InformationLabel As Label
    Public WithEvents lbl_Info2 As Label
    Public WithEvents cbx_StartV As ComboBox
    Public WithEvents cbx_StartH As ComboBox
    Public WithEvents lbl_Plane2 As Label
    Public WithEvents lbl_Plane1 As Label
    Public WithEvents cbx_EndH As ComboBox
    Friend WithEvents lbl_StartV As Label
    Friend WithEvents lbl_EndH As Label
    Friend WithEvents lbl_EndV As Label
    Friend WithEvents lbl_StartH As Label
    Public WithEvents TopBorder As Panel
    Public WithEvents btn_Apply As Button
    Public WithEvents cbx_EndV As ComboBox
    Public WithEvents lbl_FileSelector As Label
    Public WithEvents grp_Properties As GroupBox
    Public WithEvents btn_Close As Button
    Public WithEvents cbx_FileSelector As ComboBox
End Class
