<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AnglesAndLumens_CTRL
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
        Me.AnglesAndLumensTableView_Selector = New System.Windows.Forms.ComboBox()
        Me.AngleCalculation_Selector = New System.Windows.Forms.ComboBox()
        Me.InverseCalculation_CBX = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'AnglesAndLumensTableView_Selector
        '
        Me.AnglesAndLumensTableView_Selector.FormattingEnabled = True
        Me.AnglesAndLumensTableView_Selector.Items.AddRange(New Object() {"Default", "Advanced"})
        Me.AnglesAndLumensTableView_Selector.Location = New System.Drawing.Point(188, 7)
        Me.AnglesAndLumensTableView_Selector.Name = "AnglesAndLumensTableView_Selector"
        Me.AnglesAndLumensTableView_Selector.Size = New System.Drawing.Size(121, 21)
        Me.AnglesAndLumensTableView_Selector.TabIndex = 0
        '
        'AngleCalculation_Selector
        '
        Me.AngleCalculation_Selector.FormattingEnabled = True
        Me.AngleCalculation_Selector.Items.AddRange(New Object() {"MBCP", "CBCP"})
        Me.AngleCalculation_Selector.Location = New System.Drawing.Point(188, 35)
        Me.AngleCalculation_Selector.Name = "AngleCalculation_Selector"
        Me.AngleCalculation_Selector.Size = New System.Drawing.Size(121, 21)
        Me.AngleCalculation_Selector.TabIndex = 1
        '
        'InverseCalculation_CBX
        '
        Me.InverseCalculation_CBX.AutoSize = True
        Me.InverseCalculation_CBX.Location = New System.Drawing.Point(8, 64)
        Me.InverseCalculation_CBX.Name = "InverseCalculation_CBX"
        Me.InverseCalculation_CBX.Size = New System.Drawing.Size(114, 17)
        Me.InverseCalculation_CBX.TabIndex = 2
        Me.InverseCalculation_CBX.Text = "Inverse calculation"
        Me.InverseCalculation_CBX.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Calculate beam angles from:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(174, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Default angles and lumens view:"
        '
        'AnglesAndLumens_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.InverseCalculation_CBX)
        Me.Controls.Add(Me.AngleCalculation_Selector)
        Me.Controls.Add(Me.AnglesAndLumensTableView_Selector)
        Me.Location = New System.Drawing.Point(5, 15)
        Me.Name = "AnglesAndLumens_CTRL"
        Me.Size = New System.Drawing.Size(496, 375)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents AnglesAndLumensTableView_Selector As ComboBox
    Friend WithEvents AngleCalculation_Selector As ComboBox
    Friend WithEvents InverseCalculation_CBX As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
End Class
