<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IES_Dimensions_CTRL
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
        Me.lblLuminousShape = New System.Windows.Forms.Label()
        Me.lblLuminousArea_Width = New System.Windows.Forms.Label()
        Me.lblLuminousArea_Width_Value = New System.Windows.Forms.Label()
        Me.lblLuminousArea_Length = New System.Windows.Forms.Label()
        Me.lblLuminousArea_Length_Value = New System.Windows.Forms.Label()
        Me.lblLuminousArea_Height = New System.Windows.Forms.Label()
        Me.lblLuminousArea_Height_Value = New System.Windows.Forms.Label()
        Me.pbxLumShape = New System.Windows.Forms.PictureBox()
        CType(Me.pbxLumShape, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLuminousShape
        '
        Me.lblLuminousShape.AutoSize = True
        Me.lblLuminousShape.Location = New System.Drawing.Point(3, 12)
        Me.lblLuminousShape.Name = "lblLuminousShape"
        Me.lblLuminousShape.Size = New System.Drawing.Size(80, 13)
        Me.lblLuminousShape.TabIndex = 0
        Me.lblLuminousShape.Text = "Luminous shape"
        '
        'lblLuminousArea_Width
        '
        Me.lblLuminousArea_Width.AutoSize = True
        Me.lblLuminousArea_Width.Location = New System.Drawing.Point(3, 220)
        Me.lblLuminousArea_Width.Name = "lblLuminousArea_Width"
        Me.lblLuminousArea_Width.Size = New System.Drawing.Size(38, 13)
        Me.lblLuminousArea_Width.TabIndex = 1
        Me.lblLuminousArea_Width.Text = "Width:"
        '
        'lblLuminousArea_Width_Value
        '
        Me.lblLuminousArea_Width_Value.AutoSize = True
        Me.lblLuminousArea_Width_Value.Location = New System.Drawing.Point(214, 220)
        Me.lblLuminousArea_Width_Value.Name = "lblLuminousArea_Width_Value"
        Me.lblLuminousArea_Width_Value.Size = New System.Drawing.Size(15, 13)
        Me.lblLuminousArea_Width_Value.TabIndex = 2
        Me.lblLuminousArea_Width_Value.Text = "m"
        '
        'lblLuminousArea_Length
        '
        Me.lblLuminousArea_Length.AutoSize = True
        Me.lblLuminousArea_Length.Location = New System.Drawing.Point(3, 246)
        Me.lblLuminousArea_Length.Name = "lblLuminousArea_Length"
        Me.lblLuminousArea_Length.Size = New System.Drawing.Size(43, 13)
        Me.lblLuminousArea_Length.TabIndex = 3
        Me.lblLuminousArea_Length.Text = "Lenght:"
        '
        'lblLuminousArea_Length_Value
        '
        Me.lblLuminousArea_Length_Value.AutoSize = True
        Me.lblLuminousArea_Length_Value.Location = New System.Drawing.Point(214, 246)
        Me.lblLuminousArea_Length_Value.Name = "lblLuminousArea_Length_Value"
        Me.lblLuminousArea_Length_Value.Size = New System.Drawing.Size(15, 13)
        Me.lblLuminousArea_Length_Value.TabIndex = 4
        Me.lblLuminousArea_Length_Value.Text = "m"
        '
        'lblLuminousArea_Height
        '
        Me.lblLuminousArea_Height.AutoSize = True
        Me.lblLuminousArea_Height.Location = New System.Drawing.Point(3, 272)
        Me.lblLuminousArea_Height.Name = "lblLuminousArea_Height"
        Me.lblLuminousArea_Height.Size = New System.Drawing.Size(41, 13)
        Me.lblLuminousArea_Height.TabIndex = 5
        Me.lblLuminousArea_Height.Text = "Height:"
        '
        'lblLuminousArea_Height_Value
        '
        Me.lblLuminousArea_Height_Value.AutoSize = True
        Me.lblLuminousArea_Height_Value.Location = New System.Drawing.Point(214, 272)
        Me.lblLuminousArea_Height_Value.Name = "lblLuminousArea_Height_Value"
        Me.lblLuminousArea_Height_Value.Size = New System.Drawing.Size(15, 13)
        Me.lblLuminousArea_Height_Value.TabIndex = 6
        Me.lblLuminousArea_Height_Value.Text = "m"
        '
        'pbxLumShape
        '
        Me.pbxLumShape.Location = New System.Drawing.Point(6, 38)
        Me.pbxLumShape.Name = "pbxLumShape"
        Me.pbxLumShape.Size = New System.Drawing.Size(230, 170)
        Me.pbxLumShape.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbxLumShape.TabIndex = 7
        Me.pbxLumShape.TabStop = False
        '
        'IES_Dimensions_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblLuminousShape)
        Me.Controls.Add(Me.lblLuminousArea_Width)
        Me.Controls.Add(Me.lblLuminousArea_Width_Value)
        Me.Controls.Add(Me.lblLuminousArea_Length)
        Me.Controls.Add(Me.lblLuminousArea_Length_Value)
        Me.Controls.Add(Me.lblLuminousArea_Height)
        Me.Controls.Add(Me.lblLuminousArea_Height_Value)
        Me.Controls.Add(Me.pbxLumShape)
        Me.Name = "IES_Dimensions_CTRL"
        Me.Size = New System.Drawing.Size(527, 451)
        CType(Me.pbxLumShape, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblLuminousShape As Label
    Friend WithEvents lblLuminousArea_Width As Label
    Friend WithEvents lblLuminousArea_Width_Value As Label
    Friend WithEvents lblLuminousArea_Length As Label
    Friend WithEvents lblLuminousArea_Length_Value As Label
    Friend WithEvents lblLuminousArea_Height As Label
    Friend WithEvents lblLuminousArea_Height_Value As Label
    Friend WithEvents pbxLumShape As PictureBox
End Class
