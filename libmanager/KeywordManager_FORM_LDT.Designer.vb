<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KeywordManager_FORM_LDT
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.ClosePanel = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblManufacturer = New System.Windows.Forms.Label()
        Me.tbxManufacturer = New System.Windows.Forms.TextBox()
        Me.tbxMeasurementReportNr = New System.Windows.Forms.TextBox()
        Me.lblMeasurementReportNr = New System.Windows.Forms.Label()
        Me.tbxLuminaireName = New System.Windows.Forms.TextBox()
        Me.lblLuminaireName = New System.Windows.Forms.Label()
        Me.tbxLuminaireNumber = New System.Windows.Forms.TextBox()
        Me.lblLuminaireNumber = New System.Windows.Forms.Label()
        Me.tbxFileName = New System.Windows.Forms.TextBox()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.tbxDate = New System.Windows.Forms.TextBox()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.lblTypeIndicator = New System.Windows.Forms.Label()
        Me.cbxTypeIndicator = New System.Windows.Forms.ComboBox()
        Me.lblCurrentFile = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmiFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbxCurrentFile = New System.Windows.Forms.TextBox()
        Me.pnlCaption.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.ClosePanel)
        Me.pnlCaption.Controls.Add(Me.lblTitle)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(755, 41)
        Me.pnlCaption.TabIndex = 19
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(601, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(53, 41)
        Me.minimizePanel.TabIndex = 28
        '
        'ClosePanel
        '
        Me.ClosePanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClosePanel.Location = New System.Drawing.Point(663, 0)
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
        'lblManufacturer
        '
        Me.lblManufacturer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblManufacturer.AutoSize = True
        Me.lblManufacturer.Location = New System.Drawing.Point(17, 151)
        Me.lblManufacturer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblManufacturer.Name = "lblManufacturer"
        Me.lblManufacturer.Size = New System.Drawing.Size(98, 16)
        Me.lblManufacturer.TabIndex = 31
        Me.lblManufacturer.Text = "lblManufacturer"
        '
        'tbxManufacturer
        '
        Me.tbxManufacturer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxManufacturer.Location = New System.Drawing.Point(230, 147)
        Me.tbxManufacturer.Margin = New System.Windows.Forms.Padding(4)
        Me.tbxManufacturer.Name = "tbxManufacturer"
        Me.tbxManufacturer.Size = New System.Drawing.Size(480, 22)
        Me.tbxManufacturer.TabIndex = 32
        '
        'tbxMeasurementReportNr
        '
        Me.tbxMeasurementReportNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxMeasurementReportNr.Location = New System.Drawing.Point(230, 179)
        Me.tbxMeasurementReportNr.Margin = New System.Windows.Forms.Padding(4)
        Me.tbxMeasurementReportNr.Name = "tbxMeasurementReportNr"
        Me.tbxMeasurementReportNr.Size = New System.Drawing.Size(480, 22)
        Me.tbxMeasurementReportNr.TabIndex = 34
        '
        'lblMeasurementReportNr
        '
        Me.lblMeasurementReportNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMeasurementReportNr.AutoSize = True
        Me.lblMeasurementReportNr.Location = New System.Drawing.Point(17, 183)
        Me.lblMeasurementReportNr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMeasurementReportNr.Name = "lblMeasurementReportNr"
        Me.lblMeasurementReportNr.Size = New System.Drawing.Size(158, 16)
        Me.lblMeasurementReportNr.TabIndex = 33
        Me.lblMeasurementReportNr.Text = "lblMeasurementReportNr"
        '
        'tbxLuminaireName
        '
        Me.tbxLuminaireName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxLuminaireName.Location = New System.Drawing.Point(230, 211)
        Me.tbxLuminaireName.Margin = New System.Windows.Forms.Padding(4)
        Me.tbxLuminaireName.Name = "tbxLuminaireName"
        Me.tbxLuminaireName.Size = New System.Drawing.Size(480, 22)
        Me.tbxLuminaireName.TabIndex = 36
        '
        'lblLuminaireName
        '
        Me.lblLuminaireName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLuminaireName.AutoSize = True
        Me.lblLuminaireName.Location = New System.Drawing.Point(17, 215)
        Me.lblLuminaireName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLuminaireName.Name = "lblLuminaireName"
        Me.lblLuminaireName.Size = New System.Drawing.Size(116, 16)
        Me.lblLuminaireName.TabIndex = 35
        Me.lblLuminaireName.Text = "lblLuminaireName"
        '
        'tbxLuminaireNumber
        '
        Me.tbxLuminaireNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxLuminaireNumber.Location = New System.Drawing.Point(230, 243)
        Me.tbxLuminaireNumber.Margin = New System.Windows.Forms.Padding(4)
        Me.tbxLuminaireNumber.Name = "tbxLuminaireNumber"
        Me.tbxLuminaireNumber.Size = New System.Drawing.Size(480, 22)
        Me.tbxLuminaireNumber.TabIndex = 38
        '
        'lblLuminaireNumber
        '
        Me.lblLuminaireNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLuminaireNumber.AutoSize = True
        Me.lblLuminaireNumber.Location = New System.Drawing.Point(17, 247)
        Me.lblLuminaireNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLuminaireNumber.Name = "lblLuminaireNumber"
        Me.lblLuminaireNumber.Size = New System.Drawing.Size(127, 16)
        Me.lblLuminaireNumber.TabIndex = 37
        Me.lblLuminaireNumber.Text = "lblLuminaireNumber"
        '
        'tbxFileName
        '
        Me.tbxFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxFileName.Location = New System.Drawing.Point(230, 278)
        Me.tbxFileName.Margin = New System.Windows.Forms.Padding(4)
        Me.tbxFileName.Name = "tbxFileName"
        Me.tbxFileName.Size = New System.Drawing.Size(480, 22)
        Me.tbxFileName.TabIndex = 40
        '
        'lblFileName
        '
        Me.lblFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(17, 281)
        Me.lblFileName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(80, 16)
        Me.lblFileName.TabIndex = 39
        Me.lblFileName.Text = "lblFileName"
        '
        'tbxDate
        '
        Me.tbxDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxDate.Location = New System.Drawing.Point(230, 310)
        Me.tbxDate.Margin = New System.Windows.Forms.Padding(4)
        Me.tbxDate.Name = "tbxDate"
        Me.tbxDate.Size = New System.Drawing.Size(480, 22)
        Me.tbxDate.TabIndex = 42
        '
        'lblDate
        '
        Me.lblDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(17, 313)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(50, 16)
        Me.lblDate.TabIndex = 41
        Me.lblDate.Text = "lblDate"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(540, 344)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(82, 28)
        Me.btnSave.TabIndex = 43
        Me.btnSave.Text = "btnSave"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(630, 344)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(82, 28)
        Me.btnClose.TabIndex = 44
        Me.btnClose.Text = "btnClose"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(17, 345)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(515, 28)
        Me.InformationLabel.TabIndex = 54
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTypeIndicator
        '
        Me.lblTypeIndicator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTypeIndicator.AutoSize = True
        Me.lblTypeIndicator.Location = New System.Drawing.Point(17, 119)
        Me.lblTypeIndicator.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTypeIndicator.Name = "lblTypeIndicator"
        Me.lblTypeIndicator.Size = New System.Drawing.Size(104, 16)
        Me.lblTypeIndicator.TabIndex = 55
        Me.lblTypeIndicator.Text = "lblTypeIndicator"
        '
        'cbxTypeIndicator
        '
        Me.cbxTypeIndicator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbxTypeIndicator.FormattingEnabled = True
        Me.cbxTypeIndicator.Location = New System.Drawing.Point(230, 116)
        Me.cbxTypeIndicator.Name = "cbxTypeIndicator"
        Me.cbxTypeIndicator.Size = New System.Drawing.Size(480, 24)
        Me.cbxTypeIndicator.TabIndex = 56
        '
        'lblCurrentFile
        '
        Me.lblCurrentFile.AutoSize = True
        Me.lblCurrentFile.Location = New System.Drawing.Point(17, 90)
        Me.lblCurrentFile.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCurrentFile.Name = "lblCurrentFile"
        Me.lblCurrentFile.Size = New System.Drawing.Size(85, 16)
        Me.lblCurrentFile.TabIndex = 58
        Me.lblCurrentFile.Text = "lblCurrentFile"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFile, Me.tsmiRefresh})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 44)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(730, 30)
        Me.MenuStrip1.TabIndex = 57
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
        Me.tsmiSave.Size = New System.Drawing.Size(224, 26)
        Me.tsmiSave.Text = "tsmiSave"
        '
        'tsmiClose
        '
        Me.tsmiClose.Name = "tsmiClose"
        Me.tsmiClose.Size = New System.Drawing.Size(224, 26)
        Me.tsmiClose.Text = "tsmiClose"
        '
        'tsmiRefresh
        '
        Me.tsmiRefresh.Name = "tsmiRefresh"
        Me.tsmiRefresh.Size = New System.Drawing.Size(100, 26)
        Me.tsmiRefresh.Text = "tsmiRefresh"
        '
        'tbxCurrentFile
        '
        Me.tbxCurrentFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxCurrentFile.Location = New System.Drawing.Point(230, 87)
        Me.tbxCurrentFile.Margin = New System.Windows.Forms.Padding(4)
        Me.tbxCurrentFile.Name = "tbxCurrentFile"
        Me.tbxCurrentFile.ReadOnly = True
        Me.tbxCurrentFile.Size = New System.Drawing.Size(480, 22)
        Me.tbxCurrentFile.TabIndex = 59
        '
        'KeywordManager_FORM_LDT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 385)
        Me.Controls.Add(Me.tbxCurrentFile)
        Me.Controls.Add(Me.lblCurrentFile)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.cbxTypeIndicator)
        Me.Controls.Add(Me.lblTypeIndicator)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.tbxDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.tbxFileName)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.tbxLuminaireNumber)
        Me.Controls.Add(Me.lblLuminaireNumber)
        Me.Controls.Add(Me.tbxLuminaireName)
        Me.Controls.Add(Me.lblLuminaireName)
        Me.Controls.Add(Me.tbxMeasurementReportNr)
        Me.Controls.Add(Me.lblMeasurementReportNr)
        Me.Controls.Add(Me.tbxManufacturer)
        Me.Controls.Add(Me.lblManufacturer)
        Me.Controls.Add(Me.pnlCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "KeywordManager_FORM_LDT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Keywords Manager"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents ClosePanel As Panel
    Public WithEvents lblTitle As Label
    Public WithEvents lblManufacturer As Label
    Public WithEvents lblMeasurementReportNr As Label
    Public WithEvents lblLuminaireName As Label
    Public WithEvents lblLuminaireNumber As Label
    Public WithEvents lblFileName As Label
    Public WithEvents lblDate As Label
    Public WithEvents btnSave As Button
    Public WithEvents btnClose As Button
    Public WithEvents tbxManufacturer As TextBox
    Public WithEvents tbxMeasurementReportNr As TextBox
    Public WithEvents tbxLuminaireName As TextBox
    Public WithEvents tbxLuminaireNumber As TextBox
    Public WithEvents tbxFileName As TextBox
    Public WithEvents tbxDate As TextBox
    Public WithEvents InformationLabel As Label
    Public WithEvents lblTypeIndicator As Label
    Public WithEvents lblCurrentFile As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Public WithEvents tsmiFile As ToolStripMenuItem
    Public WithEvents tsmiSave As ToolStripMenuItem
    Public WithEvents tsmiClose As ToolStripMenuItem
    Public WithEvents cbxTypeIndicator As ComboBox
    Public WithEvents tbxCurrentFile As TextBox
    Public WithEvents tsmiRefresh As ToolStripMenuItem
End Class
