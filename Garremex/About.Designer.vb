<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rtb_EULA = New System.Windows.Forms.RichTextBox()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_ProductVersion = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlCaption.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Controls.Add(Me.Label2)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(925, 41)
        Me.pnlCaption.TabIndex = 18
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(800, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(53, 41)
        Me.minimizePanel.TabIndex = 19
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(861, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(53, 41)
        Me.closePanel.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(16, 9)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 21)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "About"
        '
        'rtb_EULA
        '
        Me.rtb_EULA.Location = New System.Drawing.Point(15, 246)
        Me.rtb_EULA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rtb_EULA.Name = "rtb_EULA"
        Me.rtb_EULA.Size = New System.Drawing.Size(899, 327)
        Me.rtb_EULA.TabIndex = 19
        Me.rtb_EULA.Text = ""
        '
        'btn_Exit
        '
        Me.btn_Exit.Location = New System.Drawing.Point(814, 580)
        Me.btn_Exit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(100, 28)
        Me.btn_Exit.TabIndex = 21
        Me.btn_Exit.Text = "Close"
        Me.btn_Exit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 56)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(475, 39)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Garremex Photometric Toolset"
        '
        'lbl_ProductVersion
        '
        Me.lbl_ProductVersion.AutoSize = True
        Me.lbl_ProductVersion.Location = New System.Drawing.Point(12, 105)
        Me.lbl_ProductVersion.Name = "lbl_ProductVersion"
        Me.lbl_ProductVersion.Size = New System.Drawing.Size(60, 17)
        Me.lbl_ProductVersion.TabIndex = 24
        Me.lbl_ProductVersion.Text = "Version:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 161)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 17)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Developer: "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 17)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Website:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 210)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 17)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Contact:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(103, 186)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(186, 17)
        Me.LinkLabel1.TabIndex = 32
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "https://www.photometry-tools.example/"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(103, 210)
        Me.LinkLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(168, 17)
        Me.LinkLabel2.TabIndex = 33
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "contact@photometry-tools.example"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(103, 161)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 17)
        Me.Label6.TabIndex = 34
        Me.Label6.Text = "Alex Sample"
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(925, 623)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_ProductVersion)
        Me.Controls.Add(Me.btn_Exit)
        Me.Controls.Add(Me.rtb_EULA)
        Me.Controls.Add(Me.pnlCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.Padding = New System.Windows.Forms.Padding(12, 11, 12, 11)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlCaption As System.Windows.Forms.Panel
    Friend WithEvents minimizePanel As System.Windows.Forms.Panel
    Friend WithEvents closePanel As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rtb_EULA As System.Windows.Forms.RichTextBox
    Public WithEvents btn_Exit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_ProductVersion As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
