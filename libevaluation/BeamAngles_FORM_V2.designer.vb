<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class BeamAngles_FORM_V2
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lbl_CentroidAzimuthTitle = New System.Windows.Forms.Label()
        Me.lbl_BeamEllipseShortAxisValue = New System.Windows.Forms.Label()
        Me.lbl_BeamAxisLengthDifferenceValue = New System.Windows.Forms.Label()
        Me.lbl_BeamEllipseLongAxisTitle = New System.Windows.Forms.Label()
        Me.lbl_DeclaredBeamAngleValue = New System.Windows.Forms.Label()
        Me.lbl_CentroidElevationTitle = New System.Windows.Forms.Label()
        Me.lbl_BeamLumenValue = New System.Windows.Forms.Label()
        Me.lbl_DeclaredBeamAngleTitle = New System.Windows.Forms.Label()
        Me.lbl_CentroidAzimuthValue = New System.Windows.Forms.Label()
        Me.lbl_BeamEllipseLongAxisValue = New System.Windows.Forms.Label()
        Me.lbl_CentroidElevationValue = New System.Windows.Forms.Label()
        Me.lbl_BeamLumenTitle = New System.Windows.Forms.Label()
        Me.lbl_CentreBeamIntensityValue = New System.Windows.Forms.Label()
        Me.lbl_BeamAxisLengthDifferenceTitle = New System.Windows.Forms.Label()
        Me.grp_BeamTitle = New System.Windows.Forms.GroupBox()
        Me.lbl_BeamEllipseShortAxisTitle = New System.Windows.Forms.Label()
        Me.lbl_CentreBeamIntensityTitle = New System.Windows.Forms.Label()
        Me.grp_FieldTitle = New System.Windows.Forms.GroupBox()
        Me.lbl_FieldEllipseShortAxisTitle = New System.Windows.Forms.Label()
        Me.lbl_FieldEllipseLongAxisTitle = New System.Windows.Forms.Label()
        Me.lbl_DeclaredFieldAngleTitle = New System.Windows.Forms.Label()
        Me.lbl_FieldAxisLengthDifferenceTitle = New System.Windows.Forms.Label()
        Me.lbl_FieldLumenTitle = New System.Windows.Forms.Label()
        Me.lbl_FieldLumenValue = New System.Windows.Forms.Label()
        Me.lbl_FieldEllipseLongAxisValue = New System.Windows.Forms.Label()
        Me.lbl_DeclaredFieldAngleValue = New System.Windows.Forms.Label()
        Me.lbl_FieldEllipseShortAxisValue = New System.Windows.Forms.Label()
        Me.lbl_FieldAxisLengthDifferenceValue = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmi_File = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Close = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmi_Refresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_FileName = New System.Windows.Forms.Label()
        Me.pnlCaption = New System.Windows.Forms.Panel()
        Me.minimizePanel = New System.Windows.Forms.Panel()
        Me.lbl_Title = New System.Windows.Forms.Label()
        Me.closePanel = New System.Windows.Forms.Panel()
        Me.grp_BeamTitle.SuspendLayout()
        Me.grp_FieldTitle.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlCaption.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_CentroidAzimuthTitle
        '
        Me.lbl_CentroidAzimuthTitle.AutoSize = True
        Me.lbl_CentroidAzimuthTitle.Location = New System.Drawing.Point(10, 95)
        Me.lbl_CentroidAzimuthTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_CentroidAzimuthTitle.Name = "lbl_CentroidAzimuthTitle"
        Me.lbl_CentroidAzimuthTitle.Size = New System.Drawing.Size(94, 13)
        Me.lbl_CentroidAzimuthTitle.TabIndex = 0
        Me.lbl_CentroidAzimuthTitle.Text = "Centroid azimuth ="
        '
        'lbl_BeamEllipseShortAxisValue
        '
        Me.lbl_BeamEllipseShortAxisValue.AutoSize = True
        Me.lbl_BeamEllipseShortAxisValue.Location = New System.Drawing.Point(142, 54)
        Me.lbl_BeamEllipseShortAxisValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_BeamEllipseShortAxisValue.Name = "lbl_BeamEllipseShortAxisValue"
        Me.lbl_BeamEllipseShortAxisValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_BeamEllipseShortAxisValue.TabIndex = 1
        Me.lbl_BeamEllipseShortAxisValue.Text = "Calculation progress..."
        '
        'lbl_BeamAxisLengthDifferenceValue
        '
        Me.lbl_BeamAxisLengthDifferenceValue.AutoSize = True
        Me.lbl_BeamAxisLengthDifferenceValue.Location = New System.Drawing.Point(142, 77)
        Me.lbl_BeamAxisLengthDifferenceValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_BeamAxisLengthDifferenceValue.Name = "lbl_BeamAxisLengthDifferenceValue"
        Me.lbl_BeamAxisLengthDifferenceValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_BeamAxisLengthDifferenceValue.TabIndex = 3
        Me.lbl_BeamAxisLengthDifferenceValue.Text = "Calculation progress..."
        '
        'lbl_BeamEllipseLongAxisTitle
        '
        Me.lbl_BeamEllipseLongAxisTitle.AutoSize = True
        Me.lbl_BeamEllipseLongAxisTitle.Location = New System.Drawing.Point(15, 30)
        Me.lbl_BeamEllipseLongAxisTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_BeamEllipseLongAxisTitle.Name = "lbl_BeamEllipseLongAxisTitle"
        Me.lbl_BeamEllipseLongAxisTitle.Size = New System.Drawing.Size(90, 13)
        Me.lbl_BeamEllipseLongAxisTitle.TabIndex = 2
        Me.lbl_BeamEllipseLongAxisTitle.Text = "Ellipse long axis ="
        '
        'lbl_DeclaredBeamAngleValue
        '
        Me.lbl_DeclaredBeamAngleValue.AutoSize = True
        Me.lbl_DeclaredBeamAngleValue.Location = New System.Drawing.Point(142, 101)
        Me.lbl_DeclaredBeamAngleValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_DeclaredBeamAngleValue.Name = "lbl_DeclaredBeamAngleValue"
        Me.lbl_DeclaredBeamAngleValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_DeclaredBeamAngleValue.TabIndex = 5
        Me.lbl_DeclaredBeamAngleValue.Text = "Calculation progress..."
        '
        'lbl_CentroidElevationTitle
        '
        Me.lbl_CentroidElevationTitle.AutoSize = True
        Me.lbl_CentroidElevationTitle.Location = New System.Drawing.Point(10, 121)
        Me.lbl_CentroidElevationTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_CentroidElevationTitle.Name = "lbl_CentroidElevationTitle"
        Me.lbl_CentroidElevationTitle.Size = New System.Drawing.Size(101, 13)
        Me.lbl_CentroidElevationTitle.TabIndex = 4
        Me.lbl_CentroidElevationTitle.Text = "Centroid elevation ="
        '
        'lbl_BeamLumenValue
        '
        Me.lbl_BeamLumenValue.AutoSize = True
        Me.lbl_BeamLumenValue.Location = New System.Drawing.Point(142, 126)
        Me.lbl_BeamLumenValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_BeamLumenValue.Name = "lbl_BeamLumenValue"
        Me.lbl_BeamLumenValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_BeamLumenValue.TabIndex = 7
        Me.lbl_BeamLumenValue.Text = "Calculation progress..."
        '
        'lbl_DeclaredBeamAngleTitle
        '
        Me.lbl_DeclaredBeamAngleTitle.AutoSize = True
        Me.lbl_DeclaredBeamAngleTitle.Location = New System.Drawing.Point(15, 101)
        Me.lbl_DeclaredBeamAngleTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_DeclaredBeamAngleTitle.Name = "lbl_DeclaredBeamAngleTitle"
        Me.lbl_DeclaredBeamAngleTitle.Size = New System.Drawing.Size(120, 13)
        Me.lbl_DeclaredBeamAngleTitle.TabIndex = 6
        Me.lbl_DeclaredBeamAngleTitle.Text = "Declared beam angle = "
        '
        'lbl_CentroidAzimuthValue
        '
        Me.lbl_CentroidAzimuthValue.AutoSize = True
        Me.lbl_CentroidAzimuthValue.Location = New System.Drawing.Point(136, 95)
        Me.lbl_CentroidAzimuthValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_CentroidAzimuthValue.Name = "lbl_CentroidAzimuthValue"
        Me.lbl_CentroidAzimuthValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_CentroidAzimuthValue.TabIndex = 9
        Me.lbl_CentroidAzimuthValue.Text = "Calculation progress..."
        '
        'lbl_BeamEllipseLongAxisValue
        '
        Me.lbl_BeamEllipseLongAxisValue.AutoSize = True
        Me.lbl_BeamEllipseLongAxisValue.Location = New System.Drawing.Point(142, 30)
        Me.lbl_BeamEllipseLongAxisValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_BeamEllipseLongAxisValue.Name = "lbl_BeamEllipseLongAxisValue"
        Me.lbl_BeamEllipseLongAxisValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_BeamEllipseLongAxisValue.TabIndex = 8
        Me.lbl_BeamEllipseLongAxisValue.Text = "Calculation progress..."
        '
        'lbl_CentroidElevationValue
        '
        Me.lbl_CentroidElevationValue.AutoSize = True
        Me.lbl_CentroidElevationValue.Location = New System.Drawing.Point(136, 121)
        Me.lbl_CentroidElevationValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_CentroidElevationValue.Name = "lbl_CentroidElevationValue"
        Me.lbl_CentroidElevationValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_CentroidElevationValue.TabIndex = 11
        Me.lbl_CentroidElevationValue.Text = "Calculation progress..."
        '
        'lbl_BeamLumenTitle
        '
        Me.lbl_BeamLumenTitle.AutoSize = True
        Me.lbl_BeamLumenTitle.Location = New System.Drawing.Point(15, 126)
        Me.lbl_BeamLumenTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_BeamLumenTitle.Name = "lbl_BeamLumenTitle"
        Me.lbl_BeamLumenTitle.Size = New System.Drawing.Size(77, 13)
        Me.lbl_BeamLumenTitle.TabIndex = 10
        Me.lbl_BeamLumenTitle.Text = "Beam lumen = "
        '
        'lbl_CentreBeamIntensityValue
        '
        Me.lbl_CentreBeamIntensityValue.AutoSize = True
        Me.lbl_CentreBeamIntensityValue.Location = New System.Drawing.Point(136, 145)
        Me.lbl_CentreBeamIntensityValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_CentreBeamIntensityValue.Name = "lbl_CentreBeamIntensityValue"
        Me.lbl_CentreBeamIntensityValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_CentreBeamIntensityValue.TabIndex = 13
        Me.lbl_CentreBeamIntensityValue.Text = "Calculation progress..."
        '
        'lbl_BeamAxisLengthDifferenceTitle
        '
        Me.lbl_BeamAxisLengthDifferenceTitle.AutoSize = True
        Me.lbl_BeamAxisLengthDifferenceTitle.Location = New System.Drawing.Point(15, 77)
        Me.lbl_BeamAxisLengthDifferenceTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_BeamAxisLengthDifferenceTitle.Name = "lbl_BeamAxisLengthDifferenceTitle"
        Me.lbl_BeamAxisLengthDifferenceTitle.Size = New System.Drawing.Size(117, 13)
        Me.lbl_BeamAxisLengthDifferenceTitle.TabIndex = 12
        Me.lbl_BeamAxisLengthDifferenceTitle.Text = "Axis length difference ="
        '
        'grp_BeamTitle
        '
        Me.grp_BeamTitle.Controls.Add(Me.lbl_BeamEllipseShortAxisTitle)
        Me.grp_BeamTitle.Controls.Add(Me.lbl_BeamEllipseLongAxisTitle)
        Me.grp_BeamTitle.Controls.Add(Me.lbl_DeclaredBeamAngleTitle)
        Me.grp_BeamTitle.Controls.Add(Me.lbl_BeamAxisLengthDifferenceTitle)
        Me.grp_BeamTitle.Controls.Add(Me.lbl_BeamLumenTitle)
        Me.grp_BeamTitle.Controls.Add(Me.lbl_BeamLumenValue)
        Me.grp_BeamTitle.Controls.Add(Me.lbl_BeamEllipseLongAxisValue)
        Me.grp_BeamTitle.Controls.Add(Me.lbl_DeclaredBeamAngleValue)
        Me.grp_BeamTitle.Controls.Add(Me.lbl_BeamEllipseShortAxisValue)
        Me.grp_BeamTitle.Controls.Add(Me.lbl_BeamAxisLengthDifferenceValue)
        Me.grp_BeamTitle.Location = New System.Drawing.Point(13, 176)
        Me.grp_BeamTitle.Name = "grp_BeamTitle"
        Me.grp_BeamTitle.Size = New System.Drawing.Size(285, 180)
        Me.grp_BeamTitle.TabIndex = 14
        Me.grp_BeamTitle.TabStop = False
        Me.grp_BeamTitle.Text = "Beam"
        '
        'lbl_BeamEllipseShortAxisTitle
        '
        Me.lbl_BeamEllipseShortAxisTitle.AutoSize = True
        Me.lbl_BeamEllipseShortAxisTitle.Location = New System.Drawing.Point(15, 54)
        Me.lbl_BeamEllipseShortAxisTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_BeamEllipseShortAxisTitle.Name = "lbl_BeamEllipseShortAxisTitle"
        Me.lbl_BeamEllipseShortAxisTitle.Size = New System.Drawing.Size(96, 13)
        Me.lbl_BeamEllipseShortAxisTitle.TabIndex = 3
        Me.lbl_BeamEllipseShortAxisTitle.Text = "Ellipse short axis  ="
        '
        'lbl_CentreBeamIntensityTitle
        '
        Me.lbl_CentreBeamIntensityTitle.AutoSize = True
        Me.lbl_CentreBeamIntensityTitle.Location = New System.Drawing.Point(10, 145)
        Me.lbl_CentreBeamIntensityTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_CentreBeamIntensityTitle.Name = "lbl_CentreBeamIntensityTitle"
        Me.lbl_CentreBeamIntensityTitle.Size = New System.Drawing.Size(117, 13)
        Me.lbl_CentreBeamIntensityTitle.TabIndex = 15
        Me.lbl_CentreBeamIntensityTitle.Text = "Centre-beam intensity ="
        '
        'grp_FieldTitle
        '
        Me.grp_FieldTitle.Controls.Add(Me.lbl_FieldEllipseShortAxisTitle)
        Me.grp_FieldTitle.Controls.Add(Me.lbl_FieldEllipseLongAxisTitle)
        Me.grp_FieldTitle.Controls.Add(Me.lbl_DeclaredFieldAngleTitle)
        Me.grp_FieldTitle.Controls.Add(Me.lbl_FieldAxisLengthDifferenceTitle)
        Me.grp_FieldTitle.Controls.Add(Me.lbl_FieldLumenTitle)
        Me.grp_FieldTitle.Controls.Add(Me.lbl_FieldLumenValue)
        Me.grp_FieldTitle.Controls.Add(Me.lbl_FieldEllipseLongAxisValue)
        Me.grp_FieldTitle.Controls.Add(Me.lbl_DeclaredFieldAngleValue)
        Me.grp_FieldTitle.Controls.Add(Me.lbl_FieldEllipseShortAxisValue)
        Me.grp_FieldTitle.Controls.Add(Me.lbl_FieldAxisLengthDifferenceValue)
        Me.grp_FieldTitle.Location = New System.Drawing.Point(307, 176)
        Me.grp_FieldTitle.Name = "grp_FieldTitle"
        Me.grp_FieldTitle.Size = New System.Drawing.Size(285, 180)
        Me.grp_FieldTitle.TabIndex = 15
        Me.grp_FieldTitle.TabStop = False
        Me.grp_FieldTitle.Text = "Field"
        '
        'lbl_FieldEllipseShortAxisTitle
        '
        Me.lbl_FieldEllipseShortAxisTitle.AutoSize = True
        Me.lbl_FieldEllipseShortAxisTitle.Location = New System.Drawing.Point(16, 54)
        Me.lbl_FieldEllipseShortAxisTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_FieldEllipseShortAxisTitle.Name = "lbl_FieldEllipseShortAxisTitle"
        Me.lbl_FieldEllipseShortAxisTitle.Size = New System.Drawing.Size(96, 13)
        Me.lbl_FieldEllipseShortAxisTitle.TabIndex = 3
        Me.lbl_FieldEllipseShortAxisTitle.Text = "Ellipse short axis  ="
        '
        'lbl_FieldEllipseLongAxisTitle
        '
        Me.lbl_FieldEllipseLongAxisTitle.AutoSize = True
        Me.lbl_FieldEllipseLongAxisTitle.Location = New System.Drawing.Point(16, 30)
        Me.lbl_FieldEllipseLongAxisTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_FieldEllipseLongAxisTitle.Name = "lbl_FieldEllipseLongAxisTitle"
        Me.lbl_FieldEllipseLongAxisTitle.Size = New System.Drawing.Size(90, 13)
        Me.lbl_FieldEllipseLongAxisTitle.TabIndex = 2
        Me.lbl_FieldEllipseLongAxisTitle.Text = "Ellipse long axis ="
        '
        'lbl_DeclaredFieldAngleTitle
        '
        Me.lbl_DeclaredFieldAngleTitle.AutoSize = True
        Me.lbl_DeclaredFieldAngleTitle.Location = New System.Drawing.Point(16, 101)
        Me.lbl_DeclaredFieldAngleTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_DeclaredFieldAngleTitle.Name = "lbl_DeclaredFieldAngleTitle"
        Me.lbl_DeclaredFieldAngleTitle.Size = New System.Drawing.Size(113, 13)
        Me.lbl_DeclaredFieldAngleTitle.TabIndex = 6
        Me.lbl_DeclaredFieldAngleTitle.Text = "Declared field angle = "
        '
        'lbl_FieldAxisLengthDifferenceTitle
        '
        Me.lbl_FieldAxisLengthDifferenceTitle.AutoSize = True
        Me.lbl_FieldAxisLengthDifferenceTitle.Location = New System.Drawing.Point(16, 77)
        Me.lbl_FieldAxisLengthDifferenceTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_FieldAxisLengthDifferenceTitle.Name = "lbl_FieldAxisLengthDifferenceTitle"
        Me.lbl_FieldAxisLengthDifferenceTitle.Size = New System.Drawing.Size(117, 13)
        Me.lbl_FieldAxisLengthDifferenceTitle.TabIndex = 12
        Me.lbl_FieldAxisLengthDifferenceTitle.Text = "Axis length difference ="
        '
        'lbl_FieldLumenTitle
        '
        Me.lbl_FieldLumenTitle.AutoSize = True
        Me.lbl_FieldLumenTitle.Location = New System.Drawing.Point(16, 126)
        Me.lbl_FieldLumenTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_FieldLumenTitle.Name = "lbl_FieldLumenTitle"
        Me.lbl_FieldLumenTitle.Size = New System.Drawing.Size(72, 13)
        Me.lbl_FieldLumenTitle.TabIndex = 10
        Me.lbl_FieldLumenTitle.Text = "Field lumen = "
        '
        'lbl_FieldLumenValue
        '
        Me.lbl_FieldLumenValue.AutoSize = True
        Me.lbl_FieldLumenValue.Location = New System.Drawing.Point(143, 126)
        Me.lbl_FieldLumenValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_FieldLumenValue.Name = "lbl_FieldLumenValue"
        Me.lbl_FieldLumenValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_FieldLumenValue.TabIndex = 7
        Me.lbl_FieldLumenValue.Text = "Calculation progress..."
        '
        'lbl_FieldEllipseLongAxisValue
        '
        Me.lbl_FieldEllipseLongAxisValue.AutoSize = True
        Me.lbl_FieldEllipseLongAxisValue.Location = New System.Drawing.Point(143, 30)
        Me.lbl_FieldEllipseLongAxisValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_FieldEllipseLongAxisValue.Name = "lbl_FieldEllipseLongAxisValue"
        Me.lbl_FieldEllipseLongAxisValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_FieldEllipseLongAxisValue.TabIndex = 8
        Me.lbl_FieldEllipseLongAxisValue.Text = "Calculation progress..."
        '
        'lbl_DeclaredFieldAngleValue
        '
        Me.lbl_DeclaredFieldAngleValue.AutoSize = True
        Me.lbl_DeclaredFieldAngleValue.Location = New System.Drawing.Point(143, 101)
        Me.lbl_DeclaredFieldAngleValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_DeclaredFieldAngleValue.Name = "lbl_DeclaredFieldAngleValue"
        Me.lbl_DeclaredFieldAngleValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_DeclaredFieldAngleValue.TabIndex = 5
        Me.lbl_DeclaredFieldAngleValue.Text = "Calculation progress..."
        '
        'lbl_FieldEllipseShortAxisValue
        '
        Me.lbl_FieldEllipseShortAxisValue.AutoSize = True
        Me.lbl_FieldEllipseShortAxisValue.Location = New System.Drawing.Point(143, 54)
        Me.lbl_FieldEllipseShortAxisValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_FieldEllipseShortAxisValue.Name = "lbl_FieldEllipseShortAxisValue"
        Me.lbl_FieldEllipseShortAxisValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_FieldEllipseShortAxisValue.TabIndex = 1
        Me.lbl_FieldEllipseShortAxisValue.Text = "Calculation progress..."
        '
        'lbl_FieldAxisLengthDifferenceValue
        '
        Me.lbl_FieldAxisLengthDifferenceValue.AutoSize = True
        Me.lbl_FieldAxisLengthDifferenceValue.Location = New System.Drawing.Point(143, 77)
        Me.lbl_FieldAxisLengthDifferenceValue.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_FieldAxisLengthDifferenceValue.Name = "lbl_FieldAxisLengthDifferenceValue"
        Me.lbl_FieldAxisLengthDifferenceValue.Size = New System.Drawing.Size(111, 13)
        Me.lbl_FieldAxisLengthDifferenceValue.TabIndex = 3
        Me.lbl_FieldAxisLengthDifferenceValue.Text = "Calculation progress..."
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_File, Me.tsmi_Refresh})
        Me.MenuStrip1.Location = New System.Drawing.Point(2, 35)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(2, 1, 0, 1)
        Me.MenuStrip1.Size = New System.Drawing.Size(598, 25)
        Me.MenuStrip1.TabIndex = 79
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmi_File
        '
        Me.tsmi_File.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmi_Close})
        Me.tsmi_File.Name = "tsmi_File"
        Me.tsmi_File.Size = New System.Drawing.Size(40, 23)
        Me.tsmi_File.Text = "FILE"
        '
        'tsmi_Close
        '
        Me.tsmi_Close.ForeColor = System.Drawing.SystemColors.ControlText
        Me.tsmi_Close.Name = "tsmi_Close"
        Me.tsmi_Close.Size = New System.Drawing.Size(180, 22)
        Me.tsmi_Close.Text = "Close"
        '
        'tsmi_Refresh
        '
        Me.tsmi_Refresh.Name = "tsmi_Refresh"
        Me.tsmi_Refresh.Size = New System.Drawing.Size(66, 23)
        Me.tsmi_Refresh.Text = "REFRESH"
        '
        'lbl_FileName
        '
        Me.lbl_FileName.AutoSize = True
        Me.lbl_FileName.Location = New System.Drawing.Point(10, 71)
        Me.lbl_FileName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbl_FileName.Name = "lbl_FileName"
        Me.lbl_FileName.Size = New System.Drawing.Size(86, 13)
        Me.lbl_FileName.TabIndex = 78
        Me.lbl_FileName.Text = "Filename: xyz.ies"
        '
        'pnlCaption
        '
        Me.pnlCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(78, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.pnlCaption.Controls.Add(Me.minimizePanel)
        Me.pnlCaption.Controls.Add(Me.lbl_Title)
        Me.pnlCaption.Controls.Add(Me.closePanel)
        Me.pnlCaption.Location = New System.Drawing.Point(0, 0)
        Me.pnlCaption.Name = "pnlCaption"
        Me.pnlCaption.Size = New System.Drawing.Size(600, 33)
        Me.pnlCaption.TabIndex = 77
        '
        'minimizePanel
        '
        Me.minimizePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.minimizePanel.Location = New System.Drawing.Point(506, 0)
        Me.minimizePanel.Name = "minimizePanel"
        Me.minimizePanel.Size = New System.Drawing.Size(40, 33)
        Me.minimizePanel.TabIndex = 19
        '
        'lbl_Title
        '
        Me.lbl_Title.AutoSize = True
        Me.lbl_Title.Font = New System.Drawing.Font("Malgun Gothic", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Document, CType(238, Byte))
        Me.lbl_Title.ForeColor = System.Drawing.Color.White
        Me.lbl_Title.Location = New System.Drawing.Point(10, 8)
        Me.lbl_Title.Name = "lbl_Title"
        Me.lbl_Title.Size = New System.Drawing.Size(166, 17)
        Me.lbl_Title.TabIndex = 0
        Me.lbl_Title.Text = "BEAM AND FIELD ANGLE"
        '
        'closePanel
        '
        Me.closePanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.closePanel.Location = New System.Drawing.Point(552, 0)
        Me.closePanel.Name = "closePanel"
        Me.closePanel.Size = New System.Drawing.Size(40, 33)
        Me.closePanel.TabIndex = 17
        '
        'BeamAngles_FORM_V2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 369)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lbl_FileName)
        Me.Controls.Add(Me.grp_FieldTitle)
        Me.Controls.Add(Me.pnlCaption)
        Me.Controls.Add(Me.lbl_CentreBeamIntensityTitle)
        Me.Controls.Add(Me.grp_BeamTitle)
        Me.Controls.Add(Me.lbl_CentreBeamIntensityValue)
        Me.Controls.Add(Me.lbl_CentroidElevationValue)
        Me.Controls.Add(Me.lbl_CentroidAzimuthValue)
        Me.Controls.Add(Me.lbl_CentroidElevationTitle)
        Me.Controls.Add(Me.lbl_CentroidAzimuthTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "BeamAngles_FORM_V2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BeamAngles_FORM_V2"
        Me.grp_BeamTitle.ResumeLayout(False)
        Me.grp_BeamTitle.PerformLayout()
        Me.grp_FieldTitle.ResumeLayout(False)
        Me.grp_FieldTitle.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlCaption.ResumeLayout(False)
        Me.pnlCaption.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grp_BeamTitle As GroupBox
    Public WithEvents lbl_CentreBeamIntensityTitle As Label
    Public WithEvents lbl_BeamEllipseShortAxisTitle As Label
    Public WithEvents lbl_CentroidAzimuthTitle As Label
    Public WithEvents lbl_BeamEllipseShortAxisValue As Label
    Public WithEvents lbl_BeamAxisLengthDifferenceValue As Label
    Public WithEvents lbl_BeamEllipseLongAxisTitle As Label
    Public WithEvents lbl_DeclaredBeamAngleValue As Label
    Public WithEvents lbl_CentroidElevationTitle As Label
    Public WithEvents lbl_BeamLumenValue As Label
    Public WithEvents lbl_DeclaredBeamAngleTitle As Label
    Public WithEvents lbl_CentroidAzimuthValue As Label
    Public WithEvents lbl_BeamEllipseLongAxisValue As Label
    Public WithEvents lbl_CentroidElevationValue As Label
    Public WithEvents lbl_BeamLumenTitle As Label
    Public WithEvents lbl_CentreBeamIntensityValue As Label
    Public WithEvents lbl_BeamAxisLengthDifferenceTitle As Label
    Friend WithEvents grp_FieldTitle As GroupBox
    Public WithEvents lbl_FieldEllipseShortAxisTitle As Label
    Public WithEvents lbl_FieldEllipseLongAxisTitle As Label
    Public WithEvents lbl_DeclaredFieldAngleTitle As Label
    Public WithEvents lbl_FieldAxisLengthDifferenceTitle As Label
    Public WithEvents lbl_FieldLumenTitle As Label
    Public WithEvents lbl_FieldLumenValue As Label
    Public WithEvents lbl_FieldEllipseLongAxisValue As Label
    Public WithEvents lbl_DeclaredFieldAngleValue As Label
    Public WithEvents lbl_FieldEllipseShortAxisValue As Label
    Public WithEvents lbl_FieldAxisLengthDifferenceValue As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Public WithEvents tsmi_File As ToolStripMenuItem
    Public WithEvents tsmi_Close As ToolStripMenuItem
    Public WithEvents tsmi_Refresh As ToolStripMenuItem
    Public WithEvents lbl_FileName As Label
    Friend WithEvents pnlCaption As Panel
    Friend WithEvents minimizePanel As Panel
    Public WithEvents lbl_Title As Label
    Friend WithEvents closePanel As Panel
End Class
