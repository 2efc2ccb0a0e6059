Imports System.Runtime.InteropServices
Public Class DimensionManager_FORM_IES

    ''' <summary>
    ''' Width in pixels of the strip along each form edge that Form1_MouseMove treats as an edge
    ''' zone. A point 5 px in from the left edge counts as Left; one 6 px in does not.
    ''' </summary>
    Private Const BorderWidth As Integer = 6

    ''' <summary>
    ''' Backing field for resizeDir. It starts as None and is written only through the property, so
    ''' the cursor reset in the setter runs on every change.
    ''' </summary>
    Private _resizeDir As ResizeDirection = ResizeDirection.None
    ''' <summary>
    ''' Edge of the form the mouse is over, as decided by Form1_MouseMove from the pointer position
    ''' and BorderWidth.
    ''' </summary>
    Public Enum ResizeDirection
        None
        Left = 1
        Top = 3
        Right = 5
        Bottom = 7
    End Enum

    ' Windows messages to be sent into this form 
    Const WM_NCLBUTTONDOWN As Integer = 161
    Const HTBORDER As Integer = 18
    Const HTBOTTOM As Integer = 15
    Const HTCAPTION As Integer = 2
    Const HTLEFT As Integer = 10
    Const HTRIGHT As Integer = 11
    Const HTTOP As Integer = 12

    ' Import Windows API 
    <DllImport("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function
    <DllImport("user32.dll")>
    Public Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal Msg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Hover highlight for the custom close button. ControlPanel_BackgroundColor_ClosePanel_Hover
    ''' needs a value before the form is shown, because it is read only at this moment.
    ''' </summary>
    Private Sub closePanel_MouseEnter(sender As Object, e As EventArgs) Handles closePanel.MouseEnter
        closePanel.BackColor = ControlPanel_BackgroundColor_ClosePanel_Hover
    End Sub

    ''' <summary>
    ''' Restores WindowForm_HeaderColor rather than a fixed colour. Form1_Load paints pnlCaption
    ''' with that same colour, so the button blends back into the caption.
    ''' </summary>
    Private Sub closePanel_MouseLeave(sender As Object, e As EventArgs) Handles closePanel.MouseLeave
        closePanel.BackColor = WindowForm_HeaderColor
    End Sub

    Private Sub closePanel_Click(sender As Object, e As EventArgs) Handles closePanel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Same hover scheme as the close button, with its own hover colour property.
    ''' </summary>
    Private Sub minimizePanel_MouseEnter(sender As Object, e As EventArgs) Handles minimizePanel.MouseEnter
        minimizePanel.BackColor = ControlPanel_BackgroundColor_MinMaxNorm_Hover
    End Sub

    Private Sub minimizePanel_MouseLeave(sender As Object, e As EventArgs) Handles minimizePanel.MouseLeave
        minimizePanel.BackColor = WindowForm_HeaderColor
    End Sub

    ''' <summary>
    ''' The designer sets FormBorderStyle to None, so there are no system caption buttons.
    ''' Minimizing is done here by setting WindowState directly.
    ''' </summary>
    Private Sub minimizePanel_Click(sender As Object, e As EventArgs) Handles minimizePanel.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Setting a direction always resets the cursor to the default arrow, whichever edge is chosen.
    ''' Because Form1_MouseMove sets the direction on every move, the pointer shows the arrow after
    ''' each mouse move over the form's uncovered area.
    ''' </summary>
    Public Property resizeDir As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(value As ResizeDirection)
            _resizeDir = value
            Me.Cursor = Cursors.Default
        End Set
    End Property


    ''' <summary>
    ''' Starts a window drag for the borderless form. ReleaseCapture frees the mouse from the
    ''' control that received the press. Sending WM_NCLBUTTONDOWN with HTCAPTION then makes Windows
    ''' treat the press as if it were on a normal title bar. Windows runs its own move loop until
    ''' the button is released.
    ''' </summary>
    Private Sub MoveForm()
        ReleaseCapture()
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub


    ''' <summary>
    ''' Shared by the caption panel and the title label, so dragging either one moves the window.
    ''' The check uses the left button only and skips the drag while the window is maximized.
    ''' </summary>
    Private Sub pnlCaption_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseDown, lbl_Title.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left And Me.WindowState <> FormWindowState.Maximized Then MoveForm()
    End Sub

    ''' <summary>
    ''' Mouse moves over the caption panel do not reach the form's own MouseMove handler. This
    ''' handler therefore resets the direction to None there.
    ''' </summary>
    Private Sub pnlCaption_MouseMove(sender As Object, e As MouseEventArgs) Handles pnlCaption.MouseMove, lbl_Title.MouseMove
        resizeDir = ResizeDirection.None
    End Sub

    ''' <summary>
    ''' The form's own MouseMove fires only over client area not covered by child controls. The
    ''' checks run left, right, top, bottom in that order, so a corner resolves to a side. With the
    ''' designer's 1026×828 size, (3, 3) gives Left and (1022, 825) gives Right, because 1022 &gt;
    ''' 1026 − 6.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If e.Location.X < BorderWidth Then
            resizeDir = ResizeDirection.Left
        ElseIf e.Location.X > Me.Width - BorderWidth Then
            resizeDir = ResizeDirection.Right
        ElseIf e.Location.Y < BorderWidth Then
            resizeDir = ResizeDirection.Top
        ElseIf e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.Bottom
        Else
            resizeDir = ResizeDirection.None
        End If
    End Sub


    ''' <summary>
    ''' Emitting width in the photometric file's signed form. It is positive for rectangular shapes,
    ''' negative for round ones and zero when unused. The *_Save methods write these signs and
    ''' Get_LuminousShape_From_Dimensions_IES reads the shape back from them.
    ''' </summary>
    Private _IES_LuminousWidth As Double = 0.0
    Public Property IES_LuminousWidth As Double
        Get
            Return _IES_LuminousWidth
        End Get
        Set(value As Double)
            _IES_LuminousWidth = value
        End Set
    End Property

    ''' <summary>
    ''' Height, using the same sign convention as the width. It is zero for flat shapes, positive
    ''' for upright sides and negative for round profiles.
    ''' </summary>
    Private _IES_LuminousHeight As Double = 0.0
    Public Property IES_LuminousHeight As Double
        Get
            Return _IES_LuminousHeight
        End Get
        Set(value As Double)
            _IES_LuminousHeight = value
        End Set
    End Property


    ''' <summary>
    ''' Length, using the same sign convention. The member keeps this spelling throughout the class
    ''' and must be used as it stands.
    ''' </summary>
    Private _IES_LuminousLenght As Double = 0.0
    Public Property IES_LuminousLenght As Double
        Get
            Return _IES_LuminousLenght
        End Get
        Set(value As Double)
            _IES_LuminousLenght = value
        End Set
    End Property

    ''' <summary>
    ''' Shape name. Form1_Load overwrites it with the shape derived from the three dimensions, so a
    ''' value a caller sets before showing the form is replaced.
    ''' </summary>
    Private _IES_LuminousShape As String = "Point"
    Public Property IES_LuminousShape As String
        Get
            Return _IES_LuminousShape
        End Get
        Set(value As String)
            _IES_LuminousShape = value
        End Set
    End Property

    ''' <summary>
    ''' Path of the close button picture, loaded with Image.FromFile in Form1_Load. The minimize
    ''' picture path below is used the same way.
    ''' </summary>
    Private _ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color

    Private _ControlPanel_MinimizePanel_Icon As String = ""
    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color

    Public Property ControlPanel_ClosePanel_Icon As String
        Get
            Return _ControlPanel_ClosePanel_Icon
        End Get
        Set(value As String)
            _ControlPanel_ClosePanel_Icon = value
        End Set
    End Property

    Public Property ControlPanel_MinimizePanel_Icon As String
        Get
            Return _ControlPanel_MinimizePanel_Icon
        End Get
        Set(value As String)
            _ControlPanel_MinimizePanel_Icon = value
        End Set
    End Property

    ''' <summary>
    ''' Colour of the 1-pixel border panels built in set_window_borders. It is read once at load, so
    ''' changing it later does not recolour the border.
    ''' </summary>
    Public Property WindowForm_BorderColor As Color

    ''' <summary>
    ''' Caption colour. It is applied at load and again whenever the mouse leaves either caption
    ''' button.
    ''' </summary>
    Public Property WindowForm_HeaderColor As Color

    ''' <summary>
    ''' Loaded when the form is constructed, from a path relative to the process's current
    ''' directory. If the file cannot be read, the Icon constructor throws and the form cannot be
    ''' created.
    ''' </summary>
    Private Form_Icon As Icon = New Icon("img/32_x_32.ico")

    ''' <summary>
    ''' The three dimension properties must already hold the caller's values, because the shape is
    ''' derived from them and the shape methods copy them into the numeric boxes. Both icon path
    ''' properties must name loadable image files, because Image.FromFile throws otherwise.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'window header background
        pnlCaption.BackColor = WindowForm_HeaderColor
        'close panel background holds the close icon
        closePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_ClosePanel_Icon)
        'minimize panel background holds the minimize icon
        minimizePanel.BackgroundImage = System.Drawing.Image.FromFile(ControlPanel_MinimizePanel_Icon)
        'sets the window borders properly, ensure that the border color is correct and it draws all the borders
        set_window_borders()
        'Turn off the information text box
        InformationLabel.Visible = False
        'Set the form icon
        Me.Icon = Form_Icon


        'Lets update the luminous shape combobox values in the form 
        Load_IES_Dimensions_Options()
        ' Runs after the list is rebuilt, so IES_LuminousShape is one of the list's exact strings
        ' when it is assigned to SelectedItem. That assignment raises SelectedIndexChanged, which
        ' applies the shape once. Set_Active_Luminous_Shape_Parameters then applies it again from
        ' the property.
        Get_LuminousShape_From_Dimensions_IES()

        'set the text value for the combobox luminous shape in the form so when the form is loaded the values for it are shown
        cmbLuminousShape.SelectedItem = IES_LuminousShape

        'update the ui component and set its enable/disable status in the form with respect to the selected luminous shape
        Set_Active_Luminous_Shape_Parameters()
    End Sub


    ''' <summary>
    ''' Draws a 1-pixel frame around the borderless form using four panels sized from the form's
    ''' size at load time. Anchoring keeps each panel on its edge if the size changes. BringToFront
    ''' places them above pnlCaption, which also starts at (0, 0). Each call adds a new set of four
    ''' panels.
    ''' </summary>
    Private Sub set_window_borders()
        Dim border_left As New Panel
        Dim border_bottom As New Panel
        Dim border_right As New Panel
        Dim border_top As New Panel



        'draw bottom window border
        With border_bottom
            ' With the 1026×828 designer size, this strip is 1026×1 and sits at y = 827, the last
            ' pixel row.
            .Size = New System.Drawing.Size(Me.Size.Width, 1)
            .Location = New System.Drawing.Point(0, Me.Size.Height - 1)
            .BackColor = WindowForm_BorderColor
            .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        End With
        Me.Controls.Add(border_bottom)
        border_bottom.BringToFront()

        'draw top window border
        With border_top
            .Size = New System.Drawing.Size(Me.Size.Width, 1)
            .Location = New System.Drawing.Point(0, 0)
            .BackColor = WindowForm_BorderColor
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        End With
        Me.Controls.Add(border_top)
        border_top.BringToFront()


        'draw left window border
        With border_left
            .Size = New System.Drawing.Size(1, Me.Size.Height)
            .Location = New System.Drawing.Point(0, 0)
            .BackColor = WindowForm_BorderColor
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left
        End With
        Me.Controls.Add(border_left)
        border_left.BringToFront()


        'draw right window border
        With border_right
            .Size = New System.Drawing.Size(1, Me.Size.Height)
            .Location = New System.Drawing.Point(Me.Size.Width - 1, 0)
            .BackColor = WindowForm_BorderColor
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
        End With
        Me.Controls.Add(border_right)
        border_right.BringToFront()

    End Sub

    ''' <summary>
    ''' Replaces the designer's item list, whose spellings differ in places. The Select Case blocks,
    ''' Get_LuminousShape_From_Dimensions_IES and Set_New_DimensionsValues all compare against these
    ''' exact strings. A renamed item must therefore be renamed in every one of them. Each Insert
    ''' index equals the current count, so the items keep the order written.
    ''' </summary>
    Private Sub Load_IES_Dimensions_Options()

        cmbLuminousShape.Items.Clear()
        cmbLuminousShape.Items.Insert(0, "Point")
        cmbLuminousShape.Items.Insert(1, "Rectangular")
        cmbLuminousShape.Items.Insert(2, "Rectangular with Luminous Sides")
        cmbLuminousShape.Items.Insert(3, "Circular")
        cmbLuminousShape.Items.Insert(4, "Ellipse")
        cmbLuminousShape.Items.Insert(5, "Vertical Cylinder")
        cmbLuminousShape.Items.Insert(6, "Vertical Ellipsoidal Cylinder")
        cmbLuminousShape.Items.Insert(7, "Sphere")
        cmbLuminousShape.Items.Insert(8, "Ellipsoidal Spheriod")
        cmbLuminousShape.Items.Insert(9, "Horizontal Cylinder along Photometric Horizontal")
        cmbLuminousShape.Items.Insert(10, "Horizontal Ellipsoidal Cylinder along Photometric Horizontal")
        cmbLuminousShape.Items.Insert(11, "Horizontal Cylinder Perpendicular to Photometric Horizontal")
        cmbLuminousShape.Items.Insert(12, "Horizontal Ellipsoidal Cylinder Perpendicular to Photometric Horizontal")
        cmbLuminousShape.Items.Insert(13, "Vertical Circle Facing Photometric Horizontal")
        cmbLuminousShape.Items.Insert(14, "Vertical Ellipse Facing Photometric Horizontal")
    End Sub

    ''' <summary>
    ''' Reads only the three dimension properties, so it can rederive the shape at any time, for
    ''' example after Set_New_DimensionsValues. Branches are tested top to bottom and the first
    ''' match wins, so equal-sided cases must stay ahead of general ones. For example, (-0.3, -0.3,
    ''' 0) fits both Circular and Ellipse. Equality is exact Double comparison. Combinations not
    ''' covered, such as (0.5, 0, 0) or (0.5, -0.2, 0), fall through to Point.
    ''' </summary>
    Public Sub Get_LuminousShape_From_Dimensions_IES()

        'Point
        'Conditions
        If (IES_LuminousWidth = 0.0) And (IES_LuminousLenght = 0.0) And (IES_LuminousHeight = 0.0) Then
            ' All three values are zero, the form Point_Save writes.
            IES_LuminousShape = "Point"
            'Rectangular
        ElseIf (IES_LuminousWidth > 0.0) And (IES_LuminousLenght > 0.0) And (IES_LuminousHeight = 0.0) Then
            ' Both plan sizes are positive and there is no height, giving a flat rectangle, e.g.
            ' (0.6, 1.2, 0).
            IES_LuminousShape = "Rectangular"

            'Rectangular with Luminous Side
        ElseIf (IES_LuminousWidth > 0.0) And (IES_LuminousLenght > 0.0) And (IES_LuminousHeight > 0.0) Then
            ' A positive height as well gives a box with luminous sides, e.g. (0.6, 1.2, 0.1).
            IES_LuminousShape = "Rectangular with Luminous Sides"

            'Circular
        ElseIf (IES_LuminousWidth < 0.0) And (IES_LuminousLenght < 0.0) And (IES_LuminousWidth = IES_LuminousLenght) And (IES_LuminousHeight = 0.0) Then
            ' Equal negative width and length with zero height give a disc whose diameter is their
            ' magnitude. For example, (-0.25, -0.25, 0) is a 0.25 disc.
            IES_LuminousShape = "Circular"

            'Ellipse
        ElseIf (IES_LuminousWidth < 0.0) And (IES_LuminousLenght < 0.0) And (IES_LuminousHeight = 0.0) Then
            ' Reached only with unequal negative width and length and zero height, e.g. (-0.3,
            ' -0.5, 0).
            IES_LuminousShape = "Ellipse"

            'Vertical Cylinder
        ElseIf (IES_LuminousWidth < 0.0) And (IES_LuminousLenght < 0.0) And ((IES_LuminousWidth = IES_LuminousLenght)) And IES_LuminousHeight > 0.0 Then
            ' A positive height over an equal negative footprint, e.g. (-0.2, -0.2, 0.5). This
            ' branch must precede the next one, which would also match.
            IES_LuminousShape = "Vertical Cylinder"

            'Vertical Ellipsoidal Cylinder
        ElseIf (IES_LuminousWidth < 0.0) And (IES_LuminousLenght < 0.0) And (IES_LuminousHeight > 0.0) Then
            ' Unequal negative footprint with a positive height, e.g. (-0.2, -0.4, 0.5).
            IES_LuminousShape = "Vertical Ellipsoidal Cylinder"

            'Sphere
        ElseIf (IES_LuminousWidth < 0.0) And (IES_LuminousLenght < 0.0) And (IES_LuminousHeight < 0.0) Then
            'Not only if the width and lenght are equal but also the value of height must be equal to the other two
            If (IES_LuminousHeight = IES_LuminousLenght) And (IES_LuminousLenght = IES_LuminousWidth) Then
                ' Sphere only when all three negatives are equal, e.g. (-0.3, -0.3, -0.3). A
                ' triple such as (-0.3, -0.3, -0.4) takes the else branch.
                IES_LuminousShape = "Sphere"
            Else
                'Ellipsoidal Spheriod
                IES_LuminousShape = "Ellipsoidal Spheriod"
            End If

            'Horizontal Cylinder along Photometric Horizontal
        ElseIf (IES_LuminousWidth < 0.0) And (IES_LuminousLenght > 0.0) And (IES_LuminousHeight < 0.0) Then
            ' Positive length with negative width and height gives a cylinder lying along the
            ' length. Equal width and height make its cross-section round.
            If (IES_LuminousWidth = IES_LuminousHeight) Then
                IES_LuminousShape = "Horizontal Cylinder along Photometric Horizontal"
            Else
                IES_LuminousShape = "Horizontal Ellipsoidal Cylinder along Photometric Horizontal"
            End If

            'Horizontal Cylinder Perpendicular to Photometric Horizontal
        ElseIf (IES_LuminousWidth > 0.0) And (IES_LuminousLenght < 0.0) And (IES_LuminousHeight < 0.0) Then
            ' Positive width with negative length and height gives a cylinder lying along the
            ' width. Equal length and height make its cross-section round.
            If (IES_LuminousLenght = IES_LuminousHeight) Then
                IES_LuminousShape = "Horizontal Cylinder Perpendicular to Photometric Horizontal"
            Else
                'Horizontal Ellipsoidal Cylinder Perpendicular to Photometric Horizontal
                IES_LuminousShape = "Horizontal Ellipsoidal Cylinder Perpendicular to Photometric Horizontal"
            End If
            'Vertical Circle Facing Photometric Horizontal
            'Vertical Ellipse Facing Photometric Horizontal
        ElseIf (IES_LuminousWidth < 0.0) And (IES_LuminousLenght = 0.0) And (IES_LuminousHeight < 0.0) Then
            ' Zero length with negative width and height gives a shape with no depth. Equal values
            ' such as (-0.4, 0, -0.4) make a circle.
            If (IES_LuminousWidth = IES_LuminousHeight) Then
                IES_LuminousShape = "Vertical Circle Facing Photometric Horizontal"
            Else
                IES_LuminousShape = "Vertical Ellipse Facing Photometric Horizontal"
            End If
            'All other combinations
        Else
            'For all other combination
            IES_LuminousShape = "Point"
        End If

    End Sub


    ''' <summary>
    ''' Applies the shape held in IES_LuminousShape to the controls and the picture. Surrounding
    ''' spaces are trimmed before matching. A name matching no case leaves the form as it was.
    ''' </summary>
    Private Sub Set_Active_Luminous_Shape_Parameters()

        Dim oldImage As System.Drawing.Image = pbxLumShape.Image
        Select Case IES_LuminousShape.Trim

            Case "Point"
                Point()

            Case "Rectangular"
                Rectangular()

            Case "Rectangular with Luminous Sides"
                Rectangular_with_Luminous_Sides()

            Case "Circular"
                Circular()

            Case "Ellipse"
                Ellipse()

            Case "Vertical Cylinder"
                Vertical_Cylinder()

            Case "Vertical Ellipsoidal Cylinder"
                Vertical_Ellipsoidal_Cylinder()

            Case "Sphere"
                Sphere()

            Case "Ellipsoidal Spheriod"
                Ellipsoidal_Spheriod()

            Case "Horizontal Cylinder along Photometric Horizontal"
                Horizontal_Cylinder_along_Photometric_Horizontal()

            Case "Horizontal Ellipsoidal Cylinder along Photometric Horizontal"
                Horizontal_Ellipsoidal_Cylinder_along_Photometric_Horizontal()

            Case "Horizontal Cylinder Perpendicular to Photometric Horizontal"
                Horizontal_Cylinder_Perpendicular_to_Photometric_Horizontal()

            Case "Horizontal Ellipsoidal Cylinder Perpendicular to Photometric Horizontal"
                Horizontal_Ellipsoidal_Cylinder_Perpendicular_to_Photometric_Horizontal()

            Case "Vertical Circle Facing Photometric Horizontal"
                Vertical_Circle_Facing_Photometric_Horizontal()

            Case "Vertical Ellipse Facing Photometric Horizontal"
                Vertical_Ellipse_Facing_Photometric_Horizontal()
        End Select
        If oldImage IsNot Nothing AndAlso oldImage IsNot pbxLumShape.Image Then oldImage.Dispose()

    End Sub

    ''' <summary>
    ''' Same dispatch as Set_Active_Luminous_Shape_Parameters, but driven by the user's choice.
    ''' Every shape method refills the boxes from the stored properties. Switching shapes therefore
    ''' replaces values typed since the last Set_New_DimensionsValues.
    ''' </summary>
    Private Sub cmbLuminousShape_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbLuminousShape.SelectedIndexChanged

        Dim oldImage As System.Drawing.Image = pbxLumShape.Image
        Select Case cmbLuminousShape.SelectedItem.ToString.Trim
            Case "Point"
                Point()

            Case "Rectangular"
                Rectangular()

            Case "Rectangular with Luminous Sides"
                Rectangular_with_Luminous_Sides()

            Case "Circular"
                Circular()

            Case "Ellipse"
                Ellipse()

            Case "Vertical Cylinder"
                Vertical_Cylinder()

            Case "Vertical Ellipsoidal Cylinder"
                Vertical_Ellipsoidal_Cylinder()

            Case "Sphere"
                Sphere()

            Case "Ellipsoidal Spheriod"
                Ellipsoidal_Spheriod()

            Case "Horizontal Cylinder along Photometric Horizontal"
                Horizontal_Cylinder_along_Photometric_Horizontal()

            Case "Horizontal Ellipsoidal Cylinder along Photometric Horizontal"
                Horizontal_Ellipsoidal_Cylinder_along_Photometric_Horizontal()

            Case "Horizontal Cylinder Perpendicular to Photometric Horizontal"
                Horizontal_Cylinder_Perpendicular_to_Photometric_Horizontal()

            Case "Horizontal Ellipsoidal Cylinder Perpendicular to Photometric Horizontal"
                Horizontal_Ellipsoidal_Cylinder_Perpendicular_to_Photometric_Horizontal()

            Case "Vertical Circle Facing Photometric Horizontal"
                Vertical_Circle_Facing_Photometric_Horizontal()

            Case "Vertical Ellipse Facing Photometric Horizontal"
                Vertical_Ellipse_Facing_Photometric_Horizontal()
        End Select
        If oldImage IsNot Nothing AndAlso oldImage IsNot pbxLumShape.Image Then oldImage.Dispose()
    End Sub


#Region "Change combox value form value changes"
    ''' <summary>
    ''' Each shape method sets which of the three label/box pairs is visible and relabels them. It
    ''' loads each box with the magnitude of a stored value, because the boxes range from 0 to 20
    ''' with three decimals and cannot show negative values. A magnitude above 20 makes the Value
    ''' assignment throw. Point hides all three pairs but still fills them.
    ''' </summary>
    Private Sub Point()

        'text change
        lblWidth.Visible = False
        lblWidth.Text = "Width"
        NumericUpDown1.Visible = False

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = False
        lblLenght.Text = "Lenght"
        NumericUpDown2.Visible = False

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = False
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = False

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-01.png")
        ' The picture path is relative to the current directory, and FromFile throws if the file
        ' is missing. StretchImage scales the picture to the 712×628 picture box. Every shape
        ' method loads its picture this same way.
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' Height is hidden and set to zero, matching Rectangular_Save, which always writes zero
    ''' height.
    ''' </summary>
    Private Sub Rectangular()

        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Width"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = True
        lblLenght.Text = "Lenght"
        NumericUpDown2.Visible = True

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = False
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = False

        'value change
        NumericUpDown3.Value = 0.0

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-02.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub


    ''' <summary>
    ''' All three stored values are positive for this shape, so Abs leaves them unchanged.
    ''' </summary>
    Private Sub Rectangular_with_Luminous_Sides()


        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Width"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = True
        lblLenght.Text = "Lenght"
        NumericUpDown2.Visible = True

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = True
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = True

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-03.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' Only the first box is shown, relabelled Diameter. Circular_Save writes it negated into both
    ''' width and length.
    ''' </summary>
    Private Sub Circular()


        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Diameter"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = False
        lblLenght.Text = "Lenght"
        NumericUpDown2.Visible = False

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = False
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = False

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-04.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' Width and length are shown as magnitudes and the height is hidden.
    ''' </summary>
    Private Sub Ellipse()


        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Width"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = True
        lblLenght.Text = "Lenght"
        NumericUpDown2.Visible = True

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = False
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = False

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-05.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' The second box is relabelled Height and loaded from IES_LuminousHeight instead of the
    ''' length. This pairs with Vertical_Cylinder_Save, which takes the height from NumericUpDown2.
    ''' </summary>
    Private Sub Vertical_Cylinder()

        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Diameter"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = True
        lblLenght.Text = "Height"
        NumericUpDown2.Visible = True

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousHeight)

        'text change
        lblHeight.Visible = False
        lblLenght.Text = "Height"
        NumericUpDown3.Visible = False

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-06.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' All three boxes are shown. On save, width and length are negated and the height is kept
    ''' positive.
    ''' </summary>
    Private Sub Vertical_Ellipsoidal_Cylinder()

        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Width"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = True
        lblLenght.Text = "Lenght"
        NumericUpDown2.Visible = True

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = True
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = True

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-07.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' A single Diameter box is shown. Sphere_Save copies it negated into all three dimensions.
    ''' </summary>
    Private Sub Sphere()


        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Diameter"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = False
        lblLenght.Text = "Lenght"
        NumericUpDown2.Visible = False

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = False
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = False

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-08.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub


    ''' <summary>
    ''' All three boxes are shown, and Ellipsoidal_Spheriod_Save negates every one.
    ''' </summary>
    Private Sub Ellipsoidal_Spheriod()


        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Width"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = True
        lblLenght.Text = "Lenght"
        NumericUpDown2.Visible = True

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = True
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = True

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-09.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' Diameter and length are shown. The save writes the diameter into both width and height.
    ''' </summary>
    Private Sub Horizontal_Cylinder_along_Photometric_Horizontal()


        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Diameter"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = True
        lblLenght.Text = "Lenght"
        NumericUpDown2.Visible = True

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = False
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = False

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-10.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' All three boxes are shown. Only the length stays positive when saved.
    ''' </summary>
    Private Sub Horizontal_Ellipsoidal_Cylinder_along_Photometric_Horizontal()


        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Width"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = True
        lblLenght.Text = "Lenght"
        NumericUpDown2.Visible = True

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = True
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = True

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-11.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' The first box is the width, which stays positive on save. The second box is relabelled
    ''' Diameter and is saved negated into both length and height.
    ''' </summary>
    Private Sub Horizontal_Cylinder_Perpendicular_to_Photometric_Horizontal()


        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Width"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = True
        lblLenght.Text = "Diameter"
        NumericUpDown2.Visible = True

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = False
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = False

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-12.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' All three boxes are shown. On save the width stays positive while length and height are
    ''' negated.
    ''' </summary>
    Private Sub Horizontal_Ellipsoidal_Cylinder_Perpendicular_to_Photometric_Horizontal()

        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Width"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = True
        lblLenght.Text = "Length"
        NumericUpDown2.Visible = True

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = True
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = True

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-13.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub


    ''' <summary>
    ''' A single Diameter box is shown. The save copies it into width and height and writes a zero
    ''' length.
    ''' </summary>
    Private Sub Vertical_Circle_Facing_Photometric_Horizontal()


        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Diameter"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = False
        lblLenght.Text = "Length"
        NumericUpDown2.Visible = False

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousLenght)

        'text change
        lblHeight.Visible = False
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = False

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-14.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    ''' <summary>
    ''' The second box is relabelled Height and loaded from IES_LuminousHeight. This pairs with the
    ''' save, which reads the height from NumericUpDown2.
    ''' </summary>
    Private Sub Vertical_Ellipse_Facing_Photometric_Horizontal()


        'text change
        lblWidth.Visible = True
        lblWidth.Text = "Width"
        NumericUpDown1.Visible = True

        'value change
        NumericUpDown1.Value = System.Math.Abs(IES_LuminousWidth)

        'text change
        lblLenght.Visible = True
        lblLenght.Text = "Height"
        NumericUpDown2.Visible = True

        'value change
        NumericUpDown2.Value = System.Math.Abs(IES_LuminousHeight)

        'text change
        lblHeight.Visible = False
        lblHeight.Text = "Height"
        NumericUpDown3.Visible = False

        'value change
        NumericUpDown3.Value = System.Math.Abs(IES_LuminousHeight)

        'Image update
        pbxLumShape.Image = System.Drawing.Image.FromFile("img/lumshape-15.png")
        pbxLumShape.SizeMode = PictureBoxSizeMode.StretchImage

    End Sub


#End Region

    ''' <summary>
    ''' Writes the boxes back into the three properties using the selected shape's sign rules, so an
    ''' item must be selected in the combo box. Each save reads only the boxes its shape shows, so
    ''' hidden boxes do not affect the result. IES_LuminousShape is left unchanged;
    ''' Get_LuminousShape_From_Dimensions_IES can derive it from the new values.
    ''' </summary>
    Public Sub Set_New_DimensionsValues()

        Select Case cmbLuminousShape.SelectedItem.ToString.Trim
            Case "Point"
                Point_Save()
            Case "Rectangular"
                Rectangular_Save()
            Case "Rectangular with Luminous Sides"
                Rectangular_with_Luminous_Sides_Save()
            Case "Circular"
                Circular_Save()
            Case "Ellipse"
                Ellipse_Save()
            Case "Vertical Cylinder"
                Vertical_Cylinder_Save()
            Case "Vertical Ellipsoidal Cylinder"
                Vertical_Ellipsoidal_Cylinder_Save()
            Case "Sphere"
                Sphere_Save()
            Case "Ellipsoidal Spheriod"
                Ellipsoidal_Spheriod_Save()
            Case "Horizontal Cylinder along Photometric Horizontal"
                Horizontal_Cylinder_along_Photometric_Horizontal_Save()
            Case "Horizontal Ellipsoidal Cylinder along Photometric Horizontal"
                Horizontal_Ellipsoidal_Cylinder_along_Photometric_Horizontal_Save()
            Case "Horizontal Cylinder Perpendicular to Photometric Horizontal"
                Horizontal_Cylinder_Perpendicular_to_Photometric_Horizontal_Save()
            Case "Horizontal Ellipsoidal Cylinder Perpendicular to Photometric Horizontal"
                Horizontal_Ellipsoidal_Cylinder_Perpendicular_to_Photometric_Horizontal_Save()
            Case "Vertical Circle Facing Photometric Horizontal"
                Vertical_Circle_Facing_Photometric_Horizontal_Save()
            Case "Vertical Ellipse Facing Photometric Horizontal"
                Vertical_Ellipse_Facing_Photometric_Horizontal_Save()
        End Select


    End Sub


    ''' <summary>
    ''' All zeros, which Get_LuminousShape_From_Dimensions_IES reads back as Point.
    ''' </summary>
    Private Sub Point_Save()
        IES_LuminousWidth = 0.0
        IES_LuminousLenght = 0.0
        IES_LuminousHeight = 0.0

    End Sub

    ''' <summary>
    ''' The Decimal box values widen to the Double properties. Entering 0 for either size gives (w,
    ''' 0, 0), which reads back as Point.
    ''' </summary>
    Private Sub Rectangular_Save()
        IES_LuminousWidth = NumericUpDown1.Value
        IES_LuminousLenght = NumericUpDown2.Value
        IES_LuminousHeight = 0.0
    End Sub

    Private Sub Rectangular_with_Luminous_Sides_Save()
        IES_LuminousWidth = NumericUpDown1.Value
        IES_LuminousLenght = NumericUpDown2.Value
        IES_LuminousHeight = NumericUpDown3.Value
    End Sub

    ''' <summary>
    ''' A diameter of 0.25 gives (-0.25, -0.25, 0), which reads back as Circular. A diameter of 0
    ''' gives all zeros and reads back as Point.
    ''' </summary>
    Private Sub Circular_Save()
        IES_LuminousWidth = (NumericUpDown1.Value * -1)
        IES_LuminousLenght = (NumericUpDown1.Value * -1)
        IES_LuminousHeight = 0.0
    End Sub

    ''' <summary>
    ''' Width 0.3 and length 0.5 give (-0.3, -0.5, 0). Equal entries would read back as Circular
    ''' instead.
    ''' </summary>
    Private Sub Ellipse_Save()
        IES_LuminousWidth = (NumericUpDown1.Value * -1)
        IES_LuminousLenght = (NumericUpDown2.Value * -1)
        IES_LuminousHeight = 0.0
    End Sub

    ''' <summary>
    ''' Only the height stays positive, which is what separates this shape from Sphere on reload.
    ''' Diameter 0.2 and height 0.5 give (-0.2, -0.2, 0.5).
    ''' </summary>
    Private Sub Vertical_Cylinder_Save()
        IES_LuminousWidth = (NumericUpDown1.Value * -1)
        IES_LuminousLenght = (NumericUpDown1.Value * -1)
        IES_LuminousHeight = NumericUpDown2.Value
    End Sub

    ''' <summary>
    ''' Equal width and length entries read back as Vertical Cylinder.
    ''' </summary>
    Private Sub Vertical_Ellipsoidal_Cylinder_Save()
        IES_LuminousWidth = (NumericUpDown1.Value * -1)
        IES_LuminousLenght = (NumericUpDown2.Value * -1)
        IES_LuminousHeight = NumericUpDown3.Value
    End Sub

    ''' <summary>
    ''' A diameter of 0.3 gives (-0.3, -0.3, -0.3).
    ''' </summary>
    Private Sub Sphere_Save()
        IES_LuminousWidth = (NumericUpDown1.Value * -1)
        IES_LuminousLenght = (NumericUpDown1.Value * -1)
        IES_LuminousHeight = (NumericUpDown1.Value * -1)
    End Sub


    ''' <summary>
    ''' Three equal entries read back as Sphere rather than as this shape.
    ''' </summary>
    Private Sub Ellipsoidal_Spheriod_Save()
        IES_LuminousWidth = (NumericUpDown1.Value * -1)
        IES_LuminousLenght = (NumericUpDown2.Value * -1)
        IES_LuminousHeight = (NumericUpDown3.Value * -1)
    End Sub

    ''' <summary>
    ''' Diameter 0.2 and length 1.0 give (-0.2, 1.0, -0.2).
    ''' </summary>
    Private Sub Horizontal_Cylinder_along_Photometric_Horizontal_Save()
        IES_LuminousWidth = (NumericUpDown1.Value * -1)
        IES_LuminousLenght = NumericUpDown2.Value
        IES_LuminousHeight = (NumericUpDown1.Value * -1)
    End Sub


    ''' <summary>
    ''' Equal width and height entries read back as the round-section cylinder.
    ''' </summary>
    Private Sub Horizontal_Ellipsoidal_Cylinder_along_Photometric_Horizontal_Save()
        IES_LuminousWidth = (NumericUpDown1.Value * -1)
        IES_LuminousLenght = NumericUpDown2.Value
        IES_LuminousHeight = (NumericUpDown3.Value * -1)
    End Sub


    ''' <summary>
    ''' Width 1.0 and diameter 0.2 give (1.0, -0.2, -0.2).
    ''' </summary>
    Private Sub Horizontal_Cylinder_Perpendicular_to_Photometric_Horizontal_Save()
        IES_LuminousWidth = NumericUpDown1.Value
        IES_LuminousLenght = (NumericUpDown2.Value * -1)
        IES_LuminousHeight = (NumericUpDown2.Value * -1)
    End Sub


    ''' <summary>
    ''' Equal length and height entries read back as the round-section cylinder.
    ''' </summary>
    Private Sub Horizontal_Ellipsoidal_Cylinder_Perpendicular_to_Photometric_Horizontal_Save()
        IES_LuminousWidth = NumericUpDown1.Value
        IES_LuminousLenght = (NumericUpDown2.Value * -1)
        IES_LuminousHeight = (NumericUpDown3.Value * -1)
    End Sub

    ''' <summary>
    ''' The zero length is what selects the facing shapes on reload. A diameter of 0.4 gives (-0.4,
    ''' 0, -0.4).
    ''' </summary>
    Private Sub Vertical_Circle_Facing_Photometric_Horizontal_Save()
        IES_LuminousWidth = (NumericUpDown1.Value * -1)
        IES_LuminousLenght = 0.0
        IES_LuminousHeight = (NumericUpDown1.Value * -1)
    End Sub


    ''' <summary>
    ''' The second box supplies the height. Equal entries read back as the circle.
    ''' </summary>
    Private Sub Vertical_Ellipse_Facing_Photometric_Horizontal_Save()
        IES_LuminousWidth = (NumericUpDown1.Value * -1)
        IES_LuminousLenght = 0.0
        IES_LuminousHeight = (NumericUpDown2.Value * -1)
    End Sub

    Private Sub DimensionManager_FORM_IES_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If closePanel.BackgroundImage IsNot Nothing Then closePanel.BackgroundImage.Dispose()
        If minimizePanel.BackgroundImage IsNot Nothing Then minimizePanel.BackgroundImage.Dispose()
    End Sub

End Class
