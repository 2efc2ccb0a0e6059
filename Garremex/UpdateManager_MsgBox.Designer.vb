<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class UpdateManager_MsgBox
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
        Me.TopBorder = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.lbl_UpdateMsgBox = New System.Windows.Forms.Label()
        Me.btn_VisitDownload = New System.Windows.Forms.Button()
        Me.btn_Ok = New System.Windows.Forms.Button()
        Me.lbl_MessageText = New System.Windows.Forms.Label()
        Me.btn_visitWebpage = New System.Windows.Forms.Button()
        Me.rtb_UpdateMsgBox = New System.Windows.Forms.RichTextBox()
        Me.RightBorder = New System.Windows.Forms.Panel()
        Me.LeftBorder = New System.Windows.Forms.Panel()
        Me.BottomBorder = New System.Windows.Forms.Panel()
        Me.btn_changeLog = New System.Windows.Forms.Button()
        Me.pnlCaption.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCaption
        '
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.TopBorder)
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_UpdateMsgBox)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(778, 51)
        Me.pnlCaption.TabIndex = 27
        '
        'TopBorder
        '
        Me.TopBorder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TopBorder.BackColor = System.Drawing.Color.Red
        Me.TopBorder.Location = New System.Drawing.Point(0, 0)
        Me.TopBorder.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TopBorder.Name = "TopBorder"
        Me.TopBorder.Size = New System.Drawing.Size(778, 1)
        Me.TopBorder.TabIndex = 37
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(705, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(60, 51)
        Me.minimizePanel.TabIndex = 19
        '
        'lbl_UpdateMsgBox
        '
        Me.lbl_UpdateMsgBox.AutoSize = True
        Me.lbl_UpdateMsgBox.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_UpdateMsgBox.ForeColor = System.Drawing.Color.White
        Me.lbl_UpdateMsgBox.Location = New System.Drawing.Point(18, 11)
        Me.lbl_UpdateMsgBox.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_UpdateMsgBox.Name = "lbl_UpdateMsgBox"
        Me.lbl_UpdateMsgBox.Size = New System.Drawing.Size(264, 28)
        Me.lbl_UpdateMsgBox.TabIndex = 0
        Me.lbl_UpdateMsgBox.Text = "NEW VERSION AVAILABLE"
        '
        'btn_VisitDownload
        '
        Me.btn_VisitDownload.Location = New System.Drawing.Point(471, 342)
        Me.btn_VisitDownload.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_VisitDownload.Name = "btn_VisitDownload"
        Me.btn_VisitDownload.Size = New System.Drawing.Size(171, 35)
        Me.btn_VisitDownload.TabIndex = 26
        Me.btn_VisitDownload.Text = "Download"
        Me.btn_VisitDownload.UseVisualStyleBackColor = True
        '
        'btn_Ok
        '
        Me.btn_Ok.Location = New System.Drawing.Point(651, 342)
        Me.btn_Ok.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Ok.Name = "btn_Ok"
        Me.btn_Ok.Size = New System.Drawing.Size(112, 35)
        Me.btn_Ok.TabIndex = 25
        Me.btn_Ok.Text = "OK"
        Me.btn_Ok.UseVisualStyleBackColor = True
        '
        'lbl_MessageText
        '
        Me.lbl_MessageText.AutoSize = True
        Me.lbl_MessageText.Location = New System.Drawing.Point(60, 85)
        Me.lbl_MessageText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_MessageText.Name = "lbl_MessageText"
        Me.lbl_MessageText.Size = New System.Drawing.Size(0, 20)
        Me.lbl_MessageText.TabIndex = 24
        '
        'btn_visitWebpage
        '
        Me.btn_visitWebpage.Location = New System.Drawing.Point(15, 342)
        Me.btn_visitWebpage.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_visitWebpage.Name = "btn_visitWebpage"
        Me.btn_visitWebpage.Size = New System.Drawing.Size(155, 35)
        Me.btn_visitWebpage.TabIndex = 33
        Me.btn_visitWebpage.Text = "Visit homepage"
        Me.btn_visitWebpage.UseVisualStyleBackColor = True
        '
        'rtb_UpdateMsgBox
        '
        Me.rtb_UpdateMsgBox.BackColor = System.Drawing.SystemColors.Control
        Me.rtb_UpdateMsgBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_UpdateMsgBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.rtb_UpdateMsgBox.Location = New System.Drawing.Point(22, 81)
        Me.rtb_UpdateMsgBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.rtb_UpdateMsgBox.Name = "rtb_UpdateMsgBox"
        Me.rtb_UpdateMsgBox.Size = New System.Drawing.Size(728, 239)
        Me.rtb_UpdateMsgBox.TabIndex = 34
        Me.rtb_UpdateMsgBox.Text = ""
        '
        'RightBorder
        '
        Me.RightBorder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RightBorder.BackColor = System.Drawing.Color.Red
        Me.RightBorder.Location = New System.Drawing.Point(777, 0)
        Me.RightBorder.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RightBorder.Name = "RightBorder"
        Me.RightBorder.Size = New System.Drawing.Size(1, 392)
        Me.RightBorder.TabIndex = 35
        '
        'LeftBorder
        '
        Me.LeftBorder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LeftBorder.BackColor = System.Drawing.Color.Red
        Me.LeftBorder.Location = New System.Drawing.Point(0, 0)
        Me.LeftBorder.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.LeftBorder.Name = "LeftBorder"
        Me.LeftBorder.Size = New System.Drawing.Size(1, 392)
        Me.LeftBorder.TabIndex = 36
        '
        'BottomBorder
        '
        Me.BottomBorder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BottomBorder.BackColor = System.Drawing.Color.Red
        Me.BottomBorder.Location = New System.Drawing.Point(0, 391)
        Me.BottomBorder.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BottomBorder.Name = "BottomBorder"
        Me.BottomBorder.Size = New System.Drawing.Size(778, 1)
        Me.BottomBorder.TabIndex = 36
        '
        'btn_changeLog
        '
        Me.btn_changeLog.Location = New System.Drawing.Point(178, 343)
        Me.btn_changeLog.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_changeLog.Name = "btn_changeLog"
        Me.btn_changeLog.Size = New System.Drawing.Size(155, 35)
        Me.btn_changeLog.TabIndex = 37
        Me.btn_changeLog.Text = "What's new?"
        Me.btn_changeLog.UseVisualStyleBackColor = True
        '
        'UpdateManager_MsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 392)
        Me.Controls.Add(Me.btn_changeLog)
        Me.Controls.Add(Me.BottomBorder)
        Me.Controls.Add(Me.LeftBorder)
        Me.Controls.Add(Me.RightBorder)
        Me.Controls.Add(Me.rtb_UpdateMsgBox)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.btn_VisitDownload)
        Me.Controls.Add(Me.btn_Ok)
        Me.Controls.Add(Me.lbl_MessageText)
        Me.Controls.Add(Me.btn_visitWebpage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "UpdateManager_MsgBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "UpdateManager_MsgBox"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents lbl_UpdateMsgBox As Label
    Public WithEvents btn_VisitDownload As Button
    Public WithEvents btn_Ok As Button
    Public WithEvents lbl_MessageText As Label
    Public WithEvents btn_visitWebpage As Button
    Public WithEvents rtb_UpdateMsgBox As RichTextBox
    Public WithEvents RightBorder As Panel
    Public WithEvents LeftBorder As Panel
    Public WithEvents BottomBorder As Panel
    Public WithEvents TopBorder As Panel
    Public WithEvents btn_changeLog As Button
End Class
