<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Comparation_FORM
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.Comparation_DGV = New System.Windows.Forms.DataGridView()
        Me.Comparation_btn_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToClipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToCSVFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToTXTFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.Controls.Add(Me.Comparation_DGV)
    End Sub
    Public WithEvents Comparation_DGV As System.Windows.Forms.DataGridView
    Public WithEvents Comparation_btn_Refresh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ExportToClipboard As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ExportToCSVFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ExportToTXTFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Properties As System.Windows.Forms.ToolStripMenuItem
End Class
