<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SymmetryManager_FORM
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        pnlCaption = New Panel()
        minimizePanel = New Panel()
        closePanel = New Panel()
        lbl_Title = New Label()
        btn_Apply = New Button()
        btn_Close = New Button()
        grp_HorizontalSymmetry = New GroupBox()
        rbn_H0 = New RadioButton()
        rbn_H0_H90 = New RadioButton()
        rbn_H90_H270 = New RadioButton()
        rbn_NoSymmetry = New RadioButton()
        rbn_H0_H180 = New RadioButton()
        grp_VerticalSymmetry = New GroupBox()
        rbn_V90_V180 = New RadioButton()
        rbn_V0_V180 = New RadioButton()
        rbn_V0_V90 = New RadioButton()
        InformationLabel = New Label()
        lbl_FileName = New Label()
        pnlCaption.SuspendLayout()
        grp_HorizontalSymmetry.SuspendLayout()
        grp_VerticalSymmetry.SuspendLayout()
        SuspendLayout()
        ' 
        ' pnlCaption
        ' 
        pnlCaption.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        pnlCaption.BackColor = Color.FromArgb(CByte(67), CByte(78), CByte(84))
        pnlCaption.Controls.Add(minimizePanel)
        pnlCaption.Controls.Add(closePanel)
        pnlCaption.Controls.Add(lbl_Title)
        pnlCaption.Location = New Point(0, 0)
        pnlCaption.Margin = New Padding(4, 5, 4, 5)
        pnlCaption.Name = "pnlCaption"
        pnlCaption.Size = New Size(1047, 51)
        pnlCaption.TabIndex = 19
        ' 
        ' minimizePanel
        ' 
        minimizePanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        minimizePanel.Location = New Point(906, 0)
        minimizePanel.Margin = New Padding(4, 5, 4, 5)
        minimizePanel.Name = "minimizePanel"
        minimizePanel.Size = New Size(60, 51)
        minimizePanel.TabIndex = 19
        ' 
        ' closePanel
        ' 
        closePanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        closePanel.Location = New Point(975, 0)
        closePanel.Margin = New Padding(4, 5, 4, 5)
        closePanel.Name = "closePanel"
        closePanel.Size = New Size(60, 51)
        closePanel.TabIndex = 18
        ' 
        ' lbl_Title
        ' 
        lbl_Title.AutoSize = True
        lbl_Title.Font = New Font("Malgun Gothic", 40F, FontStyle.Bold, GraphicsUnit.Document, CByte(238))
        lbl_Title.ForeColor = Color.White
        lbl_Title.Location = New Point(18, 11)
        lbl_Title.Margin = New Padding(4, 0, 4, 0)
        lbl_Title.Name = "lbl_Title"
        lbl_Title.Size = New Size(229, 28)
        lbl_Title.TabIndex = 0
        lbl_Title.Text = "SYMMETRY MANAGER"
        ' 
        ' btn_Apply
        ' 
        btn_Apply.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btn_Apply.Location = New Point(795, 442)
        btn_Apply.Margin = New Padding(4, 5, 4, 5)
        btn_Apply.Name = "btn_Apply"
        btn_Apply.Size = New Size(112, 35)
        btn_Apply.TabIndex = 20
        btn_Apply.Text = "Save"
        btn_Apply.UseVisualStyleBackColor = True
        ' 
        ' btn_Close
        ' 
        btn_Close.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btn_Close.Location = New Point(916, 442)
        btn_Close.Margin = New Padding(4, 5, 4, 5)
        btn_Close.Name = "btn_Close"
        btn_Close.Size = New Size(112, 35)
        btn_Close.TabIndex = 21
        btn_Close.Text = "Close"
        btn_Close.UseVisualStyleBackColor = True
        ' 
        ' grp_HorizontalSymmetry
        ' 
        grp_HorizontalSymmetry.Controls.Add(rbn_H0)
        grp_HorizontalSymmetry.Controls.Add(rbn_H0_H90)
        grp_HorizontalSymmetry.Controls.Add(rbn_H90_H270)
        grp_HorizontalSymmetry.Controls.Add(rbn_NoSymmetry)
        grp_HorizontalSymmetry.Controls.Add(rbn_H0_H180)
        grp_HorizontalSymmetry.Location = New Point(18, 106)
        grp_HorizontalSymmetry.Margin = New Padding(4, 5, 4, 5)
        grp_HorizontalSymmetry.Name = "grp_HorizontalSymmetry"
        grp_HorizontalSymmetry.Padding = New Padding(4, 5, 4, 5)
        grp_HorizontalSymmetry.Size = New Size(522, 322)
        grp_HorizontalSymmetry.TabIndex = 23
        grp_HorizontalSymmetry.TabStop = False
        grp_HorizontalSymmetry.Text = "Horizontal Symmetry"
        ' 
        ' rbn_H0
        ' 
        rbn_H0.AutoSize = True
        rbn_H0.Location = New Point(9, 178)
        rbn_H0.Margin = New Padding(4, 5, 4, 5)
        rbn_H0.Name = "rbn_H0"
        rbn_H0.Size = New Size(346, 24)
        rbn_H0.TabIndex = 27
        rbn_H0.TabStop = True
        rbn_H0.Text = "Laterally symmetric in all photometric planes."
        rbn_H0.UseVisualStyleBackColor = True
        ' 
        ' rbn_H0_H90
        ' 
        rbn_H0_H90.AutoSize = True
        rbn_H0_H90.Location = New Point(9, 142)
        rbn_H0_H90.Margin = New Padding(4, 5, 4, 5)
        rbn_H0_H90.Name = "rbn_H0_H90"
        rbn_H0_H90.Size = New Size(235, 24)
        rbn_H0_H90.TabIndex = 26
        rbn_H0_H90.TabStop = True
        rbn_H0_H90.Text = "Symmetric in each quadrant."
        rbn_H0_H90.UseVisualStyleBackColor = True
        ' 
        ' rbn_H90_H270
        ' 
        rbn_H90_H270.AutoSize = True
        rbn_H90_H270.Location = New Point(9, 108)
        rbn_H90_H270.Margin = New Padding(4, 5, 4, 5)
        rbn_H90_H270.Name = "rbn_H90_H270"
        rbn_H90_H270.Size = New Size(468, 24)
        rbn_H90_H270.TabIndex = 25
        rbn_H90_H270.TabStop = True
        rbn_H90_H270.Text = "Bilaterally symmetric about the 90-270 deg photometric plane."
        rbn_H90_H270.UseVisualStyleBackColor = True
        ' 
        ' rbn_NoSymmetry
        ' 
        rbn_NoSymmetry.AutoSize = True
        rbn_NoSymmetry.Location = New Point(9, 38)
        rbn_NoSymmetry.Margin = New Padding(4, 5, 4, 5)
        rbn_NoSymmetry.Name = "rbn_NoSymmetry"
        rbn_NoSymmetry.Size = New Size(125, 24)
        rbn_NoSymmetry.TabIndex = 23
        rbn_NoSymmetry.TabStop = True
        rbn_NoSymmetry.Text = "No symmetry"
        rbn_NoSymmetry.UseVisualStyleBackColor = True
        ' 
        ' rbn_H0_H180
        ' 
        rbn_H0_H180.AutoSize = True
        rbn_H0_H180.Location = New Point(9, 72)
        rbn_H0_H180.Margin = New Padding(4, 5, 4, 5)
        rbn_H0_H180.Name = "rbn_H0_H180"
        rbn_H0_H180.Size = New Size(459, 24)
        rbn_H0_H180.TabIndex = 24
        rbn_H0_H180.TabStop = True
        rbn_H0_H180.Text = "Bilaterally symmetric about the 0-180 deg photometric plane."
        rbn_H0_H180.UseVisualStyleBackColor = True
        ' 
        ' grp_VerticalSymmetry
        ' 
        grp_VerticalSymmetry.Controls.Add(rbn_V90_V180)
        grp_VerticalSymmetry.Controls.Add(rbn_V0_V180)
        grp_VerticalSymmetry.Controls.Add(rbn_V0_V90)
        grp_VerticalSymmetry.Location = New Point(549, 106)
        grp_VerticalSymmetry.Margin = New Padding(4, 5, 4, 5)
        grp_VerticalSymmetry.Name = "grp_VerticalSymmetry"
        grp_VerticalSymmetry.Padding = New Padding(4, 5, 4, 5)
        grp_VerticalSymmetry.Size = New Size(480, 322)
        grp_VerticalSymmetry.TabIndex = 24
        grp_VerticalSymmetry.TabStop = False
        grp_VerticalSymmetry.Text = "Vertical Symmetry"
        ' 
        ' rbn_V90_V180
        ' 
        rbn_V90_V180.AutoSize = True
        rbn_V90_V180.Location = New Point(9, 108)
        rbn_V90_V180.Margin = New Padding(4, 5, 4, 5)
        rbn_V90_V180.Name = "rbn_V90_V180"
        rbn_V90_V180.Size = New Size(413, 24)
        rbn_V90_V180.TabIndex = 6
        rbn_V90_V180.TabStop = True
        rbn_V90_V180.Text = "The first angle is 90 deg and the last angle is 180 deg."
        rbn_V90_V180.UseVisualStyleBackColor = True
        ' 
        ' rbn_V0_V180
        ' 
        rbn_V0_V180.AutoSize = True
        rbn_V0_V180.Location = New Point(10, 72)
        rbn_V0_V180.Margin = New Padding(4, 5, 4, 5)
        rbn_V0_V180.Name = "rbn_V0_V180"
        rbn_V0_V180.Size = New Size(404, 24)
        rbn_V0_V180.TabIndex = 5
        rbn_V0_V180.TabStop = True
        rbn_V0_V180.Text = "The first angle is 0 deg and the last angle is 180 deg."
        rbn_V0_V180.UseVisualStyleBackColor = True
        ' 
        ' rbn_V0_V90
        ' 
        rbn_V0_V90.AutoSize = True
        rbn_V0_V90.Location = New Point(10, 38)
        rbn_V0_V90.Margin = New Padding(4, 5, 4, 5)
        rbn_V0_V90.Name = "rbn_V0_V90"
        rbn_V0_V90.Size = New Size(395, 24)
        rbn_V0_V90.TabIndex = 4
        rbn_V0_V90.TabStop = True
        rbn_V0_V90.Text = "The first angle is 0 deg and the last angle is 90 deg."
        rbn_V0_V90.UseVisualStyleBackColor = True
        ' 
        ' InformationLabel
        ' 
        InformationLabel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        InformationLabel.BackColor = Color.LimeGreen
        InformationLabel.ImeMode = ImeMode.NoControl
        InformationLabel.Location = New Point(14, 442)
        InformationLabel.Margin = New Padding(4, 0, 4, 0)
        InformationLabel.Name = "InformationLabel"
        InformationLabel.Size = New Size(772, 35)
        InformationLabel.TabIndex = 29
        InformationLabel.Text = "InformationLabel"
        InformationLabel.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' lbl_FileName
        ' 
        lbl_FileName.AutoSize = True
        lbl_FileName.Location = New Point(14, 69)
        lbl_FileName.Margin = New Padding(4, 0, 4, 0)
        lbl_FileName.Name = "lbl_FileName"
        lbl_FileName.Size = New Size(57, 20)
        lbl_FileName.TabIndex = 30
        lbl_FileName.Text = "Label1"
        ' 
        ' Symmetrization_FORM
        ' 
        AutoScaleDimensions = New SizeF(9F, 20F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1047, 489)
        Controls.Add(lbl_FileName)
        Controls.Add(InformationLabel)
        Controls.Add(grp_VerticalSymmetry)
        Controls.Add(grp_HorizontalSymmetry)
        Controls.Add(btn_Close)
        Controls.Add(btn_Apply)
        Controls.Add(pnlCaption)
        FormBorderStyle = FormBorderStyle.None
        Margin = New Padding(4, 5, 4, 5)
        Name = "Symmetrization_FORM"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Symmetrization"
        pnlCaption.ResumeLayout(False)
        pnlCaption.PerformLayout()
        grp_HorizontalSymmetry.ResumeLayout(False)
        grp_HorizontalSymmetry.PerformLayout()
        grp_VerticalSymmetry.ResumeLayout(False)
        grp_VerticalSymmetry.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents btn_Apply As Button
    Public WithEvents btn_Close As Button
    Public WithEvents InformationLabel As Label
    Public WithEvents lbl_FileName As Label
    Public WithEvents rbn_H0 As RadioButton
    Public WithEvents rbn_H0_H90 As RadioButton
    Public WithEvents rbn_H90_H270 As RadioButton
    Public WithEvents rbn_NoSymmetry As RadioButton
    Public WithEvents rbn_H0_H180 As RadioButton
    Public WithEvents rbn_V0_V180 As RadioButton
    Public WithEvents rbn_V0_V90 As RadioButton
    Public WithEvents rbn_V90_V180 As RadioButton
    Public WithEvents grp_HorizontalSymmetry As GroupBox
    Public WithEvents grp_VerticalSymmetry As GroupBox
    Public WithEvents lbl_Title As Label
End Class
