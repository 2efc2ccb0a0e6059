<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SymmetrizationERROR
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
        Me.SymmetrizationERRORTable = New System.Windows.Forms.DataGridView()
        CType(Me.SymmetrizationERRORTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SymmetrizationERRORTable
        '
        Me.SymmetrizationERRORTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SymmetrizationERRORTable.Location = New System.Drawing.Point(12, 12)
        Me.SymmetrizationERRORTable.Name = "SymmetrizationERRORTable"
        Me.SymmetrizationERRORTable.Size = New System.Drawing.Size(1111, 629)
        Me.SymmetrizationERRORTable.TabIndex = 0
        '
        'SymmetrizationERROR
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1135, 653)
        Me.Controls.Add(Me.SymmetrizationERRORTable)
        Me.Name = "SymmetrizationERROR"
        Me.Text = "SymmetrizationERROR"
        CType(Me.SymmetrizationERRORTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SymmetrizationERRORTable As System.Windows.Forms.DataGridView
End Class
