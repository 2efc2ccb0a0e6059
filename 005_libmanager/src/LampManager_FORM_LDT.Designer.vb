<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LampManager_FORM_LDT
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.nud_ConversionFactor = New System.Windows.Forms.NumericUpDown()
        Me.cbx_AbsolutePhotometry = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Save_BTN = New System.Windows.Forms.Button()
        Me.InformationLabel = New System.Windows.Forms.Label()
        Me.Controls.Add(Me.nud_ConversionFactor)
        Me.Controls.Add(Me.cbx_AbsolutePhotometry)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Save_BTN)
        Me.Controls.Add(Me.InformationLabel)
    End Sub
    Public WithEvents nud_ConversionFactor As System.Windows.Forms.NumericUpDown
    Public WithEvents cbx_AbsolutePhotometry As System.Windows.Forms.CheckBox
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents Save_BTN As System.Windows.Forms.Button
    Public WithEvents InformationLabel As System.Windows.Forms.Label
End Class
