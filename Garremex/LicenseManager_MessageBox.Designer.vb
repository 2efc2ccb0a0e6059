<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseManager_MessageBox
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
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.btn_LoadLicenseFile = New System.Windows.Forms.Button()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_CopyInstallationID = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn_FreeVersion = New System.Windows.Forms.Button()
        Me.rtb_messageBox = New System.Windows.Forms.RichTextBox()
        Me.pnlCaption.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.Location = New System.Drawing.Point(714, 604)
        Me.btn_Exit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(115, 35)
        Me.btn_Exit.TabIndex = 1
        Me.btn_Exit.Text = "Exit"
        Me.btn_Exit.UseVisualStyleBackColor = True
        '
        'btn_LoadLicenseFile
        '
        Me.btn_LoadLicenseFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_LoadLicenseFile.Location = New System.Drawing.Point(534, 604)
        Me.btn_LoadLicenseFile.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_LoadLicenseFile.Name = "btn_LoadLicenseFile"
        Me.btn_LoadLicenseFile.Size = New System.Drawing.Size(174, 35)
        Me.btn_LoadLicenseFile.TabIndex = 2
        Me.btn_LoadLicenseFile.Text = "Load license file"
        Me.btn_LoadLicenseFile.UseVisualStyleBackColor = True
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.Label2)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(849, 51)
        Me.pnlCaption.TabIndex = 17
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(780, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(18, 11)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(198, 28)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "LICENSE MANAGER"
        '
        'btn_CopyInstallationID
        '
        Me.btn_CopyInstallationID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_CopyInstallationID.Location = New System.Drawing.Point(22, 556)
        Me.btn_CopyInstallationID.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_CopyInstallationID.Name = "btn_CopyInstallationID"
        Me.btn_CopyInstallationID.Size = New System.Drawing.Size(158, 35)
        Me.btn_CopyInstallationID.TabIndex = 22
        Me.btn_CopyInstallationID.Text = "Copy Product ID"
        Me.btn_CopyInstallationID.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(22, 601)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(158, 35)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = "Visit homepage"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btn_FreeVersion
        '
        Me.btn_FreeVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_FreeVersion.Location = New System.Drawing.Point(407, 604)
        Me.btn_FreeVersion.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_FreeVersion.Name = "btn_FreeVersion"
        Me.btn_FreeVersion.Size = New System.Drawing.Size(122, 35)
        Me.btn_FreeVersion.TabIndex = 24
        Me.btn_FreeVersion.Text = "Free version"
        Me.btn_FreeVersion.UseVisualStyleBackColor = True
        '
        'rtb_messageBox
        '
        Me.rtb_messageBox.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rtb_messageBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_messageBox.Location = New System.Drawing.Point(22, 76)
        Me.rtb_messageBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rtb_messageBox.Name = "rtb_messageBox"
        Me.rtb_messageBox.Size = New System.Drawing.Size(807, 471)
        Me.rtb_messageBox.TabIndex = 25
        Me.rtb_messageBox.Text = ""
        '
        'LicenseManager_MessageBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(848, 652)
        Me.Controls.Add(Me.rtb_messageBox)
        Me.Controls.Add(Me.btn_FreeVersion)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_CopyInstallationID)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.btn_LoadLicenseFile)
        Me.Controls.Add(Me.btn_Exit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "LicenseManager_MessageBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License Manager"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents btn_Exit As Button
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents Label2 As Label
    Public WithEvents btn_LoadLicenseFile As Button
    Friend WithEvents minimizePanel As Panel
    Public WithEvents btn_CopyInstallationID As Button
    Public WithEvents Button1 As Button
    Public WithEvents btn_FreeVersion As Button
    Public WithEvents rtb_messageBox As RichTextBox
End Class
