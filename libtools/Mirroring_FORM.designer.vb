<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Mirroring_FORM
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
        pnlCaption = New Panel()
        minimizePanel = New Panel()
        lbl_Title = New Label()
        closePanel = New Panel()
        btn_Close = New Button()
        InformationLabel = New Label()
        btn_Apply = New Button()
        cbx_MirroringPlane = New ComboBox()
        grp_Info = New GroupBox()
        rtb_Notes = New RichTextBox()
        Label1 = New Label()
        grp_Properties = New GroupBox()
        cbx_FileSelector = New ComboBox()
        lbl_FileSelector = New Label()
        pnlCaption.SuspendLayout()
        grp_Info.SuspendLayout()
        grp_Properties.SuspendLayout()
        SuspendLayout()
        ' 
        ' pnlCaption
        ' 
        pnlCaption.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        pnlCaption.BackColor = Color.FromArgb(CByte(67), CByte(78), CByte(84))
        pnlCaption.Controls.Add(minimizePanel)
        pnlCaption.Controls.Add(lbl_Title)
        pnlCaption.Controls.Add(closePanel)
        pnlCaption.Location = New Point(0, 0)
        pnlCaption.Margin = New Padding(4, 5, 4, 5)
        pnlCaption.Name = "pnlCaption"
        pnlCaption.Size = New Size(908, 51)
        pnlCaption.TabIndex = 49
        ' 
        ' minimizePanel
        ' 
        minimizePanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        minimizePanel.Location = New Point(767, 0)
        minimizePanel.Margin = New Padding(4, 5, 4, 5)
        minimizePanel.Name = "minimizePanel"
        minimizePanel.Size = New Size(60, 51)
        minimizePanel.TabIndex = 19
        ' 
        ' lbl_Title
        ' 
        lbl_Title.AutoSize = True
        lbl_Title.Font = New Font("Malgun Gothic", 40F, FontStyle.Bold, GraphicsUnit.Document, CByte(238))
        lbl_Title.ForeColor = Color.White
        lbl_Title.Location = New Point(15, 12)
        lbl_Title.Margin = New Padding(4, 0, 4, 0)
        lbl_Title.Name = "lbl_Title"
        lbl_Title.Size = New Size(189, 28)
        lbl_Title.TabIndex = 0
        lbl_Title.Text = "MIRRORING TOOL"
        ' 
        ' closePanel
        ' 
        closePanel.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        closePanel.Location = New Point(836, 0)
        closePanel.Margin = New Padding(4, 5, 4, 5)
        closePanel.Name = "closePanel"
        closePanel.Size = New Size(60, 51)
        closePanel.TabIndex = 17
        ' 
        ' btn_Close
        ' 
        btn_Close.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btn_Close.Location = New Point(794, 408)
        btn_Close.Margin = New Padding(4, 5, 4, 5)
        btn_Close.Name = "btn_Close"
        btn_Close.Size = New Size(100, 35)
        btn_Close.TabIndex = 52
        btn_Close.Text = "Close"
        btn_Close.UseVisualStyleBackColor = True
        ' 
        ' InformationLabel
        ' 
        InformationLabel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        InformationLabel.BackColor = Color.LimeGreen
        InformationLabel.ImeMode = ImeMode.NoControl
        InformationLabel.Location = New Point(14, 408)
        InformationLabel.Margin = New Padding(4, 0, 4, 0)
        InformationLabel.Name = "InformationLabel"
        InformationLabel.Size = New Size(664, 35)
        InformationLabel.TabIndex = 51
        InformationLabel.Text = "InformationLabel"
        InformationLabel.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' btn_Apply
        ' 
        btn_Apply.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btn_Apply.Location = New Point(685, 408)
        btn_Apply.Margin = New Padding(4, 5, 4, 5)
        btn_Apply.Name = "btn_Apply"
        btn_Apply.Size = New Size(100, 35)
        btn_Apply.TabIndex = 50
        btn_Apply.Text = "Apply"
        btn_Apply.UseVisualStyleBackColor = True
        ' 
        ' cbx_MirroringPlane
        ' 
        cbx_MirroringPlane.FormattingEnabled = True
        cbx_MirroringPlane.Location = New Point(366, 38)
        cbx_MirroringPlane.Margin = New Padding(3, 2, 3, 2)
        cbx_MirroringPlane.Name = "cbx_MirroringPlane"
        cbx_MirroringPlane.Size = New Size(497, 28)
        cbx_MirroringPlane.TabIndex = 57
        ' 
        ' grp_Info
        ' 
        grp_Info.Controls.Add(rtb_Notes)
        grp_Info.Location = New Point(12, 226)
        grp_Info.Margin = New Padding(3, 2, 3, 2)
        grp_Info.Name = "grp_Info"
        grp_Info.Padding = New Padding(3, 2, 3, 2)
        grp_Info.Size = New Size(884, 148)
        grp_Info.TabIndex = 58
        grp_Info.TabStop = False
        grp_Info.Text = "Info"
        ' 
        ' rtb_Notes
        ' 
        rtb_Notes.BackColor = SystemColors.Control
        rtb_Notes.BorderStyle = BorderStyle.None
        rtb_Notes.Location = New Point(14, 30)
        rtb_Notes.Margin = New Padding(3, 4, 3, 4)
        rtb_Notes.Name = "rtb_Notes"
        rtb_Notes.Size = New Size(849, 99)
        rtb_Notes.TabIndex = 0
        rtb_Notes.Text = "Lorem Ipsom"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(18, 40)
        Label1.Name = "Label1"
        Label1.Size = New Size(333, 20)
        Label1.TabIndex = 59
        Label1.Text = "Select the plane and the direction of mirroring:"
        ' 
        ' grp_Properties
        ' 
        grp_Properties.Controls.Add(cbx_MirroringPlane)
        grp_Properties.Controls.Add(Label1)
        grp_Properties.Location = New Point(12, 127)
        grp_Properties.Margin = New Padding(3, 2, 3, 2)
        grp_Properties.Name = "grp_Properties"
        grp_Properties.Padding = New Padding(3, 2, 3, 2)
        grp_Properties.Size = New Size(884, 92)
        grp_Properties.TabIndex = 61
        grp_Properties.TabStop = False
        grp_Properties.Text = "Properties"
        ' 
        ' cbx_FileSelector
        ' 
        cbx_FileSelector.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        cbx_FileSelector.FormattingEnabled = True
        cbx_FileSelector.Location = New Point(141, 75)
        cbx_FileSelector.Margin = New Padding(4, 5, 4, 5)
        cbx_FileSelector.Name = "cbx_FileSelector"
        cbx_FileSelector.Size = New Size(752, 28)
        cbx_FileSelector.TabIndex = 83
        ' 
        ' lbl_FileSelector
        ' 
        lbl_FileSelector.AutoSize = True
        lbl_FileSelector.Location = New Point(16, 79)
        lbl_FileSelector.Name = "lbl_FileSelector"
        lbl_FileSelector.Size = New Size(117, 20)
        lbl_FileSelector.TabIndex = 82
        lbl_FileSelector.Text = "lbl_FileSelector"
        ' 
        ' Mirroring_FORM
        ' 
        AutoScaleDimensions = New SizeF(9F, 20F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(908, 454)
        Controls.Add(cbx_FileSelector)
        Controls.Add(lbl_FileSelector)
        Controls.Add(grp_Properties)
        Controls.Add(grp_Info)
        Controls.Add(btn_Close)
        Controls.Add(InformationLabel)
        Controls.Add(btn_Apply)
        Controls.Add(pnlCaption)
        FormBorderStyle = FormBorderStyle.None
        Margin = New Padding(3, 2, 3, 2)
        Name = "Mirroring_FORM"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Mirror"
        pnlCaption.ResumeLayout(False)
        pnlCaption.PerformLayout()
        grp_Info.ResumeLayout(False)
        grp_Properties.ResumeLayout(False)
        grp_Properties.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Public WithEvents lbl_Title As Label
    Friend WithEvents closePanel As Panel
    Public WithEvents btn_Close As Button
    Public WithEvents InformationLabel As Label
    Public WithEvents btn_Apply As Button
    Friend WithEvents Label1 As Label
    Public WithEvents grp_Properties As GroupBox
    Public WithEvents grp_Info As GroupBox
    Public WithEvents cbx_MirroringPlane As ComboBox
    Public WithEvents rtb_Notes As RichTextBox
    Public WithEvents cbx_FileSelector As ComboBox
    Public WithEvents lbl_FileSelector As Label
End Class
