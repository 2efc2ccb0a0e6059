<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZonalLumens_CTRL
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
        Me.ZonalLumensTableView_Selector = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ZonalLumensTableView_Selector
        '
        Me.ZonalLumensTableView_Selector.FormattingEnabled = True
        Me.ZonalLumensTableView_Selector.Items.AddRange(New Object() {"Default", "Advanced"})
        Me.ZonalLumensTableView_Selector.Location = New System.Drawing.Point(188, 7)
        Me.ZonalLumensTableView_Selector.Name = "ZonalLumensTableView_Selector"
        Me.ZonalLumensTableView_Selector.Size = New System.Drawing.Size(121, 21)
        Me.ZonalLumensTableView_Selector.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Default zonal lumens table view:"
        '
        'ZonalLumens_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ZonalLumensTableView_Selector)
        Me.Location = New System.Drawing.Point(5, 15)
        Me.Name = "ZonalLumens_CTRL"
        Me.Size = New System.Drawing.Size(496, 375)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ZonalLumensTableView_Selector As ComboBox
    Friend WithEvents Label1 As Label
End Class
