<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KeywordManager_FORM_IES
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
        Me.components = New System.ComponentModel.Container()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.ClosePanel = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.dgvStandardKeywords = New System.Windows.Forms.DataGridView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmiFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.grpStandardKeywordsList = New System.Windows.Forms.GroupBox()
        Me.grpCurrentKeywordsList = New System.Windows.Forms.GroupBox()
        Me.btnMoveDown = New System.Windows.Forms.Button()
        Me.btnMoveUp = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.dgvCurrentKeywords = New System.Windows.Forms.DataGridView()
        Me.btnMoveLeft = New System.Windows.Forms.Button()
        Me.btnMoveRight = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblCurrentFilename = New System.Windows.Forms.Label()
        Me.pnlCaption.SuspendLayout()
        CType(Me.dgvStandardKeywords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.grpStandardKeywordsList.SuspendLayout()
        Me.grpCurrentKeywordsList.SuspendLayout()
        CType(Me.dgvCurrentKeywords, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlCaption
        '
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.ClosePanel)
        Me.pnlCaption.Controls.Add(Me.lblTitle)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1508, 41)
        Me.pnlCaption.TabIndex = 18
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(1339, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(53, 41)
        Me.minimizePanel.TabIndex = 28
        '
        'ClosePanel
        '
        Me.ClosePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClosePanel.Location = New System.Drawing.Point(1400, 0)
        Me.ClosePanel.Margin = New System.Windows.Forms.Padding(4)
        Me.ClosePanel.Name = "ClosePanel"
        Me.ClosePanel.Size = New System.Drawing.Size(53, 41)
        Me.ClosePanel.TabIndex = 27
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(16, 9)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(60, 21)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "lblTitle"
        '
        'dgvStandardKeywords
        '
        Me.dgvStandardKeywords.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvStandardKeywords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStandardKeywords.Location = New System.Drawing.Point(8, 23)
        Me.dgvStandardKeywords.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvStandardKeywords.Name = "dgvStandardKeywords"
        Me.dgvStandardKeywords.RowHeadersWidth = 51
        Me.dgvStandardKeywords.Size = New System.Drawing.Size(616, 603)
        Me.dgvStandardKeywords.TabIndex = 19
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(1239, 756)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 28)
        Me.btnSave.TabIndex = 21
        Me.btnSave.Text = "btnSave"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFile, Me.tsmiView})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 44)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1536, 30)
        Me.MenuStrip1.TabIndex = 23
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmiFile
        '
        Me.tsmiFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSave, Me.tsmiClose})
        Me.tsmiFile.Name = "tsmiFile"
        Me.tsmiFile.Size = New System.Drawing.Size(74, 26)
        Me.tsmiFile.Text = "tsmiFile"
        '
        'tsmiSave
        '
        Me.tsmiSave.Name = "tsmiSave"
        Me.tsmiSave.Size = New System.Drawing.Size(156, 26)
        Me.tsmiSave.Text = "tsmiSave"
        '
        'tsmiClose
        '
        Me.tsmiClose.Name = "tsmiClose"
        Me.tsmiClose.Size = New System.Drawing.Size(156, 26)
        Me.tsmiClose.Text = "tsmiClose"
        '
        'tsmiView
        '
        Me.tsmiView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiProperties})
        Me.tsmiView.Name = "tsmiView"
        Me.tsmiView.Size = New System.Drawing.Size(83, 26)
        Me.tsmiView.Text = "tsmiView"
        '
        'tsmiProperties
        '
        Me.tsmiProperties.Name = "tsmiProperties"
        Me.tsmiProperties.Size = New System.Drawing.Size(187, 26)
        Me.tsmiProperties.Text = "tsmiProperties"
        '
        'grpStandardKeywordsList
        '
        Me.grpStandardKeywordsList.Controls.Add(Me.dgvStandardKeywords)
        Me.grpStandardKeywordsList.Location = New System.Drawing.Point(815, 114)
        Me.grpStandardKeywordsList.Margin = New System.Windows.Forms.Padding(4)
        Me.grpStandardKeywordsList.Name = "grpStandardKeywordsList"
        Me.grpStandardKeywordsList.Padding = New System.Windows.Forms.Padding(4)
        Me.grpStandardKeywordsList.Size = New System.Drawing.Size(632, 634)
        Me.grpStandardKeywordsList.TabIndex = 24
        Me.grpStandardKeywordsList.TabStop = False
        Me.grpStandardKeywordsList.Text = "grpStandardKeywordsList"
        '
        'grpCurrentKeywordsList
        '
        Me.grpCurrentKeywordsList.Controls.Add(Me.btnMoveDown)
        Me.grpCurrentKeywordsList.Controls.Add(Me.btnMoveUp)
        Me.grpCurrentKeywordsList.Controls.Add(Me.btnDelete)
        Me.grpCurrentKeywordsList.Controls.Add(Me.btnAdd)
        Me.grpCurrentKeywordsList.Controls.Add(Me.dgvCurrentKeywords)
        Me.grpCurrentKeywordsList.Location = New System.Drawing.Point(13, 114)
        Me.grpCurrentKeywordsList.Margin = New System.Windows.Forms.Padding(4)
        Me.grpCurrentKeywordsList.Name = "grpCurrentKeywordsList"
        Me.grpCurrentKeywordsList.Padding = New System.Windows.Forms.Padding(4)
        Me.grpCurrentKeywordsList.Size = New System.Drawing.Size(745, 634)
        Me.grpCurrentKeywordsList.TabIndex = 25
        Me.grpCurrentKeywordsList.TabStop = False
        Me.grpCurrentKeywordsList.Text = "grpCurrentKeywordsList"
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveDown.Location = New System.Drawing.Point(637, 57)
        Me.btnMoveDown.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(97, 28)
        Me.btnMoveDown.TabIndex = 28
        Me.btnMoveDown.Text = "btnMoveDown"
        Me.btnMoveDown.UseVisualStyleBackColor = True
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveUp.Location = New System.Drawing.Point(637, 21)
        Me.btnMoveUp.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(97, 28)
        Me.btnMoveUp.TabIndex = 27
        Me.btnMoveUp.Text = "btnMoveUp"
        Me.btnMoveUp.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Location = New System.Drawing.Point(637, 128)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(100, 28)
        Me.btnDelete.TabIndex = 23
        Me.btnDelete.Text = "btnDelete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Location = New System.Drawing.Point(637, 92)
        Me.btnAdd.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(100, 28)
        Me.btnAdd.TabIndex = 22
        Me.btnAdd.Text = "btnAdd"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'dgvCurrentKeywords
        '
        Me.dgvCurrentKeywords.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCurrentKeywords.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCurrentKeywords.Location = New System.Drawing.Point(7, 23)
        Me.dgvCurrentKeywords.Margin = New System.Windows.Forms.Padding(4)
        Me.dgvCurrentKeywords.Name = "dgvCurrentKeywords"
        Me.dgvCurrentKeywords.RowHeadersWidth = 51
        Me.dgvCurrentKeywords.Size = New System.Drawing.Size(618, 603)
        Me.dgvCurrentKeywords.TabIndex = 19
        '
        'btnMoveLeft
        '
        Me.btnMoveLeft.Location = New System.Drawing.Point(766, 135)
        Me.btnMoveLeft.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMoveLeft.Name = "btnMoveLeft"
        Me.btnMoveLeft.Size = New System.Drawing.Size(41, 28)
        Me.btnMoveLeft.TabIndex = 24
        Me.btnMoveLeft.Text = "<--"
        Me.btnMoveLeft.UseVisualStyleBackColor = True
        '
        'btnMoveRight
        '
        Me.btnMoveRight.Location = New System.Drawing.Point(766, 171)
        Me.btnMoveRight.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMoveRight.Name = "btnMoveRight"
        Me.btnMoveRight.Size = New System.Drawing.Size(41, 28)
        Me.btnMoveRight.TabIndex = 26
        Me.btnMoveRight.Text = "-->"
        Me.btnMoveRight.UseVisualStyleBackColor = True
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(8, 756)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(593, 28)
        Me.InformationLabel.TabIndex = 30
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(1347, 756)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(100, 28)
        Me.btnClose.TabIndex = 31
        Me.btnClose.Text = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblCurrentFilename
        '
        Me.lblCurrentFilename.AutoSize = True
        Me.lblCurrentFilename.Location = New System.Drawing.Point(13, 84)
        Me.lblCurrentFilename.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCurrentFilename.Name = "lblCurrentFilename"
        Me.lblCurrentFilename.Size = New System.Drawing.Size(119, 16)
        Me.lblCurrentFilename.TabIndex = 32
        Me.lblCurrentFilename.Text = "lblCurrentFilename"
        '
        'KeywordManager_FORM_IES
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1463, 795)
        Me.Controls.Add(Me.lblCurrentFilename)
        Me.Controls.Add(Me.grpCurrentKeywordsList)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.btnMoveRight)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnMoveLeft)
        Me.Controls.Add(Me.grpStandardKeywordsList)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.pnlCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "KeywordManager_FORM_IES"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Keyword Manager"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        CType(Me.dgvStandardKeywords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.grpStandardKeywordsList.ResumeLayout(False)
        Me.grpCurrentKeywordsList.ResumeLayout(False)
        CType(Me.dgvCurrentKeywords, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlCaption As Panel
    Friend WithEvents MenuStrip1 As MenuStrip
    Public WithEvents tsmiProperties As ToolStripMenuItem
    Public WithEvents dgvStandardKeywords As DataGridView
    Public WithEvents dgvCurrentKeywords As DataGridView
    Public WithEvents tsmiClose As ToolStripMenuItem
    Public WithEvents tsmiSave As ToolStripMenuItem
    Friend WithEvents btnMoveLeft As Button
    Friend WithEvents btnMoveRight As Button
    Friend WithEvents Timer1 As Timer
    Public WithEvents btnSave As Button
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents ClosePanel As Panel
    Public WithEvents lblTitle As Label
    Public WithEvents tsmiView As ToolStripMenuItem
    Public WithEvents grpStandardKeywordsList As GroupBox
    Public WithEvents grpCurrentKeywordsList As GroupBox
    Public WithEvents btnDelete As Button
    Public WithEvents btnAdd As Button
    Public WithEvents btnMoveDown As Button
    Public WithEvents btnMoveUp As Button
    Public WithEvents tsmiFile As ToolStripMenuItem
    Public WithEvents InformationLabel As Label
    Public WithEvents btnClose As Button
    Public WithEvents lblCurrentFilename As Label
End Class
