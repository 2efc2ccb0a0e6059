<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Flipping_FORM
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
        Me.components = New System.ComponentModel.Container()
        Me.lbl_FlippingPlaneSelector = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cbx_FlippingPlaneSelector = New System.Windows.Forms.ComboBox()
        Me.btn_Close = New System.Windows.Forms.Button()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.btn_Apply = New System.Windows.Forms.Button()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.cbx_FileSelector = New System.Windows.Forms.ComboBox()
        Me.lbl_FileSelector = New System.Windows.Forms.Label()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.grp_Properties = New System.Windows.Forms.GroupBox()
        Me.cbx_FlippingMethodSelector = New System.Windows.Forms.ComboBox()
        Me.lbl_FlippingMethodSelector = New System.Windows.Forms.Label()
        Me.pnlCaption.SuspendLayout()
        Me.grp_Properties.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_FlippingPlaneSelector
        '
        Me.lbl_FlippingPlaneSelector.AutoSize = True
        Me.lbl_FlippingPlaneSelector.Location = New System.Drawing.Point(10, 91)
        Me.lbl_FlippingPlaneSelector.Name = "lbl_FlippingPlaneSelector"
        Me.lbl_FlippingPlaneSelector.Size = New System.Drawing.Size(187, 20)
        Me.lbl_FlippingPlaneSelector.TabIndex = 61
        Me.lbl_FlippingPlaneSelector.Text = "lbl_FlippingPlaneSelector"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'cbx_FlippingPlaneSelector
        '
        Me.cbx_FlippingPlaneSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_FlippingPlaneSelector.FormattingEnabled = True
        Me.cbx_FlippingPlaneSelector.Location = New System.Drawing.Point(252, 89)
        Me.cbx_FlippingPlaneSelector.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.cbx_FlippingPlaneSelector.Name = "cbx_FlippingPlaneSelector"
        Me.cbx_FlippingPlaneSelector.Size = New System.Drawing.Size(388, 28)
        Me.cbx_FlippingPlaneSelector.TabIndex = 60
        '
        'btn_Close
        '
        Me.btn_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Close.Location = New System.Drawing.Point(582, 325)
        Me.btn_Close.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(100, 35)
        Me.btn_Close.TabIndex = 82
        Me.btn_Close.Text = "btn_Close"
        Me.btn_Close.UseVisualStyleBackColor = True
        '
        'InformationLabel
        '
        Me.InformationLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformationLabel.BackColor = System.Drawing.Color.LimeGreen
        Me.InformationLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.InformationLabel.Location = New System.Drawing.Point(18, 325)
        Me.InformationLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.InformationLabel.Name = "InformationLabel"
        Me.InformationLabel.Size = New System.Drawing.Size(444, 35)
        Me.InformationLabel.TabIndex = 81
        Me.InformationLabel.Text = "InformationLabel"
        Me.InformationLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_Apply
        '
        Me.btn_Apply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Apply.Location = New System.Drawing.Point(471, 325)
        Me.btn_Apply.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(100, 35)
        Me.btn_Apply.TabIndex = 80
        Me.btn_Apply.Text = "btn_Apply"
        Me.btn_Apply.UseVisualStyleBackColor = True
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(555, 0)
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
        Me.lbl_Title.Location = New System.Drawing.Point(15, 12)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(159, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "FLIPPING TOOL"
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(623, 0)
        Me.closePanel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(60, 51)
        Me.closePanel.TabIndex = 17
        '
        'cbx_FileSelector
        '
        Me.cbx_FileSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_FileSelector.FormattingEnabled = True
        Me.cbx_FileSelector.Location = New System.Drawing.Point(138, 71)
        Me.cbx_FileSelector.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbx_FileSelector.Name = "cbx_FileSelector"
        Me.cbx_FileSelector.Size = New System.Drawing.Size(533, 28)
        Me.cbx_FileSelector.TabIndex = 86
        '
        'lbl_FileSelector
        '
        Me.lbl_FileSelector.AutoSize = True
        Me.lbl_FileSelector.Location = New System.Drawing.Point(13, 75)
        Me.lbl_FileSelector.Name = "lbl_FileSelector"
        Me.lbl_FileSelector.Size = New System.Drawing.Size(117, 20)
        Me.lbl_FileSelector.TabIndex = 85
        Me.lbl_FileSelector.Text = "lbl_FileSelector"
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
        Me.pnlCaption.Size = New System.Drawing.Size(695, 51)
        Me.pnlCaption.TabIndex = 79
        '
        'grp_Properties
        '
        Me.grp_Properties.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grp_Properties.Controls.Add(Me.cbx_FlippingMethodSelector)
        Me.grp_Properties.Controls.Add(Me.lbl_FlippingMethodSelector)
        Me.grp_Properties.Controls.Add(Me.cbx_FlippingPlaneSelector)
        Me.grp_Properties.Controls.Add(Me.lbl_FlippingPlaneSelector)
        Me.grp_Properties.Location = New System.Drawing.Point(17, 123)
        Me.grp_Properties.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.grp_Properties.Name = "grp_Properties"
        Me.grp_Properties.Padding = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.grp_Properties.Size = New System.Drawing.Size(660, 149)
        Me.grp_Properties.TabIndex = 83
        Me.grp_Properties.TabStop = False
        Me.grp_Properties.Text = "grp_Properties"
        '
        'cbx_FlippingMethodSelector
        '
        Me.cbx_FlippingMethodSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_FlippingMethodSelector.FormattingEnabled = True
        Me.cbx_FlippingMethodSelector.Location = New System.Drawing.Point(252, 48)
        Me.cbx_FlippingMethodSelector.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.cbx_FlippingMethodSelector.Name = "cbx_FlippingMethodSelector"
        Me.cbx_FlippingMethodSelector.Size = New System.Drawing.Size(388, 28)
        Me.cbx_FlippingMethodSelector.TabIndex = 62
        '
        'lbl_FlippingMethodSelector
        '
        Me.lbl_FlippingMethodSelector.AutoSize = True
        Me.lbl_FlippingMethodSelector.Location = New System.Drawing.Point(10, 49)
        Me.lbl_FlippingMethodSelector.Name = "lbl_FlippingMethodSelector"
        Me.lbl_FlippingMethodSelector.Size = New System.Drawing.Size(201, 20)
        Me.lbl_FlippingMethodSelector.TabIndex = 63
        Me.lbl_FlippingMethodSelector.Text = "lbl_FlippingMethodSelector"
        '
        'Flipping_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 375)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.InformationLabel)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.cbx_FileSelector)
        Me.Controls.Add(Me.lbl_FileSelector)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.grp_Properties)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "Flipping_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Flipping_FORM"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.grp_Properties.ResumeLayout(False)
        Me.grp_Properties.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lbl_FlippingPlaneSelector As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Public WithEvents cbx_FlippingPlaneSelector As ComboBox
    Public WithEvents btn_Close As Button
    Public WithEvents InformationLabel As Label
    Public WithEvents btn_Apply As Button
    Friend WithEvents minimizePanel As Panel
    Public WithEvents lbl_Title As Label
    Friend WithEvents closePanel As Panel
    Public WithEvents cbx_FileSelector As ComboBox
    Public WithEvents lbl_FileSelector As Label
    Friend WithEvents pnlCaption As Panel
    Public WithEvents grp_Properties As GroupBox
    Public WithEvents cbx_FlippingMethodSelector As ComboBox
    Public WithEvents lbl_FlippingMethodSelector As Label
End Class
