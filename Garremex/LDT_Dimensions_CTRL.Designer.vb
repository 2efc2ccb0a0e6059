<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LDT_Dimensions_CTRL
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lbl_LengthOfLuminare = New System.Windows.Forms.Label()
        Me.lbl_WidthOfLuminare = New System.Windows.Forms.Label()
        Me.LDT_HeightOfLuminousAreaC270 = New System.Windows.Forms.Label()
        Me.lbl_HeightOfLuminare = New System.Windows.Forms.Label()
        Me.LDT_HeightOfLuminousAreaC180 = New System.Windows.Forms.Label()
        Me.lbl_LengthOfLuminousArea = New System.Windows.Forms.Label()
        Me.LDT_HeightOfLuminousAreaC90 = New System.Windows.Forms.Label()
        Me.lbl_WidthOfLuminousArea = New System.Windows.Forms.Label()
        Me.LDT_HeightOfLuminousAreaC0 = New System.Windows.Forms.Label()
        Me.lbl_HeightOfLuminousAreaC180 = New System.Windows.Forms.Label()
        Me.LDT_WidthOfLuminousArea = New System.Windows.Forms.Label()
        Me.lbl_HeightOfLuminousAreaC90 = New System.Windows.Forms.Label()
        Me.LDT_LengthDiameterOfLuminousArea = New System.Windows.Forms.Label()
        Me.lbl_HeightOfLuminousAreaC0 = New System.Windows.Forms.Label()
        Me.LDT_HeightOfLuminaire = New System.Windows.Forms.Label()
        Me.lbl_HeightOfLuminousAreaC270 = New System.Windows.Forms.Label()
        Me.LDT_WidthOfLuminaire = New System.Windows.Forms.Label()
        Me.LDT_LengthDiameterOfLuminaire = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_LengthOfLuminare
        '
        Me.lbl_LengthOfLuminare.AutoSize = True
        Me.lbl_LengthOfLuminare.Location = New System.Drawing.Point(3, 12)
        Me.lbl_LengthOfLuminare.Name = "lbl_LengthOfLuminare"
        Me.lbl_LengthOfLuminare.Size = New System.Drawing.Size(147, 13)
        Me.lbl_LengthOfLuminare.TabIndex = 48
        Me.lbl_LengthOfLuminare.Text = "Length/diameter of luminaire :"
        '
        'lbl_WidthOfLuminare
        '
        Me.lbl_WidthOfLuminare.AutoSize = True
        Me.lbl_WidthOfLuminare.Location = New System.Drawing.Point(3, 38)
        Me.lbl_WidthOfLuminare.Name = "lbl_WidthOfLuminare"
        Me.lbl_WidthOfLuminare.Size = New System.Drawing.Size(94, 13)
        Me.lbl_WidthOfLuminare.TabIndex = 47
        Me.lbl_WidthOfLuminare.Text = "Width of luminaire:"
        '
        'LDT_HeightOfLuminousAreaC270
        '
        Me.LDT_HeightOfLuminousAreaC270.AutoSize = True
        Me.LDT_HeightOfLuminousAreaC270.Location = New System.Drawing.Point(214, 220)
        Me.LDT_HeightOfLuminousAreaC270.Name = "LDT_HeightOfLuminousAreaC270"
        Me.LDT_HeightOfLuminousAreaC270.Size = New System.Drawing.Size(23, 13)
        Me.LDT_HeightOfLuminousAreaC270.TabIndex = 73
        Me.LDT_HeightOfLuminousAreaC270.Text = "mm"
        '
        'lbl_HeightOfLuminare
        '
        Me.lbl_HeightOfLuminare.AutoSize = True
        Me.lbl_HeightOfLuminare.Location = New System.Drawing.Point(3, 64)
        Me.lbl_HeightOfLuminare.Name = "lbl_HeightOfLuminare"
        Me.lbl_HeightOfLuminare.Size = New System.Drawing.Size(97, 13)
        Me.lbl_HeightOfLuminare.TabIndex = 49
        Me.lbl_HeightOfLuminare.Text = "Height of luminaire:"
        '
        'LDT_HeightOfLuminousAreaC180
        '
        Me.LDT_HeightOfLuminousAreaC180.AutoSize = True
        Me.LDT_HeightOfLuminousAreaC180.Location = New System.Drawing.Point(214, 194)
        Me.LDT_HeightOfLuminousAreaC180.Name = "LDT_HeightOfLuminousAreaC180"
        Me.LDT_HeightOfLuminousAreaC180.Size = New System.Drawing.Size(23, 13)
        Me.LDT_HeightOfLuminousAreaC180.TabIndex = 72
        Me.LDT_HeightOfLuminousAreaC180.Text = "mm"
        '
        'lbl_LengthOfLuminousArea
        '
        Me.lbl_LengthOfLuminousArea.AutoSize = True
        Me.lbl_LengthOfLuminousArea.Location = New System.Drawing.Point(3, 90)
        Me.lbl_LengthOfLuminousArea.Name = "lbl_LengthOfLuminousArea"
        Me.lbl_LengthOfLuminousArea.Size = New System.Drawing.Size(168, 13)
        Me.lbl_LengthOfLuminousArea.TabIndex = 50
        Me.lbl_LengthOfLuminousArea.Text = "Length/diameter of luminous area:"
        '
        'LDT_HeightOfLuminousAreaC90
        '
        Me.LDT_HeightOfLuminousAreaC90.AutoSize = True
        Me.LDT_HeightOfLuminousAreaC90.Location = New System.Drawing.Point(214, 168)
        Me.LDT_HeightOfLuminousAreaC90.Name = "LDT_HeightOfLuminousAreaC90"
        Me.LDT_HeightOfLuminousAreaC90.Size = New System.Drawing.Size(23, 13)
        Me.LDT_HeightOfLuminousAreaC90.TabIndex = 71
        Me.LDT_HeightOfLuminousAreaC90.Text = "mm"
        '
        'lbl_WidthOfLuminousArea
        '
        Me.lbl_WidthOfLuminousArea.AutoSize = True
        Me.lbl_WidthOfLuminousArea.Location = New System.Drawing.Point(3, 116)
        Me.lbl_WidthOfLuminousArea.Name = "lbl_WidthOfLuminousArea"
        Me.lbl_WidthOfLuminousArea.Size = New System.Drawing.Size(118, 13)
        Me.lbl_WidthOfLuminousArea.TabIndex = 51
        Me.lbl_WidthOfLuminousArea.Text = "Width of luminous area:"
        '
        'LDT_HeightOfLuminousAreaC0
        '
        Me.LDT_HeightOfLuminousAreaC0.AutoSize = True
        Me.LDT_HeightOfLuminousAreaC0.Location = New System.Drawing.Point(214, 142)
        Me.LDT_HeightOfLuminousAreaC0.Name = "LDT_HeightOfLuminousAreaC0"
        Me.LDT_HeightOfLuminousAreaC0.Size = New System.Drawing.Size(23, 13)
        Me.LDT_HeightOfLuminousAreaC0.TabIndex = 70
        Me.LDT_HeightOfLuminousAreaC0.Text = "mm"
        '
        'lbl_HeightOfLuminousAreaC180
        '
        Me.lbl_HeightOfLuminousAreaC180.AutoSize = True
        Me.lbl_HeightOfLuminousAreaC180.Location = New System.Drawing.Point(3, 194)
        Me.lbl_HeightOfLuminousAreaC180.Name = "lbl_HeightOfLuminousAreaC180"
        Me.lbl_HeightOfLuminousAreaC180.Size = New System.Drawing.Size(178, 13)
        Me.lbl_HeightOfLuminousAreaC180.TabIndex = 52
        Me.lbl_HeightOfLuminousAreaC180.Text = "Height of luminous area C180-plane:"
        '
        'LDT_WidthOfLuminousArea
        '
        Me.LDT_WidthOfLuminousArea.AutoSize = True
        Me.LDT_WidthOfLuminousArea.Location = New System.Drawing.Point(214, 116)
        Me.LDT_WidthOfLuminousArea.Name = "LDT_WidthOfLuminousArea"
        Me.LDT_WidthOfLuminousArea.Size = New System.Drawing.Size(23, 13)
        Me.LDT_WidthOfLuminousArea.TabIndex = 69
        Me.LDT_WidthOfLuminousArea.Text = "mm"
        '
        'lbl_HeightOfLuminousAreaC90
        '
        Me.lbl_HeightOfLuminousAreaC90.AutoSize = True
        Me.lbl_HeightOfLuminousAreaC90.Location = New System.Drawing.Point(3, 168)
        Me.lbl_HeightOfLuminousAreaC90.Name = "lbl_HeightOfLuminousAreaC90"
        Me.lbl_HeightOfLuminousAreaC90.Size = New System.Drawing.Size(172, 13)
        Me.lbl_HeightOfLuminousAreaC90.TabIndex = 53
        Me.lbl_HeightOfLuminousAreaC90.Text = "Height of luminous area C90-plane:"
        '
        'LDT_LengthDiameterOfLuminousArea
        '
        Me.LDT_LengthDiameterOfLuminousArea.AutoSize = True
        Me.LDT_LengthDiameterOfLuminousArea.Location = New System.Drawing.Point(214, 90)
        Me.LDT_LengthDiameterOfLuminousArea.Name = "LDT_LengthDiameterOfLuminousArea"
        Me.LDT_LengthDiameterOfLuminousArea.Size = New System.Drawing.Size(23, 13)
        Me.LDT_LengthDiameterOfLuminousArea.TabIndex = 68
        Me.LDT_LengthDiameterOfLuminousArea.Text = "mm"
        '
        'lbl_HeightOfLuminousAreaC0
        '
        Me.lbl_HeightOfLuminousAreaC0.AutoSize = True
        Me.lbl_HeightOfLuminousAreaC0.Location = New System.Drawing.Point(3, 142)
        Me.lbl_HeightOfLuminousAreaC0.Name = "lbl_HeightOfLuminousAreaC0"
        Me.lbl_HeightOfLuminousAreaC0.Size = New System.Drawing.Size(166, 13)
        Me.lbl_HeightOfLuminousAreaC0.TabIndex = 54
        Me.lbl_HeightOfLuminousAreaC0.Text = "Height of luminous area C0-plane:"
        '
        'LDT_HeightOfLuminaire
        '
        Me.LDT_HeightOfLuminaire.AutoSize = True
        Me.LDT_HeightOfLuminaire.Location = New System.Drawing.Point(214, 64)
        Me.LDT_HeightOfLuminaire.Name = "LDT_HeightOfLuminaire"
        Me.LDT_HeightOfLuminaire.Size = New System.Drawing.Size(23, 13)
        Me.LDT_HeightOfLuminaire.TabIndex = 67
        Me.LDT_HeightOfLuminaire.Text = "mm"
        '
        'lbl_HeightOfLuminousAreaC270
        '
        Me.lbl_HeightOfLuminousAreaC270.AutoSize = True
        Me.lbl_HeightOfLuminousAreaC270.Location = New System.Drawing.Point(3, 220)
        Me.lbl_HeightOfLuminousAreaC270.Name = "lbl_HeightOfLuminousAreaC270"
        Me.lbl_HeightOfLuminousAreaC270.Size = New System.Drawing.Size(178, 13)
        Me.lbl_HeightOfLuminousAreaC270.TabIndex = 55
        Me.lbl_HeightOfLuminousAreaC270.Text = "Height of luminous area C270-plane:"
        '
        'LDT_WidthOfLuminaire
        '
        Me.LDT_WidthOfLuminaire.AutoSize = True
        Me.LDT_WidthOfLuminaire.Location = New System.Drawing.Point(214, 38)
        Me.LDT_WidthOfLuminaire.Name = "LDT_WidthOfLuminaire"
        Me.LDT_WidthOfLuminaire.Size = New System.Drawing.Size(23, 13)
        Me.LDT_WidthOfLuminaire.TabIndex = 66
        Me.LDT_WidthOfLuminaire.Text = "mm"
        '
        'LDT_LengthDiameterOfLuminaire
        '
        Me.LDT_LengthDiameterOfLuminaire.AutoSize = True
        Me.LDT_LengthDiameterOfLuminaire.Location = New System.Drawing.Point(214, 12)
        Me.LDT_LengthDiameterOfLuminaire.Name = "LDT_LengthDiameterOfLuminaire"
        Me.LDT_LengthDiameterOfLuminaire.Size = New System.Drawing.Size(23, 13)
        Me.LDT_LengthDiameterOfLuminaire.TabIndex = 65
        Me.LDT_LengthDiameterOfLuminaire.Text = "mm"
        '
        'LDT_Dimensions_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_LengthOfLuminare)
        Me.Controls.Add(Me.lbl_WidthOfLuminare)
        Me.Controls.Add(Me.LDT_HeightOfLuminousAreaC270)
        Me.Controls.Add(Me.lbl_HeightOfLuminare)
        Me.Controls.Add(Me.LDT_HeightOfLuminousAreaC180)
        Me.Controls.Add(Me.lbl_LengthOfLuminousArea)
        Me.Controls.Add(Me.LDT_HeightOfLuminousAreaC90)
        Me.Controls.Add(Me.lbl_WidthOfLuminousArea)
        Me.Controls.Add(Me.LDT_HeightOfLuminousAreaC0)
        Me.Controls.Add(Me.lbl_HeightOfLuminousAreaC180)
        Me.Controls.Add(Me.LDT_WidthOfLuminousArea)
        Me.Controls.Add(Me.lbl_HeightOfLuminousAreaC90)
        Me.Controls.Add(Me.LDT_LengthDiameterOfLuminousArea)
        Me.Controls.Add(Me.lbl_HeightOfLuminousAreaC0)
        Me.Controls.Add(Me.LDT_HeightOfLuminaire)
        Me.Controls.Add(Me.lbl_HeightOfLuminousAreaC270)
        Me.Controls.Add(Me.LDT_WidthOfLuminaire)
        Me.Controls.Add(Me.LDT_LengthDiameterOfLuminaire)
        Me.Name = "LDT_Dimensions_CTRL"
        Me.Size = New System.Drawing.Size(527, 451)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents lbl_LengthOfLuminare As Label
    Public WithEvents lbl_WidthOfLuminare As Label
    Friend WithEvents LDT_HeightOfLuminousAreaC270 As Label
    Public WithEvents lbl_HeightOfLuminare As Label
    Friend WithEvents LDT_HeightOfLuminousAreaC180 As Label
    Public WithEvents lbl_LengthOfLuminousArea As Label
    Friend WithEvents LDT_HeightOfLuminousAreaC90 As Label
    Public WithEvents lbl_WidthOfLuminousArea As Label
    Friend WithEvents LDT_HeightOfLuminousAreaC0 As Label
    Public WithEvents lbl_HeightOfLuminousAreaC180 As Label
    Friend WithEvents LDT_WidthOfLuminousArea As Label
    Public WithEvents lbl_HeightOfLuminousAreaC90 As Label
    Friend WithEvents LDT_LengthDiameterOfLuminousArea As Label
    Public WithEvents lbl_HeightOfLuminousAreaC0 As Label
    Friend WithEvents LDT_HeightOfLuminaire As Label
    Public WithEvents lbl_HeightOfLuminousAreaC270 As Label
    Friend WithEvents LDT_WidthOfLuminaire As Label
    Friend WithEvents LDT_LengthDiameterOfLuminaire As Label
End Class
