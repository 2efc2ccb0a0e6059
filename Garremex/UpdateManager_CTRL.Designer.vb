<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpdateManager_CTRL
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.lbl_last_update_check_date = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_Interval = New System.Windows.Forms.Label()
        Me.select_update_check_interval = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'lbl_last_update_check_date
        '
        Me.lbl_last_update_check_date.AutoSize = True
        Me.lbl_last_update_check_date.Location = New System.Drawing.Point(288, 60)
        Me.lbl_last_update_check_date.Name = "lbl_last_update_check_date"
        Me.lbl_last_update_check_date.Size = New System.Drawing.Size(102, 20)
        Me.lbl_last_update_check_date.TabIndex = 31
        Me.lbl_last_update_check_date.Text = "July 10, 2021"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(219, 20)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Last date of update checking:"
        '
        'lbl_Interval
        '
        Me.lbl_Interval.AutoSize = True
        Me.lbl_Interval.Location = New System.Drawing.Point(15, 13)
        Me.lbl_Interval.Name = "lbl_Interval"
        Me.lbl_Interval.Size = New System.Drawing.Size(245, 20)
        Me.lbl_Interval.TabIndex = 29
        Me.lbl_Interval.Text = "Automatic update search interval:"
        '
        'select_update_check_interval
        '
        Me.select_update_check_interval.FormattingEnabled = True
        Me.select_update_check_interval.Items.AddRange(New Object() {"never", "every start", "every day", "every 5 days", "every 10 days", "every 15 days", "every 30 days"})
        Me.select_update_check_interval.Location = New System.Drawing.Point(292, 10)
        Me.select_update_check_interval.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.select_update_check_interval.Name = "select_update_check_interval"
        Me.select_update_check_interval.Size = New System.Drawing.Size(156, 28)
        Me.select_update_check_interval.TabIndex = 28
        '
        'UpdateManager_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_last_update_check_date)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Interval)
        Me.Controls.Add(Me.select_update_check_interval)
        Me.Name = "UpdateManager_CTRL"
        Me.Size = New System.Drawing.Size(749, 416)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents select_update_check_interval As ComboBox
    Friend WithEvents lbl_Interval As Label
    Friend WithEvents lbl_last_update_check_date As Label
    Friend WithEvents Label1 As Label
End Class
