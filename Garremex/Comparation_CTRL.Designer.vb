<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Comparation_CTRL
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Show_MaxMin = New System.Windows.Forms.CheckBox()
        Me.Show_Minimum = New System.Windows.Forms.CheckBox()
        Me.Show_Maximum = New System.Windows.Forms.CheckBox()
        Me.Show_STDEVPercent = New System.Windows.Forms.CheckBox()
        Me.Show_STDEV = New System.Windows.Forms.CheckBox()
        Me.Show_Average = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Show_ZonalLumens = New System.Windows.Forms.CheckBox()
        Me.Show_CBCP = New System.Windows.Forms.CheckBox()
        Me.Show_MBCP = New System.Windows.Forms.CheckBox()
        Me.Show_Upflux = New System.Windows.Forms.CheckBox()
        Me.Show_DownFlux = New System.Windows.Forms.CheckBox()
        Me.Show_TotalLumens = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Show_MaxMin)
        Me.GroupBox1.Controls.Add(Me.Show_Minimum)
        Me.GroupBox1.Controls.Add(Me.Show_Maximum)
        Me.GroupBox1.Controls.Add(Me.Show_STDEVPercent)
        Me.GroupBox1.Controls.Add(Me.Show_STDEV)
        Me.GroupBox1.Controls.Add(Me.Show_Average)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(487, 97)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Statistical Informations"
        '
        'Show_MaxMin
        '
        Me.Show_MaxMin.AutoSize = True
        Me.Show_MaxMin.Checked = True
        Me.Show_MaxMin.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Show_MaxMin.Location = New System.Drawing.Point(264, 66)
        Me.Show_MaxMin.Name = "Show_MaxMin"
        Me.Show_MaxMin.Size = New System.Drawing.Size(142, 17)
        Me.Show_MaxMin.TabIndex = 6
        Me.Show_MaxMin.Text = "Show maximum-minimum"
        Me.Show_MaxMin.UseVisualStyleBackColor = True
        '
        'Show_Minimum
        '
        Me.Show_Minimum.AutoSize = True
        Me.Show_Minimum.Checked = True
        Me.Show_Minimum.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Show_Minimum.Location = New System.Drawing.Point(264, 43)
        Me.Show_Minimum.Name = "Show_Minimum"
        Me.Show_Minimum.Size = New System.Drawing.Size(96, 17)
        Me.Show_Minimum.TabIndex = 4
        Me.Show_Minimum.Text = "Show minimum"
        Me.Show_Minimum.UseVisualStyleBackColor = True
        '
        'Show_Maximum
        '
        Me.Show_Maximum.AutoSize = True
        Me.Show_Maximum.Checked = True
        Me.Show_Maximum.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Show_Maximum.Location = New System.Drawing.Point(264, 20)
        Me.Show_Maximum.Name = "Show_Maximum"
        Me.Show_Maximum.Size = New System.Drawing.Size(99, 17)
        Me.Show_Maximum.TabIndex = 3
        Me.Show_Maximum.Text = "Show maximum"
        Me.Show_Maximum.UseVisualStyleBackColor = True
        '
        'Show_STDEVPercent
        '
        Me.Show_STDEVPercent.AutoSize = True
        Me.Show_STDEVPercent.Checked = True
        Me.Show_STDEVPercent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Show_STDEVPercent.Location = New System.Drawing.Point(18, 66)
        Me.Show_STDEVPercent.Name = "Show_STDEVPercent"
        Me.Show_STDEVPercent.Size = New System.Drawing.Size(182, 17)
        Me.Show_STDEVPercent.TabIndex = 2
        Me.Show_STDEVPercent.Text = "Show standard deviation percent"
        Me.Show_STDEVPercent.UseVisualStyleBackColor = True
        '
        'Show_STDEV
        '
        Me.Show_STDEV.AutoSize = True
        Me.Show_STDEV.Checked = True
        Me.Show_STDEV.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Show_STDEV.Location = New System.Drawing.Point(18, 43)
        Me.Show_STDEV.Name = "Show_STDEV"
        Me.Show_STDEV.Size = New System.Drawing.Size(143, 17)
        Me.Show_STDEV.TabIndex = 1
        Me.Show_STDEV.Text = "Show standard deviation"
        Me.Show_STDEV.UseVisualStyleBackColor = True
        '
        'Show_Average
        '
        Me.Show_Average.AutoSize = True
        Me.Show_Average.Checked = True
        Me.Show_Average.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Show_Average.Location = New System.Drawing.Point(18, 20)
        Me.Show_Average.Name = "Show_Average"
        Me.Show_Average.Size = New System.Drawing.Size(95, 17)
        Me.Show_Average.TabIndex = 0
        Me.Show_Average.Text = "Show average"
        Me.Show_Average.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Show_ZonalLumens)
        Me.GroupBox2.Controls.Add(Me.Show_CBCP)
        Me.GroupBox2.Controls.Add(Me.Show_MBCP)
        Me.GroupBox2.Controls.Add(Me.Show_Upflux)
        Me.GroupBox2.Controls.Add(Me.Show_DownFlux)
        Me.GroupBox2.Controls.Add(Me.Show_TotalLumens)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 107)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(487, 97)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Distribution Analyses Results"
        '
        'Show_ZonalLumens
        '
        Me.Show_ZonalLumens.AutoSize = True
        Me.Show_ZonalLumens.Checked = True
        Me.Show_ZonalLumens.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Show_ZonalLumens.Location = New System.Drawing.Point(262, 66)
        Me.Show_ZonalLumens.Name = "Show_ZonalLumens"
        Me.Show_ZonalLumens.Size = New System.Drawing.Size(117, 17)
        Me.Show_ZonalLumens.TabIndex = 6
        Me.Show_ZonalLumens.Text = "Show zonal lumens"
        Me.Show_ZonalLumens.UseVisualStyleBackColor = True
        '
        'Show_CBCP
        '
        Me.Show_CBCP.AutoSize = True
        Me.Show_CBCP.Checked = True
        Me.Show_CBCP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Show_CBCP.Location = New System.Drawing.Point(262, 43)
        Me.Show_CBCP.Name = "Show_CBCP"
        Me.Show_CBCP.Size = New System.Drawing.Size(84, 17)
        Me.Show_CBCP.TabIndex = 4
        Me.Show_CBCP.Text = "Show CBCP"
        Me.Show_CBCP.UseVisualStyleBackColor = True
        '
        'Show_MBCP
        '
        Me.Show_MBCP.AutoSize = True
        Me.Show_MBCP.Checked = True
        Me.Show_MBCP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Show_MBCP.Location = New System.Drawing.Point(262, 20)
        Me.Show_MBCP.Name = "Show_MBCP"
        Me.Show_MBCP.Size = New System.Drawing.Size(86, 17)
        Me.Show_MBCP.TabIndex = 3
        Me.Show_MBCP.Text = "Show MBCP"
        Me.Show_MBCP.UseVisualStyleBackColor = True
        '
        'Show_Upflux
        '
        Me.Show_Upflux.AutoSize = True
        Me.Show_Upflux.Checked = True
        Me.Show_Upflux.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Show_Upflux.Location = New System.Drawing.Point(18, 66)
        Me.Show_Upflux.Name = "Show_Upflux"
        Me.Show_Upflux.Size = New System.Drawing.Size(150, 17)
        Me.Show_Upflux.TabIndex = 2
        Me.Show_Upflux.Text = "Show uplight luminous flux"
        Me.Show_Upflux.UseVisualStyleBackColor = True
        '
        'Show_DownFlux
        '
        Me.Show_DownFlux.AutoSize = True
        Me.Show_DownFlux.Checked = True
        Me.Show_DownFlux.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Show_DownFlux.Location = New System.Drawing.Point(18, 43)
        Me.Show_DownFlux.Name = "Show_DownFlux"
        Me.Show_DownFlux.Size = New System.Drawing.Size(164, 17)
        Me.Show_DownFlux.TabIndex = 1
        Me.Show_DownFlux.Text = "Show downlight luminous flux"
        Me.Show_DownFlux.UseVisualStyleBackColor = True
        '
        'Show_TotalLumens
        '
        Me.Show_TotalLumens.AutoSize = True
        Me.Show_TotalLumens.Checked = True
        Me.Show_TotalLumens.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Show_TotalLumens.Location = New System.Drawing.Point(18, 20)
        Me.Show_TotalLumens.Name = "Show_TotalLumens"
        Me.Show_TotalLumens.Size = New System.Drawing.Size(139, 17)
        Me.Show_TotalLumens.TabIndex = 0
        Me.Show_TotalLumens.Text = "Show total luminous flux"
        Me.Show_TotalLumens.UseVisualStyleBackColor = True
        '
        'Comparation_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Comparation_CTRL"
        Me.Size = New System.Drawing.Size(493, 424)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Show_MaxMin As System.Windows.Forms.CheckBox
    Friend WithEvents Show_Minimum As System.Windows.Forms.CheckBox
    Friend WithEvents Show_Maximum As System.Windows.Forms.CheckBox
    Friend WithEvents Show_STDEVPercent As System.Windows.Forms.CheckBox
    Friend WithEvents Show_STDEV As System.Windows.Forms.CheckBox
    Friend WithEvents Show_Average As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Show_ZonalLumens As System.Windows.Forms.CheckBox
    Friend WithEvents Show_CBCP As System.Windows.Forms.CheckBox
    Friend WithEvents Show_MBCP As System.Windows.Forms.CheckBox
    Friend WithEvents Show_Upflux As System.Windows.Forms.CheckBox
    Friend WithEvents Show_DownFlux As System.Windows.Forms.CheckBox
    Friend WithEvents Show_TotalLumens As System.Windows.Forms.CheckBox

End Class
