<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IntensityTable_CTRL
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
        Me.IntensityTableView_Selector = New System.Windows.Forms.ComboBox()
        Me.IntensityTableValues_Selector = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'IntensityTableView_Selector
        '
        Me.IntensityTableView_Selector.FormattingEnabled = True
        Me.IntensityTableView_Selector.Items.AddRange(New Object() {"Default", "Advanced"})
        Me.IntensityTableView_Selector.Location = New System.Drawing.Point(188, 7)
        Me.IntensityTableView_Selector.Name = "IntensityTableView_Selector"
        Me.IntensityTableView_Selector.Size = New System.Drawing.Size(121, 21)
        Me.IntensityTableView_Selector.TabIndex = 0
        '
        'IntensityTableValues_Selector
        '
        Me.IntensityTableValues_Selector.FormattingEnabled = True
        Me.IntensityTableValues_Selector.Items.AddRange(New Object() {"cd", "cd/klm"})
        Me.IntensityTableValues_Selector.Location = New System.Drawing.Point(188, 35)
        Me.IntensityTableValues_Selector.Name = "IntensityTableValues_Selector"
        Me.IntensityTableValues_Selector.Size = New System.Drawing.Size(121, 21)
        Me.IntensityTableValues_Selector.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Default unit in the table:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Default intensity table view:"
        '
        'IntensityTable_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.IntensityTableValues_Selector)
        Me.Controls.Add(Me.IntensityTableView_Selector)
        Me.Location = New System.Drawing.Point(5, 15)
        Me.Name = "IntensityTable_CTRL"
        Me.Size = New System.Drawing.Size(496, 375)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents IntensityTableView_Selector As ComboBox
    Friend WithEvents IntensityTableValues_Selector As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
End Class
