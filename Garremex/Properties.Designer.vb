<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Properties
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
        Me.PropertiesItems = New System.Windows.Forms.ListBox()
        Me.SaveAsDefault_BTN = New System.Windows.Forms.Button()
        Me.RestoreDefault_BTN = New System.Windows.Forms.Button()
        Me.Close_BTN = New System.Windows.Forms.Button()
        Me.Save_BTN = New System.Windows.Forms.Button()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.ClosePanel = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpProperties = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlCaption.SuspendLayout()
        Me.grpProperties.SuspendLayout()
        Me.SuspendLayout()
        '
        'PropertiesItems
        '
        Me.PropertiesItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PropertiesItems.FormattingEnabled = True
        Me.PropertiesItems.ItemHeight = 16
        Me.PropertiesItems.Items.AddRange(New Object() {"Default options", "Keywords manager", "Zonal lumens table", "Intensity table", "Polar diagram", "Comparation", "LCS diagram", "CU diagram", "Roadway isolux", "Update manager", "License manager", "Restore all"})
        Me.PropertiesItems.Location = New System.Drawing.Point(16, 55)
        Me.PropertiesItems.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.PropertiesItems.Name = "PropertiesItems"
        Me.PropertiesItems.Size = New System.Drawing.Size(309, 690)
        Me.PropertiesItems.TabIndex = 0
        '
        'SaveAsDefault_BTN
        '
        Me.SaveAsDefault_BTN.Location = New System.Drawing.Point(333, 715)
        Me.SaveAsDefault_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SaveAsDefault_BTN.Name = "SaveAsDefault_BTN"
        Me.SaveAsDefault_BTN.Size = New System.Drawing.Size(132, 28)
        Me.SaveAsDefault_BTN.TabIndex = 2
        Me.SaveAsDefault_BTN.Text = "Save as default"
        Me.SaveAsDefault_BTN.UseVisualStyleBackColor = True
        '
        'RestoreDefault_BTN
        '
        Me.RestoreDefault_BTN.Location = New System.Drawing.Point(473, 715)
        Me.RestoreDefault_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.RestoreDefault_BTN.Name = "RestoreDefault_BTN"
        Me.RestoreDefault_BTN.Size = New System.Drawing.Size(100, 28)
        Me.RestoreDefault_BTN.TabIndex = 3
        Me.RestoreDefault_BTN.Text = "Restore"
        Me.RestoreDefault_BTN.UseVisualStyleBackColor = True
        '
        'Close_BTN
        '
        Me.Close_BTN.Location = New System.Drawing.Point(939, 715)
        Me.Close_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Close_BTN.Name = "Close_BTN"
        Me.Close_BTN.Size = New System.Drawing.Size(100, 28)
        Me.Close_BTN.TabIndex = 4
        Me.Close_BTN.Text = "Close"
        Me.Close_BTN.UseVisualStyleBackColor = True
        '
        'Save_BTN
        '
        Me.Save_BTN.Location = New System.Drawing.Point(831, 715)
        Me.Save_BTN.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Save_BTN.Name = "Save_BTN"
        Me.Save_BTN.Size = New System.Drawing.Size(100, 28)
        Me.Save_BTN.TabIndex = 5
        Me.Save_BTN.Text = "Save"
        Me.Save_BTN.UseVisualStyleBackColor = True
        '
        'pnlCaption
        '
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.ClosePanel)
        Me.pnlCaption.Controls.Add(Me.Label3)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1057, 41)
        Me.pnlCaption.TabIndex = 15
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(932, 0)
        Me.minimizePanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(53, 41)
        Me.minimizePanel.TabIndex = 30
        '
        'ClosePanel
        '
        Me.ClosePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ClosePanel.Location = New System.Drawing.Point(993, 0)
        Me.ClosePanel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ClosePanel.Name = "ClosePanel"
        Me.ClosePanel.Size = New System.Drawing.Size(53, 41)
        Me.ClosePanel.TabIndex = 29
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(17, 12)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 21)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "PROPERTIES"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(11, 624)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(7, 0, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(677, 25)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpProperties
        '
        Me.grpProperties.Controls.Add(Me.Panel1)
        Me.grpProperties.Controls.Add(Me.Label1)
        Me.grpProperties.Location = New System.Drawing.Point(335, 48)
        Me.grpProperties.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpProperties.Name = "grpProperties"
        Me.grpProperties.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpProperties.Size = New System.Drawing.Size(715, 660)
        Me.grpProperties.TabIndex = 17
        Me.grpProperties.TabStop = False
        Me.grpProperties.Text = "Properties_GRB"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Location = New System.Drawing.Point(8, 17)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(696, 602)
        Me.Panel1.TabIndex = 0
        '
        'Properties
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.ClientSize = New System.Drawing.Size(1057, 758)
        Me.Controls.Add(Me.grpProperties)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.PropertiesItems)
        Me.Controls.Add(Me.Save_BTN)
        Me.Controls.Add(Me.Close_BTN)
        Me.Controls.Add(Me.RestoreDefault_BTN)
        Me.Controls.Add(Me.SaveAsDefault_BTN)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "Properties"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Properties"
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.grpProperties.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SaveAsDefault_BTN As System.Windows.Forms.Button
    Friend WithEvents RestoreDefault_BTN As System.Windows.Forms.Button
    Friend WithEvents Save_BTN As System.Windows.Forms.Button
    Friend WithEvents pnlCaption As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Close_BTN As System.Windows.Forms.Button
    Friend WithEvents grpProperties As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Public WithEvents PropertiesItems As System.Windows.Forms.ListBox
    Public WithEvents minimizePanel As System.Windows.Forms.Panel
    Public WithEvents ClosePanel As System.Windows.Forms.Panel
End Class
