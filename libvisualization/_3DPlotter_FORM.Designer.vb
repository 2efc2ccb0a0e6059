Imports OpenTK
Imports OpenTK.Graphics.OpenGL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class _3DPlotter_FORM
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.nud_fov = New System.Windows.Forms.NumericUpDown()
        Me.nud_CameraY_Pos = New System.Windows.Forms.NumericUpDown()
        Me.nud_CameraX_Pos = New System.Windows.Forms.NumericUpDown()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmi_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Export = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ExportDiagram = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Close = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_View = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_CameraPos = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_TopCam = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_BottomCam = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_FrontCam = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_RightCam = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_BackCam = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_LeftCam = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Repres = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ViewSurface = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ViewGrid = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ViewFrame = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_ViewDots = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.maximazePanel = New System.Windows.Forms.Panel()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.lbl_Filename = New System.Windows.Forms.Label()
        Me.pnl_Camera = New System.Windows.Forms.Panel()
        Me.grp_CameraMove = New System.Windows.Forms.GroupBox()
        Me.btn_CameraDownRight = New System.Windows.Forms.Button()
        Me.btn_CameraDown = New System.Windows.Forms.Button()
        Me.btn_CameraDownLeft = New System.Windows.Forms.Button()
        Me.btn_CameraRight = New System.Windows.Forms.Button()
        Me.btn_CameraLeft = New System.Windows.Forms.Button()
        Me.btn_CameraReset = New System.Windows.Forms.Button()
        Me.btn_CameraUpLeft = New System.Windows.Forms.Button()
        Me.btn_CameraUpRight = New System.Windows.Forms.Button()
        Me.btn_CameraUp = New System.Windows.Forms.Button()
        Me.pnl_Zoom = New System.Windows.Forms.Panel()
        Me.grp_Zoom = New System.Windows.Forms.GroupBox()
        Me.btn_ZoomOut = New System.Windows.Forms.Button()
        Me.btn_ZoomIn = New System.Windows.Forms.Button()
        Me.pnl_GlControl = New System.Windows.Forms.Panel()
        Me.GlControl1 = New OpenTK.GLControl()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grp_CameraPos = New System.Windows.Forms.GroupBox()
        Me.btn_BackView = New System.Windows.Forms.Button()
        Me.btn_FrontView = New System.Windows.Forms.Button()
        Me.btn_RightView = New System.Windows.Forms.Button()
        Me.btn_LeftView = New System.Windows.Forms.Button()
        Me.btn_BottomView = New System.Windows.Forms.Button()
        Me.btn_TopView = New System.Windows.Forms.Button()
        Me.ShowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PositionOfMBCPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PositionOfCBCPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_fov, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_CameraY_Pos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_CameraX_Pos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlCaption.SuspendLayout()
        Me.pnl_Camera.SuspendLayout()
        Me.grp_CameraMove.SuspendLayout()
        Me.pnl_Zoom.SuspendLayout()
        Me.grp_Zoom.SuspendLayout()
        Me.pnl_GlControl.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grp_CameraPos.SuspendLayout()
        Me.SuspendLayout()
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NumericUpDown1.Location = New System.Drawing.Point(352, 63)
        Me.NumericUpDown1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDown1.TabIndex = 1
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NumericUpDown2.Location = New System.Drawing.Point(352, 86)
        Me.NumericUpDown2.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(90, 20)
        Me.NumericUpDown2.TabIndex = 2
        '
        'nud_fov
        '
        Me.nud_fov.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nud_fov.Location = New System.Drawing.Point(352, 109)
        Me.nud_fov.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.nud_fov.Name = "nud_fov"
        Me.nud_fov.Size = New System.Drawing.Size(90, 20)
        Me.nud_fov.TabIndex = 3
        '
        'nud_CameraY_Pos
        '
        Me.nud_CameraY_Pos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nud_CameraY_Pos.Location = New System.Drawing.Point(352, 132)
        Me.nud_CameraY_Pos.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.nud_CameraY_Pos.Name = "nud_CameraY_Pos"
        Me.nud_CameraY_Pos.Size = New System.Drawing.Size(90, 20)
        Me.nud_CameraY_Pos.TabIndex = 4
        '
        'nud_CameraX_Pos
        '
        Me.nud_CameraX_Pos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nud_CameraX_Pos.Location = New System.Drawing.Point(352, 154)
        Me.nud_CameraX_Pos.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.nud_CameraX_Pos.Name = "nud_CameraX_Pos"
        Me.nud_CameraX_Pos.Size = New System.Drawing.Size(90, 20)
        Me.nud_CameraX_Pos.TabIndex = 5
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_File, Me.tsmi_View, Me.tsmi_Refresh})
        Me.MenuStrip1.Location = New System.Drawing.Point(1, 36)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(2, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1071, 24)
        Me.MenuStrip1.TabIndex = 37
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmi_File
        '
        Me.tsmi_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Export, Me.tsmi_Close})
        Me.tsmi_File.Name = "tsmi_File"
        Me.tsmi_File.Size = New System.Drawing.Size(40, 20)
        Me.tsmi_File.Text = "FILE"
        '
        'tsmi_Export
        '
        Me.tsmi_Export.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_ExportDiagram})
        Me.tsmi_Export.Name = "tsmi_Export"
        Me.tsmi_Export.Size = New System.Drawing.Size(108, 22)
        Me.tsmi_Export.Text = "Export"
        '
        'tsmi_ExportDiagram
        '
        Me.tsmi_ExportDiagram.Name = "tsmi_ExportDiagram"
        Me.tsmi_ExportDiagram.Size = New System.Drawing.Size(119, 22)
        Me.tsmi_ExportDiagram.Text = "Diagram"
        '
        'tsmi_Close
        '
        Me.tsmi_Close.Name = "tsmi_Close"
        Me.tsmi_Close.Size = New System.Drawing.Size(108, 22)
        Me.tsmi_Close.Text = "Close"
        '
        'tsmi_View
        '
        Me.tsmi_View.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowToolStripMenuItem, Me.tsmi_CameraPos, Me.tsmi_Repres})
        Me.tsmi_View.Name = "tsmi_View"
        Me.tsmi_View.Size = New System.Drawing.Size(46, 20)
        Me.tsmi_View.Text = "VIEW"
        '
        'tsmi_CameraPos
        '
        Me.tsmi_CameraPos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_TopCam, Me.tsmi_BottomCam, Me.tsmi_FrontCam, Me.tsmi_RightCam, Me.tsmi_BackCam, Me.tsmi_LeftCam})
        Me.tsmi_CameraPos.Name = "tsmi_CameraPos"
        Me.tsmi_CameraPos.Size = New System.Drawing.Size(180, 22)
        Me.tsmi_CameraPos.Text = "Camera position"
        '
        'tsmi_TopCam
        '
        Me.tsmi_TopCam.Name = "tsmi_TopCam"
        Me.tsmi_TopCam.Size = New System.Drawing.Size(114, 22)
        Me.tsmi_TopCam.Text = "Top"
        '
        'tsmi_BottomCam
        '
        Me.tsmi_BottomCam.Name = "tsmi_BottomCam"
        Me.tsmi_BottomCam.Size = New System.Drawing.Size(114, 22)
        Me.tsmi_BottomCam.Text = "Bottom"
        '
        'tsmi_FrontCam
        '
        Me.tsmi_FrontCam.Name = "tsmi_FrontCam"
        Me.tsmi_FrontCam.Size = New System.Drawing.Size(114, 22)
        Me.tsmi_FrontCam.Text = "Front"
        '
        'tsmi_RightCam
        '
        Me.tsmi_RightCam.Name = "tsmi_RightCam"
        Me.tsmi_RightCam.Size = New System.Drawing.Size(114, 22)
        Me.tsmi_RightCam.Text = "Right"
        '
        'tsmi_BackCam
        '
        Me.tsmi_BackCam.Name = "tsmi_BackCam"
        Me.tsmi_BackCam.Size = New System.Drawing.Size(114, 22)
        Me.tsmi_BackCam.Text = "Back"
        '
        'tsmi_LeftCam
        '
        Me.tsmi_LeftCam.Name = "tsmi_LeftCam"
        Me.tsmi_LeftCam.Size = New System.Drawing.Size(114, 22)
        Me.tsmi_LeftCam.Text = "Left"
        '
        'tsmi_Repres
        '
        Me.tsmi_Repres.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_ViewSurface, Me.tsmi_ViewGrid, Me.tsmi_ViewFrame, Me.tsmi_ViewDots})
        Me.tsmi_Repres.Name = "tsmi_Repres"
        Me.tsmi_Repres.Size = New System.Drawing.Size(180, 22)
        Me.tsmi_Repres.Text = "Representation"
        '
        'tsmi_ViewSurface
        '
        Me.tsmi_ViewSurface.Name = "tsmi_ViewSurface"
        Me.tsmi_ViewSurface.Size = New System.Drawing.Size(113, 22)
        Me.tsmi_ViewSurface.Text = "Surface"
        '
        'tsmi_ViewGrid
        '
        Me.tsmi_ViewGrid.Name = "tsmi_ViewGrid"
        Me.tsmi_ViewGrid.Size = New System.Drawing.Size(113, 22)
        Me.tsmi_ViewGrid.Text = "Grid"
        '
        'tsmi_ViewFrame
        '
        Me.tsmi_ViewFrame.Name = "tsmi_ViewFrame"
        Me.tsmi_ViewFrame.Size = New System.Drawing.Size(113, 22)
        Me.tsmi_ViewFrame.Text = "Frame"
        '
        'tsmi_ViewDots
        '
        Me.tsmi_ViewDots.Name = "tsmi_ViewDots"
        Me.tsmi_ViewDots.Size = New System.Drawing.Size(113, 22)
        Me.tsmi_ViewDots.Text = "Dots"
        '
        'tsmi_Refresh
        '
        Me.tsmi_Refresh.Name = "tsmi_Refresh"
        Me.tsmi_Refresh.Size = New System.Drawing.Size(66, 20)
        Me.tsmi_Refresh.Text = "REFRESH"
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.maximazePanel)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(1073, 33)
        Me.pnlCaption.TabIndex = 36
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(933, 0)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(40, 33)
        Me.minimizePanel.TabIndex = 9
        '
        'maximazePanel
        '
        Me.maximazePanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.maximazePanel.Location = New System.Drawing.Point(978, 0)
        Me.maximazePanel.Name = "maximazePanel"
        Me.maximazePanel.Size = New System.Drawing.Size(40, 33)
        Me.maximazePanel.TabIndex = 8
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(1024, -1)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(40, 33)
        Me.closePanel.TabIndex = 7
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(11, 7)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(111, 17)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "3D POLAR PLOT"
        '
        'lbl_Filename
        '
        Me.lbl_Filename.AutoSize = True
        Me.lbl_Filename.Location = New System.Drawing.Point(10, 67)
        Me.lbl_Filename.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_Filename.Name = "lbl_Filename"
        Me.lbl_Filename.Size = New System.Drawing.Size(145, 13)
        Me.lbl_Filename.TabIndex = 38
        Me.lbl_Filename.Text = "Filename: uadiufhashfiuas.ies"
        '
        'pnl_Camera
        '
        Me.pnl_Camera.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_Camera.Controls.Add(Me.grp_CameraMove)
        Me.pnl_Camera.Location = New System.Drawing.Point(899, 73)
        Me.pnl_Camera.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.pnl_Camera.Name = "pnl_Camera"
        Me.pnl_Camera.Size = New System.Drawing.Size(171, 150)
        Me.pnl_Camera.TabIndex = 42
        '
        'grp_CameraMove
        '
        Me.grp_CameraMove.Controls.Add(Me.btn_CameraDownRight)
        Me.grp_CameraMove.Controls.Add(Me.btn_CameraDown)
        Me.grp_CameraMove.Controls.Add(Me.btn_CameraDownLeft)
        Me.grp_CameraMove.Controls.Add(Me.btn_CameraRight)
        Me.grp_CameraMove.Controls.Add(Me.btn_CameraLeft)
        Me.grp_CameraMove.Controls.Add(Me.btn_CameraReset)
        Me.grp_CameraMove.Controls.Add(Me.btn_CameraUpLeft)
        Me.grp_CameraMove.Controls.Add(Me.btn_CameraUpRight)
        Me.grp_CameraMove.Controls.Add(Me.btn_CameraUp)
        Me.grp_CameraMove.Location = New System.Drawing.Point(9, 6)
        Me.grp_CameraMove.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grp_CameraMove.Name = "grp_CameraMove"
        Me.grp_CameraMove.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grp_CameraMove.Size = New System.Drawing.Size(152, 139)
        Me.grp_CameraMove.TabIndex = 0
        Me.grp_CameraMove.TabStop = False
        Me.grp_CameraMove.Text = "GroupBox1"
        '
        'btn_CameraDownRight
        '
        Me.btn_CameraDownRight.Location = New System.Drawing.Point(98, 97)
        Me.btn_CameraDownRight.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_CameraDownRight.Name = "btn_CameraDownRight"
        Me.btn_CameraDownRight.Size = New System.Drawing.Size(33, 32)
        Me.btn_CameraDownRight.TabIndex = 8
        Me.btn_CameraDownRight.Text = "1"
        Me.btn_CameraDownRight.UseVisualStyleBackColor = True
        '
        'btn_CameraDown
        '
        Me.btn_CameraDown.Location = New System.Drawing.Point(60, 97)
        Me.btn_CameraDown.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_CameraDown.Name = "btn_CameraDown"
        Me.btn_CameraDown.Size = New System.Drawing.Size(33, 32)
        Me.btn_CameraDown.TabIndex = 7
        Me.btn_CameraDown.Text = "1"
        Me.btn_CameraDown.UseVisualStyleBackColor = True
        '
        'btn_CameraDownLeft
        '
        Me.btn_CameraDownLeft.Location = New System.Drawing.Point(22, 97)
        Me.btn_CameraDownLeft.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_CameraDownLeft.Name = "btn_CameraDownLeft"
        Me.btn_CameraDownLeft.Size = New System.Drawing.Size(33, 32)
        Me.btn_CameraDownLeft.TabIndex = 6
        Me.btn_CameraDownLeft.Text = "1"
        Me.btn_CameraDownLeft.UseVisualStyleBackColor = True
        '
        'btn_CameraRight
        '
        Me.btn_CameraRight.Location = New System.Drawing.Point(98, 60)
        Me.btn_CameraRight.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_CameraRight.Name = "btn_CameraRight"
        Me.btn_CameraRight.Size = New System.Drawing.Size(33, 32)
        Me.btn_CameraRight.TabIndex = 5
        Me.btn_CameraRight.Text = "1"
        Me.btn_CameraRight.UseVisualStyleBackColor = True
        '
        'btn_CameraLeft
        '
        Me.btn_CameraLeft.Location = New System.Drawing.Point(22, 60)
        Me.btn_CameraLeft.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_CameraLeft.Name = "btn_CameraLeft"
        Me.btn_CameraLeft.Size = New System.Drawing.Size(33, 32)
        Me.btn_CameraLeft.TabIndex = 4
        Me.btn_CameraLeft.Text = "1"
        Me.btn_CameraLeft.UseVisualStyleBackColor = True
        '
        'btn_CameraReset
        '
        Me.btn_CameraReset.Location = New System.Drawing.Point(60, 60)
        Me.btn_CameraReset.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_CameraReset.Name = "btn_CameraReset"
        Me.btn_CameraReset.Size = New System.Drawing.Size(33, 32)
        Me.btn_CameraReset.TabIndex = 3
        Me.btn_CameraReset.Text = "1"
        Me.btn_CameraReset.UseVisualStyleBackColor = True
        '
        'btn_CameraUpLeft
        '
        Me.btn_CameraUpLeft.Location = New System.Drawing.Point(22, 24)
        Me.btn_CameraUpLeft.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_CameraUpLeft.Name = "btn_CameraUpLeft"
        Me.btn_CameraUpLeft.Size = New System.Drawing.Size(33, 32)
        Me.btn_CameraUpLeft.TabIndex = 2
        Me.btn_CameraUpLeft.Text = "1"
        Me.btn_CameraUpLeft.UseVisualStyleBackColor = True
        '
        'btn_CameraUpRight
        '
        Me.btn_CameraUpRight.Location = New System.Drawing.Point(98, 24)
        Me.btn_CameraUpRight.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_CameraUpRight.Name = "btn_CameraUpRight"
        Me.btn_CameraUpRight.Size = New System.Drawing.Size(33, 32)
        Me.btn_CameraUpRight.TabIndex = 1
        Me.btn_CameraUpRight.Text = "1"
        Me.btn_CameraUpRight.UseVisualStyleBackColor = True
        '
        'btn_CameraUp
        '
        Me.btn_CameraUp.Location = New System.Drawing.Point(60, 24)
        Me.btn_CameraUp.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_CameraUp.Name = "btn_CameraUp"
        Me.btn_CameraUp.Size = New System.Drawing.Size(33, 32)
        Me.btn_CameraUp.TabIndex = 0
        Me.btn_CameraUp.Text = "1"
        Me.btn_CameraUp.UseVisualStyleBackColor = True
        '
        'pnl_Zoom
        '
        Me.pnl_Zoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_Zoom.Controls.Add(Me.grp_Zoom)
        Me.pnl_Zoom.Location = New System.Drawing.Point(899, 225)
        Me.pnl_Zoom.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.pnl_Zoom.Name = "pnl_Zoom"
        Me.pnl_Zoom.Size = New System.Drawing.Size(171, 85)
        Me.pnl_Zoom.TabIndex = 43
        '
        'grp_Zoom
        '
        Me.grp_Zoom.Controls.Add(Me.btn_ZoomOut)
        Me.grp_Zoom.Controls.Add(Me.btn_ZoomIn)
        Me.grp_Zoom.Location = New System.Drawing.Point(9, 7)
        Me.grp_Zoom.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grp_Zoom.Name = "grp_Zoom"
        Me.grp_Zoom.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grp_Zoom.Size = New System.Drawing.Size(152, 73)
        Me.grp_Zoom.TabIndex = 11
        Me.grp_Zoom.TabStop = False
        Me.grp_Zoom.Text = "GroupBox1"
        '
        'btn_ZoomOut
        '
        Me.btn_ZoomOut.Location = New System.Drawing.Point(78, 22)
        Me.btn_ZoomOut.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_ZoomOut.Name = "btn_ZoomOut"
        Me.btn_ZoomOut.Size = New System.Drawing.Size(63, 32)
        Me.btn_ZoomOut.TabIndex = 10
        Me.btn_ZoomOut.Text = "Zoom out"
        Me.btn_ZoomOut.UseVisualStyleBackColor = True
        '
        'btn_ZoomIn
        '
        Me.btn_ZoomIn.Location = New System.Drawing.Point(10, 22)
        Me.btn_ZoomIn.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_ZoomIn.Name = "btn_ZoomIn"
        Me.btn_ZoomIn.Size = New System.Drawing.Size(63, 32)
        Me.btn_ZoomIn.TabIndex = 9
        Me.btn_ZoomIn.Text = "1"
        Me.btn_ZoomIn.UseVisualStyleBackColor = True
        '
        'pnl_GlControl
        '
        Me.pnl_GlControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnl_GlControl.Controls.Add(Me.GlControl1)
        Me.pnl_GlControl.Controls.Add(Me.NumericUpDown1)
        Me.pnl_GlControl.Controls.Add(Me.NumericUpDown2)
        Me.pnl_GlControl.Controls.Add(Me.nud_fov)
        Me.pnl_GlControl.Controls.Add(Me.nud_CameraY_Pos)
        Me.pnl_GlControl.Controls.Add(Me.nud_CameraX_Pos)
        Me.pnl_GlControl.Location = New System.Drawing.Point(9, 83)
        Me.pnl_GlControl.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.pnl_GlControl.Name = "pnl_GlControl"
        Me.pnl_GlControl.Size = New System.Drawing.Size(886, 618)
        Me.pnl_GlControl.TabIndex = 45
        '
        'GlControl1
        '
        Me.GlControl1.AutoSize = True
        Me.GlControl1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GlControl1.BackColor = System.Drawing.Color.Black
        Me.GlControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GlControl1.Location = New System.Drawing.Point(0, 0)
        Me.GlControl1.Name = "GlControl1"
        Me.GlControl1.Size = New System.Drawing.Size(886, 618)
        Me.GlControl1.TabIndex = 0
        Me.GlControl1.VSync = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.grp_CameraPos)
        Me.Panel1.Location = New System.Drawing.Point(899, 314)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(171, 292)
        Me.Panel1.TabIndex = 44
        '
        'grp_CameraPos
        '
        Me.grp_CameraPos.Controls.Add(Me.btn_BackView)
        Me.grp_CameraPos.Controls.Add(Me.btn_FrontView)
        Me.grp_CameraPos.Controls.Add(Me.btn_RightView)
        Me.grp_CameraPos.Controls.Add(Me.btn_LeftView)
        Me.grp_CameraPos.Controls.Add(Me.btn_BottomView)
        Me.grp_CameraPos.Controls.Add(Me.btn_TopView)
        Me.grp_CameraPos.Location = New System.Drawing.Point(9, 7)
        Me.grp_CameraPos.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grp_CameraPos.Name = "grp_CameraPos"
        Me.grp_CameraPos.Padding = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.grp_CameraPos.Size = New System.Drawing.Size(152, 255)
        Me.grp_CameraPos.TabIndex = 11
        Me.grp_CameraPos.TabStop = False
        Me.grp_CameraPos.Text = "GroupBox1"
        '
        'btn_BackView
        '
        Me.btn_BackView.Location = New System.Drawing.Point(10, 199)
        Me.btn_BackView.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_BackView.Name = "btn_BackView"
        Me.btn_BackView.Size = New System.Drawing.Size(130, 32)
        Me.btn_BackView.TabIndex = 14
        Me.btn_BackView.Text = "Back"
        Me.btn_BackView.UseVisualStyleBackColor = True
        '
        'btn_FrontView
        '
        Me.btn_FrontView.Location = New System.Drawing.Point(10, 164)
        Me.btn_FrontView.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_FrontView.Name = "btn_FrontView"
        Me.btn_FrontView.Size = New System.Drawing.Size(130, 32)
        Me.btn_FrontView.TabIndex = 13
        Me.btn_FrontView.Text = "Front"
        Me.btn_FrontView.UseVisualStyleBackColor = True
        '
        'btn_RightView
        '
        Me.btn_RightView.Location = New System.Drawing.Point(10, 128)
        Me.btn_RightView.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_RightView.Name = "btn_RightView"
        Me.btn_RightView.Size = New System.Drawing.Size(130, 32)
        Me.btn_RightView.TabIndex = 12
        Me.btn_RightView.Text = "Right"
        Me.btn_RightView.UseVisualStyleBackColor = True
        '
        'btn_LeftView
        '
        Me.btn_LeftView.Location = New System.Drawing.Point(10, 93)
        Me.btn_LeftView.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_LeftView.Name = "btn_LeftView"
        Me.btn_LeftView.Size = New System.Drawing.Size(130, 32)
        Me.btn_LeftView.TabIndex = 11
        Me.btn_LeftView.Text = "Left"
        Me.btn_LeftView.UseVisualStyleBackColor = True
        '
        'btn_BottomView
        '
        Me.btn_BottomView.Location = New System.Drawing.Point(10, 57)
        Me.btn_BottomView.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_BottomView.Name = "btn_BottomView"
        Me.btn_BottomView.Size = New System.Drawing.Size(130, 32)
        Me.btn_BottomView.TabIndex = 10
        Me.btn_BottomView.Text = "Bottom"
        Me.btn_BottomView.UseVisualStyleBackColor = True
        '
        'btn_TopView
        '
        Me.btn_TopView.Location = New System.Drawing.Point(10, 22)
        Me.btn_TopView.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.btn_TopView.Name = "btn_TopView"
        Me.btn_TopView.Size = New System.Drawing.Size(130, 32)
        Me.btn_TopView.TabIndex = 9
        Me.btn_TopView.Text = "Top"
        Me.btn_TopView.UseVisualStyleBackColor = True
        '
        'ShowToolStripMenuItem
        '
        Me.ShowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PositionOfMBCPToolStripMenuItem, Me.PositionOfCBCPToolStripMenuItem})
        Me.ShowToolStripMenuItem.Name = "ShowToolStripMenuItem"
        Me.ShowToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ShowToolStripMenuItem.Text = "Show"
        '
        'PositionOfMBCPToolStripMenuItem
        '
        Me.PositionOfMBCPToolStripMenuItem.Name = "PositionOfMBCPToolStripMenuItem"
        Me.PositionOfMBCPToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PositionOfMBCPToolStripMenuItem.Text = "Position of MBCP"
        '
        'PositionOfCBCPToolStripMenuItem
        '
        Me.PositionOfCBCPToolStripMenuItem.Name = "PositionOfCBCPToolStripMenuItem"
        Me.PositionOfCBCPToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.PositionOfCBCPToolStripMenuItem.Text = "Position of CBCP"
        '
        '_3DPlotter_FORM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1073, 711)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnl_GlControl)
        Me.Controls.Add(Me.pnl_Zoom)
        Me.Controls.Add(Me.pnl_Camera)
        Me.Controls.Add(Me.lbl_Filename)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.pnlCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.Name = "_3DPlotter_FORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "_3DPlotter_FORM"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_fov, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_CameraY_Pos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_CameraX_Pos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.pnl_Camera.ResumeLayout(False)
        Me.grp_CameraMove.ResumeLayout(False)
        Me.pnl_Zoom.ResumeLayout(False)
        Me.grp_Zoom.ResumeLayout(False)
        Me.pnl_GlControl.ResumeLayout(False)
        Me.pnl_GlControl.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.grp_CameraPos.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents NumericUpDown2 As NumericUpDown
    Friend WithEvents nud_fov As NumericUpDown
    Friend WithEvents nud_CameraY_Pos As NumericUpDown
    Friend WithEvents nud_CameraX_Pos As NumericUpDown
    Friend WithEvents MenuStrip1 As MenuStrip
    Public WithEvents tsmi_ExportDiagram As ToolStripMenuItem
    Public WithEvents tsmi_Close As ToolStripMenuItem
    Public WithEvents tsmi_Refresh As ToolStripMenuItem
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Friend WithEvents maximazePanel As Panel
    Friend WithEvents closePanel As Panel
    Public WithEvents lbl_Title As Label
    Public WithEvents lbl_Filename As Label
    Public WithEvents tsmi_File As ToolStripMenuItem
    Public WithEvents tsmi_Export As ToolStripMenuItem
    Public WithEvents tsmi_View As ToolStripMenuItem
    Public WithEvents tsmi_ViewSurface As ToolStripMenuItem
    Public WithEvents tsmi_ViewGrid As ToolStripMenuItem
    Public WithEvents tsmi_ViewDots As ToolStripMenuItem
    Friend WithEvents pnl_Camera As Panel
    Public WithEvents grp_CameraMove As GroupBox
    Friend WithEvents btn_CameraDownRight As Button
    Friend WithEvents btn_CameraDown As Button
    Friend WithEvents btn_CameraDownLeft As Button
    Friend WithEvents btn_CameraRight As Button
    Friend WithEvents btn_CameraLeft As Button
    Friend WithEvents btn_CameraReset As Button
    Friend WithEvents btn_CameraUpLeft As Button
    Friend WithEvents btn_CameraUpRight As Button
    Friend WithEvents btn_CameraUp As Button
    Public WithEvents pnl_Zoom As Panel
    Public WithEvents tsmi_TopCam As ToolStripMenuItem
    Public WithEvents tsmi_BottomCam As ToolStripMenuItem
    Public WithEvents tsmi_FrontCam As ToolStripMenuItem
    Public WithEvents tsmi_RightCam As ToolStripMenuItem
    Public WithEvents tsmi_BackCam As ToolStripMenuItem
    Public WithEvents tsmi_LeftCam As ToolStripMenuItem
    Public WithEvents tsmi_CameraPos As ToolStripMenuItem
    Public WithEvents tsmi_Repres As ToolStripMenuItem
    Public WithEvents btn_ZoomOut As Button
    Public WithEvents btn_ZoomIn As Button
    Friend WithEvents pnl_GlControl As Panel
    Public WithEvents GlControl1 As GLControl
    Public WithEvents grp_Zoom As GroupBox
    Public WithEvents tsmi_ViewFrame As ToolStripMenuItem
    Public WithEvents Panel1 As Panel
    Public WithEvents grp_CameraPos As GroupBox
    Public WithEvents btn_BackView As Button
    Public WithEvents btn_FrontView As Button
    Public WithEvents btn_RightView As Button
    Public WithEvents btn_LeftView As Button
    Public WithEvents btn_BottomView As Button
    Public WithEvents btn_TopView As Button
    Friend WithEvents ShowToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PositionOfMBCPToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PositionOfCBCPToolStripMenuItem As ToolStripMenuItem
End Class
