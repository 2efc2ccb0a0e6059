<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KeywordsManager_CTRL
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
        Me.KeywordsDataTable = New System.Windows.Forms.DataGridView()
        Me.MoveUp_Keyword = New System.Windows.Forms.Button()
        Me.MoveDown_Keyword = New System.Windows.Forms.Button()
        Me.Add_Keyword = New System.Windows.Forms.Button()
        Me.Delete_Keyword = New System.Windows.Forms.Button()
        CType(Me.KeywordsDataTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KeywordsDataTable
        '
        Me.KeywordsDataTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.KeywordsDataTable.Location = New System.Drawing.Point(7, 7)
        Me.KeywordsDataTable.Name = "KeywordsDataTable"
        Me.KeywordsDataTable.Size = New System.Drawing.Size(400, 407)
        Me.KeywordsDataTable.TabIndex = 10
        '
        'MoveUp_Keyword
        '
        Me.MoveUp_Keyword.Location = New System.Drawing.Point(412, 7)
        Me.MoveUp_Keyword.Name = "MoveUp_Keyword"
        Me.MoveUp_Keyword.Size = New System.Drawing.Size(75, 23)
        Me.MoveUp_Keyword.TabIndex = 11
        Me.MoveUp_Keyword.Text = "Move Up"
        Me.MoveUp_Keyword.UseVisualStyleBackColor = True
        '
        'MoveDown_Keyword
        '
        Me.MoveDown_Keyword.Location = New System.Drawing.Point(412, 36)
        Me.MoveDown_Keyword.Name = "MoveDown_Keyword"
        Me.MoveDown_Keyword.Size = New System.Drawing.Size(75, 23)
        Me.MoveDown_Keyword.TabIndex = 12
        Me.MoveDown_Keyword.Text = "Move Down"
        Me.MoveDown_Keyword.UseVisualStyleBackColor = True
        '
        'Add_Keyword
        '
        Me.Add_Keyword.Location = New System.Drawing.Point(412, 65)
        Me.Add_Keyword.Name = "Add_Keyword"
        Me.Add_Keyword.Size = New System.Drawing.Size(75, 23)
        Me.Add_Keyword.TabIndex = 13
        Me.Add_Keyword.Text = "Add"
        Me.Add_Keyword.UseVisualStyleBackColor = True
        '
        'Delete_Keyword
        '
        Me.Delete_Keyword.Location = New System.Drawing.Point(412, 94)
        Me.Delete_Keyword.Name = "Delete_Keyword"
        Me.Delete_Keyword.Size = New System.Drawing.Size(75, 23)
        Me.Delete_Keyword.TabIndex = 14
        Me.Delete_Keyword.Text = "Delete"
        Me.Delete_Keyword.UseVisualStyleBackColor = True
        '
        'KeywordsManager_CTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Delete_Keyword)
        Me.Controls.Add(Me.Add_Keyword)
        Me.Controls.Add(Me.MoveDown_Keyword)
        Me.Controls.Add(Me.MoveUp_Keyword)
        Me.Controls.Add(Me.KeywordsDataTable)
        Me.Name = "KeywordsManager_CTRL"
        Me.Size = New System.Drawing.Size(496, 426)
        CType(Me.KeywordsDataTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KeywordsDataTable As DataGridView
    Friend WithEvents MoveUp_Keyword As Button
    Friend WithEvents MoveDown_Keyword As Button
    Friend WithEvents Add_Keyword As Button
    Friend WithEvents Delete_Keyword As Button
End Class
