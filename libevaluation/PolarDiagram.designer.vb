<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PolarDiagram
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.pbx_PolarDiagram = New System.Windows.Forms.PictureBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmi_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Export = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Close = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_View = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_UnitCd = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_UnitCdKlm = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmi_Properties = New System.Windows.Forms.ToolStripMenuItem()
        Me.tb_TrackH = New System.Windows.Forms.TrackBar()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.pnl_MinimazeWindow = New System.Windows.Forms.Panel()
        Me.pnl_MaximazeWindow = New System.Windows.Forms.Panel()
        Me.pnl_CloseWindow = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.cbx_FileSelector = New System.Windows.Forms.ComboBox()
        Me.lbl_FileSelector = New System.Windows.Forms.Label()
        Me.cbx_DiagramLeftSide = New System.Windows.Forms.ComboBox()
        Me.cbx_DiagramRightSide = New System.Windows.Forms.ComboBox()
        Me.cbx_ShowUserDefinedHalfPlanes = New System.Windows.Forms.CheckBox()
        Me.grp_Properties = New System.Windows.Forms.GroupBox()
        Me.lbl_DiagramLeftSide = New System.Windows.Forms.Label()
        Me.lbl_DiagramRightSide = New System.Windows.Forms.Label()
        Me.grp_Zoom = New System.Windows.Forms.GroupBox()
        Me.nud_Magnification = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Magnification = New System.Windows.Forms.Label()
        CType(Me.pbx_PolarDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.tb_TrackH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCaption.SuspendLayout()
        Me.grp_Properties.SuspendLayout()
        Me.grp_Zoom.SuspendLayout()
        CType(Me.nud_Magnification, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbx_PolarDiagram
        '
        Me.pbx_PolarDiagram.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbx_PolarDiagram.BackColor = System.Drawing.Color.White
        Me.pbx_PolarDiagram.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbx_PolarDiagram.Location = New System.Drawing.Point(15, 148)
        Me.pbx_PolarDiagram.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pbx_PolarDiagram.Name = "pbx_PolarDiagram"
        Me.pbx_PolarDiagram.Padding = New System.Windows.Forms.Padding(15, 15, 15, 15)
        Me.pbx_PolarDiagram.Size = New System.Drawing.Size(795, 659)
        Me.pbx_PolarDiagram.TabIndex = 0
        Me.pbx_PolarDiagram.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripMargin = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_File, Me.tsmi_View})
        Me.MenuStrip1.Location = New System.Drawing.Point(1, 54)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1200, 38)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmi_File
        '
        Me.tsmi_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Export, Me.tsmi_Close})
        Me.tsmi_File.Name = "tsmi_File"
        Me.tsmi_File.Size = New System.Drawing.Size(59, 34)
        Me.tsmi_File.Text = "FILE"
        '
        'tsmi_Export
        '
        Me.tsmi_Export.Name = "tsmi_Export"
        Me.tsmi_Export.Size = New System.Drawing.Size(238, 34)
        Me.tsmi_Export.Text = "Export Diagram"
        '
        'tsmi_Close
        '
        Me.tsmi_Close.Name = "tsmi_Close"
        Me.tsmi_Close.Size = New System.Drawing.Size(238, 34)
        Me.tsmi_Close.Text = "Close"
        '
        'tsmi_View
        '
        Me.tsmi_View.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_UnitCd, Me.tsmi_UnitCdKlm, Me.ToolStripSeparator2, Me.tsmi_Properties})
        Me.tsmi_View.Name = "tsmi_View"
        Me.tsmi_View.Size = New System.Drawing.Size(70, 34)
        Me.tsmi_View.Text = "VIEW"
        '
        'tsmi_UnitCd
        '
        Me.tsmi_UnitCd.Checked = True
        Me.tsmi_UnitCd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmi_UnitCd.Name = "tsmi_UnitCd"
        Me.tsmi_UnitCd.Size = New System.Drawing.Size(270, 34)
        Me.tsmi_UnitCd.Text = "Values in cd"
        '
        'tsmi_UnitCdKlm
        '
        Me.tsmi_UnitCdKlm.Name = "tsmi_UnitCdKlm"
        Me.tsmi_UnitCdKlm.Size = New System.Drawing.Size(270, 34)
        Me.tsmi_UnitCdKlm.Text = "Values in cd/klm"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(267, 6)
        '
        'tsmi_Properties
        '
        Me.tsmi_Properties.Name = "tsmi_Properties"
        Me.tsmi_Properties.Size = New System.Drawing.Size(270, 34)
        Me.tsmi_Properties.Text = "Properties"
        '
        'tb_TrackH
        '
        Me.tb_TrackH.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tb_TrackH.Location = New System.Drawing.Point(18, 817)
        Me.tb_TrackH.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.tb_TrackH.Name = "tb_TrackH"
        Me.tb_TrackH.Size = New System.Drawing.Size(792, 69)
        Me.tb_TrackH.TabIndex = 19
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.pnl_MinimazeWindow)
        Me.pnlCaption.Controls.Add(Me.pnl_MaximazeWindow)
        Me.pnlCaption.Controls.Add(Me.pnl_CloseWindow)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1201, 51)
        Me.pnlCaption.TabIndex = 20
        '
        'pnl_MinimazeWindow
        '
        Me.pnl_MinimazeWindow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_MinimazeWindow.Location = New System.Drawing.Point(985, 0)
        Me.pnl_MinimazeWindow.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnl_MinimazeWindow.Name = "pnl_MinimazeWindow"
        Me.pnl_MinimazeWindow.Size = New System.Drawing.Size(60, 51)
        Me.pnl_MinimazeWindow.TabIndex = 9
        '
        'pnl_MaximazeWindow
        '
        Me.pnl_MaximazeWindow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_MaximazeWindow.Location = New System.Drawing.Point(1054, 0)
        Me.pnl_MaximazeWindow.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnl_MaximazeWindow.Name = "pnl_MaximazeWindow"
        Me.pnl_MaximazeWindow.Size = New System.Drawing.Size(60, 51)
        Me.pnl_MaximazeWindow.TabIndex = 8
        '
        'pnl_CloseWindow
        '
        Me.pnl_CloseWindow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_CloseWindow.Location = New System.Drawing.Point(1121, 0)
        Me.pnl_CloseWindow.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.pnl_CloseWindow.Name = "pnl_CloseWindow"
        Me.pnl_CloseWindow.Size = New System.Drawing.Size(60, 51)
        Me.pnl_CloseWindow.TabIndex = 7
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(16, 11)
        Me.lbl_Title.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(179, 28)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "POLAR DIAGRAM"
        '
        'cbx_FileSelector
        '
        Me.cbx_FileSelector.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbx_FileSelector.FormattingEnabled = True
        Me.cbx_FileSelector.Location = New System.Drawing.Point(128, 108)
        Me.cbx_FileSelector.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbx_FileSelector.Name = "cbx_FileSelector"
        Me.cbx_FileSelector.Size = New System.Drawing.Size(1058, 28)
        Me.cbx_FileSelector.TabIndex = 48
        '
        'lbl_FileSelector
        '
        Me.lbl_FileSelector.AutoSize = True
        Me.lbl_FileSelector.Location = New System.Drawing.Point(14, 111)
        Me.lbl_FileSelector.Name = "lbl_FileSelector"
        Me.lbl_FileSelector.Size = New System.Drawing.Size(108, 20)
        Me.lbl_FileSelector.TabIndex = 47
        Me.lbl_FileSelector.Text = "lblFileSelector"
        '
        'cbx_DiagramLeftSide
        '
        Me.cbx_DiagramLeftSide.FormattingEnabled = True
        Me.cbx_DiagramLeftSide.Location = New System.Drawing.Point(186, 77)
        Me.cbx_DiagramLeftSide.Name = "cbx_DiagramLeftSide"
        Me.cbx_DiagramLeftSide.Size = New System.Drawing.Size(162, 28)
        Me.cbx_DiagramLeftSide.TabIndex = 49
        '
        'cbx_DiagramRightSide
        '
        Me.cbx_DiagramRightSide.FormattingEnabled = True
        Me.cbx_DiagramRightSide.Location = New System.Drawing.Point(186, 116)
        Me.cbx_DiagramRightSide.Name = "cbx_DiagramRightSide"
        Me.cbx_DiagramRightSide.Size = New System.Drawing.Size(162, 28)
        Me.cbx_DiagramRightSide.TabIndex = 50
        '
        'cbx_ShowUserDefinedHalfPlanes
        '
        Me.cbx_ShowUserDefinedHalfPlanes.AutoSize = True
        Me.cbx_ShowUserDefinedHalfPlanes.Location = New System.Drawing.Point(21, 36)
        Me.cbx_ShowUserDefinedHalfPlanes.Name = "cbx_ShowUserDefinedHalfPlanes"
        Me.cbx_ShowUserDefinedHalfPlanes.Size = New System.Drawing.Size(234, 24)
        Me.cbx_ShowUserDefinedHalfPlanes.TabIndex = 51
        Me.cbx_ShowUserDefinedHalfPlanes.Text = "Show user-defined C planes"
        Me.cbx_ShowUserDefinedHalfPlanes.UseVisualStyleBackColor = True
        '
        'grp_Properties
        '
        Me.grp_Properties.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Properties.Controls.Add(Me.lbl_DiagramRightSide)
        Me.grp_Properties.Controls.Add(Me.lbl_DiagramLeftSide)
        Me.grp_Properties.Controls.Add(Me.cbx_DiagramRightSide)
        Me.grp_Properties.Controls.Add(Me.cbx_ShowUserDefinedHalfPlanes)
        Me.grp_Properties.Controls.Add(Me.cbx_DiagramLeftSide)
        Me.grp_Properties.Location = New System.Drawing.Point(818, 148)
        Me.grp_Properties.Name = "grp_Properties"
        Me.grp_Properties.Size = New System.Drawing.Size(370, 162)
        Me.grp_Properties.TabIndex = 52
        Me.grp_Properties.TabStop = False
        Me.grp_Properties.Text = "Properties"
        '
        'lbl_DiagramLeftSide
        '
        Me.lbl_DiagramLeftSide.AutoSize = True
        Me.lbl_DiagramLeftSide.Location = New System.Drawing.Point(32, 80)
        Me.lbl_DiagramLeftSide.Name = "lbl_DiagramLeftSide"
        Me.lbl_DiagramLeftSide.Size = New System.Drawing.Size(128, 20)
        Me.lbl_DiagramLeftSide.TabIndex = 52
        Me.lbl_DiagramLeftSide.Text = "Diagram left side"
        '
        'lbl_DiagramRightSide
        '
        Me.lbl_DiagramRightSide.AutoSize = True
        Me.lbl_DiagramRightSide.Location = New System.Drawing.Point(32, 119)
        Me.lbl_DiagramRightSide.Name = "lbl_DiagramRightSide"
        Me.lbl_DiagramRightSide.Size = New System.Drawing.Size(137, 20)
        Me.lbl_DiagramRightSide.TabIndex = 53
        Me.lbl_DiagramRightSide.Text = "Diagram right side"
        '
        'grp_Zoom
        '
        Me.grp_Zoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Zoom.Controls.Add(Me.lbl_Magnification)
        Me.grp_Zoom.Controls.Add(Me.nud_Magnification)
        Me.grp_Zoom.Location = New System.Drawing.Point(817, 316)
        Me.grp_Zoom.Name = "grp_Zoom"
        Me.grp_Zoom.Size = New System.Drawing.Size(371, 86)
        Me.grp_Zoom.TabIndex = 53
        Me.grp_Zoom.TabStop = False
        Me.grp_Zoom.Text = "Zoom"
        '
        'nud_Magnification
        '
        Me.nud_Magnification.DecimalPlaces = 3
        Me.nud_Magnification.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.nud_Magnification.Location = New System.Drawing.Point(187, 38)
        Me.nud_Magnification.Minimum = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.nud_Magnification.Name = "nud_Magnification"
        Me.nud_Magnification.Size = New System.Drawing.Size(162, 26)
        Me.nud_Magnification.TabIndex = 0
        Me.nud_Magnification.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lbl_Magnification
        '
        Me.lbl_Magnification.AutoSize = True
        Me.lbl_Magnification.Location = New System.Drawing.Point(33, 40)
        Me.lbl_Magnification.Name = "lbl_Magnification"
        Me.lbl_Magnification.Size = New System.Drawing.Size(103, 20)
        Me.lbl_Magnification.TabIndex = 54
        Me.lbl_Magnification.Text = "Magnification"
        '
        'PolarDiagram
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 900)
        Me.Controls.Add(Me.grp_Zoom)
        Me.Controls.Add(Me.grp_Properties)
        Me.Controls.Add(Me.cbx_FileSelector)
        Me.Controls.Add(Me.lbl_FileSelector)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.tb_TrackH)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.pbx_PolarDiagram)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "PolarDiagram"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Polar Diagram"
        CType(Me.pbx_PolarDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.tb_TrackH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.grp_Properties.ResumeLayout(False)
        Me.grp_Properties.PerformLayout()
        Me.grp_Zoom.ResumeLayout(False)
        Me.grp_Zoom.PerformLayout()
        CType(Me.nud_Magnification, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Public WithEvents pbx_PolarDiagram As PictureBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Public WithEvents tsmi_UnitCd As ToolStripMenuItem
    Public WithEvents tsmi_UnitCdKlm As ToolStripMenuItem
    Public WithEvents tsmi_Export As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Public WithEvents tsmi_Properties As ToolStripMenuItem
    Public WithEvents tb_TrackH As TrackBar
    Public WithEvents tsmi_File As ToolStripMenuItem
    Public WithEvents tsmi_Close As ToolStripMenuItem
    Public WithEvents tsmi_View As ToolStripMenuItem
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents pnl_MinimazeWindow As Panel
    Friend WithEvents pnl_MaximazeWindow As Panel
    Public WithEvents lbl_Title As Label
    Public WithEvents pnl_CloseWindow As Panel
    Public WithEvents cbx_FileSelector As ComboBox
    Public WithEvents lbl_FileSelector As Label
    Public WithEvents cbx_DiagramLeftSide As ComboBox
    Public WithEvents cbx_DiagramRightSide As ComboBox
    Public WithEvents cbx_ShowUserDefinedHalfPlanes As CheckBox
    Public WithEvents grp_Properties As GroupBox
    Public WithEvents lbl_DiagramRightSide As Label
    Public WithEvents lbl_DiagramLeftSide As Label
    Public WithEvents lbl_Magnification As Label
    Public WithEvents grp_Zoom As GroupBox
    Public WithEvents nud_Magnification As NumericUpDown
End Class
