Imports System.Management
Imports libcore.SceneGraph
Imports libcore.GlobalVariables
Imports libcore.UpdateCheck
Imports libcore.LuminaireCatalogue
Imports libcore.GeometryFunctions
Imports libmanager.IESFileHandler.StructuredIESData
Imports libcore.GlobalConstants

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents rBtn_HorizontalSymmetryType5 As System.Windows.Forms.RadioButton

#Region "Structure/Classes"


#End Region

    ''' <summary>
    ''' Routes a luminous-shape name to the method that relabels and shows or hides the three
    ''' dimension rows of IES_Dimensions_Control. Each row is a caption label plus a value label.
    ''' Each shape method sets the Visible flag and value text of all three rows, so which rows show
    ''' never depends on the shape shown before. A name matching none of the cases leaves every
    ''' label exactly as it was, with no error raised.
    ''' </summary>
    Private Sub IES_Dimension_Selection(ByVal LuminousShape As String, ByVal Unit As String)

        ' Trim only removes surrounding spaces, so " Circular " still reaches Circular. Inner
        ' spelling and spacing must match a case string exactly.
        Select Case LuminousShape.Trim
            Case "Point"
                Call Point(Unit)
            Case "Rectangular"
                Call Rectangular(Unit)
            Case "Rectangular with Luminous Sides"
                Call Rectangular_with_Luminous_Sides(Unit)
            Case "Circular"
                Call Circular(Unit)
            Case "Ellipse"
                Call Ellipse(Unit)
            Case "Vertical Cylinder"
                Call Vertical_Cylinder(Unit)
            Case "Vertical Ellipsoidal Cylinder"
                Call Vertical_Ellipsoidal_Cylinder(Unit)
            Case "Sphere"
                Call Sphere(Unit)
            ' The case string must be spelled as written here, "Spheriod", or this branch is never
            ' taken.
            Case "Ellipsoidal Spheriod"
                Call Ellipsoidal_Spheriod(Unit)
            Case "Horizontal Cylinder along Photometric Horizontal"
                Call Horizontal_Cylinder_along_Photometric_Horizontal(Unit)
            Case "Horizontal Ellipsoidal Cylinder along Photometric Horizontal"
                Call Horizontal_Ellipsoidal_Cylinder_along_Photometric_Horizontal(Unit)
            Case "Horizontal Cylinder Perpendicular to Photometric Horizontal"
                Call Horizontal_Cylinder_Perpendicular_to_Photometric_Horizontal(Unit)
            Case "Horizontal Ellipsoidal Cylinder Perpendicular to Photometric Horizontal"
                Call Horizontal_Ellipsoidal_Cylinder_Perpendicular_to_Photometric_Horizontal(Unit)
            Case "Vertical Circle Facing Photometric Horizontal"
                Call Vertical_Circle_Facing_Photometric_Horizontal(Unit)
            Case "Vertical Ellipse Facing Photometric Horizontal"
                Call Vertical_Ellipse_Facing_Photometric_Horizontal(Unit)
        End Select

    End Sub

    ''' <summary>
    ''' Hides all three rows. Their captions and values are still rewritten, so a later shape that
    ''' turns a row back on also writes its own text for that row.
    ''' </summary>
    Private Sub Point(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Width:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = False
        ' Math.Abs drops the sign before formatting. A stored WidthOfLuminaire of -0.3 with Unit
        ' "feet " yields "0.3 feet", with the decimal separator of the current culture. Unit is
        ' trimmed so exactly one space separates number and unit.
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Lenght:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Shows only the first two rows, Width and the Length row, both with their ordinary captions.
    ''' The Height row is hidden.
    ''' </summary>
    Private Sub Rectangular(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Width:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Lenght:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Shows all three rows with the plain Width, Length and Height captions, each filled from its
    ''' own luminaire value.
    ''' </summary>
    Private Sub Rectangular_with_Luminous_Sides(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Width:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Lenght:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Shows only the first row, captioned "Diameter:" but filled from WidthOfLuminaire. Because
    ''' the width value doubles as the diameter, a stored -0.25 is displayed as "Diameter: 0.25"
    ''' plus the unit.
    ''' </summary>
    Private Sub Circular(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Diameter:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        ' The Length and Height rows are hidden but still written, so switching to a two- or
        ' three-row shape afterwards does not show stale text from an older load.
        IES_Dimensions_Control.lblLuminousArea_Length.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Lenght:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Same layout as Rectangular: the Width and Length rows are visible and the Height row is
    ''' hidden.
    ''' </summary>
    Private Sub Ellipse(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Width:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Lenght:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Uses only two visible rows. The first row is captioned "Diameter:" from WidthOfLuminaire.
    ''' The second, Length, row is recaptioned "Height:" and shows HeightOfLuminaire instead of the
    ''' length value.
    ''' </summary>
    Private Sub Vertical_Cylinder(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Diameter:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

        ' The dedicated Height row stays hidden here. Its value text is still refreshed from
        ' HeightOfLuminaire, the same value the second row already shows.
        IES_Dimensions_Control.lblLuminousArea_Height.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Shows all three rows with plain Width, Length and Height captions, each from its own
    ''' luminaire value, matching Rectangular_with_Luminous_Sides.
    ''' </summary>
    Private Sub Vertical_Ellipsoidal_Cylinder(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Width:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Lenght:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Like Circular, only the first row is shown, captioned "Diameter:" and filled from
    ''' WidthOfLuminaire. Length and Height are hidden.
    ''' </summary>
    Private Sub Sphere(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Diameter:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Lenght:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Shows all three dimension rows with their ordinary captions and the absolute width, length
    ''' and height values.
    ''' </summary>
    Private Sub Ellipsoidal_Spheriod(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Width:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Lenght:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Two visible rows. The first row is captioned "Diameter:" from WidthOfLuminaire. The second
    ''' keeps its length caption and shows LenghtOfLuminaire. The Height row is hidden.
    ''' </summary>
    Private Sub Horizontal_Cylinder_along_Photometric_Horizontal(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Diameter:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Lenght:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Shows all three rows with plain captions. The layout is identical to
    ''' Vertical_Ellipsoidal_Cylinder and Ellipsoidal_Spheriod.
    ''' </summary>
    Private Sub Horizontal_Ellipsoidal_Cylinder_along_Photometric_Horizontal(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Width:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Lenght:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' The two visible rows are swapped compared with the along-horizontal variant. The first row
    ''' keeps "Width:". The second row is captioned "Diameter:" and shows LenghtOfLuminaire. The
    ''' Height row is hidden.
    ''' </summary>
    Private Sub Horizontal_Cylinder_Perpendicular_to_Photometric_Horizontal(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Width:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Diameter:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Shows all three rows. It writes the second caption as "Length:", while most other shape
    ''' methods write "Lenght:", so the caption text differs between shapes.
    ''' </summary>
    Private Sub Horizontal_Ellipsoidal_Cylinder_Perpendicular_to_Photometric_Horizontal(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Width:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Length:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Only the first row shows, captioned "Diameter:" from WidthOfLuminaire. The Length and Height
    ''' rows are hidden but refreshed.
    ''' </summary>
    Private Sub Vertical_Circle_Facing_Photometric_Horizontal(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Diameter:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Length:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Two visible rows. The first is "Width:" from WidthOfLuminaire. The second row is captioned
    ''' "Height:" but filled from LenghtOfLuminaire rather than HeightOfLuminaire. The dedicated
    ''' Height row is hidden.
    ''' </summary>
    Private Sub Vertical_Ellipse_Facing_Photometric_Horizontal(ByVal Unit As String)

        IES_Dimensions_Control.lblLuminousArea_Width.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width.Text = "Width:"
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Width_Value.Text = Math.Abs(WidthOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Length.Visible = True
        ' Only the caption of the second row changes here. The value written just below still
        ' comes from LenghtOfLuminaire.
        IES_Dimensions_Control.lblLuminousArea_Length.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Visible = True
        IES_Dimensions_Control.lblLuminousArea_Length_Value.Text = Math.Abs(LenghtOfLuminaire).ToString & " " & Unit.Trim

        IES_Dimensions_Control.lblLuminousArea_Height.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height.Text = "Height:"
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Visible = False
        IES_Dimensions_Control.lblLuminousArea_Height_Value.Text = Math.Abs(HeightOfLuminaire).ToString & " " & Unit.Trim

    End Sub

    ''' <summary>
    ''' Sets the horizontal and vertical symmetry radio buttons from Original_HType and
    ''' Original_VType. For each recognised value, exactly one button in a group is enabled and
    ''' checked, and the rest of that group is disabled. The user therefore cannot pick a symmetry
    ''' other than the one matching the loaded data. Values outside 0 to 4 for the horizontal type,
    ''' or 0 to 2 for the vertical type, change nothing, so that group keeps whatever enabled and
    ''' checked state it already had. No button is ever set to Checked = False here. Clearing the
    ''' previously checked button relies on Windows Forms unchecking sibling radio buttons that
    ''' share a container.
    ''' </summary>
    Private Sub FillSymmetry()

        'Horizontal Symmetry
        If Original_HType = 0 Then
            ' Original_HType 0 selects rBtn_HorizontalSymmetryType5, the last button, and disables
            ' the other four. Button numbers do not follow the type values in the same order.
            rBtn_HorizontalSymmetryType1.Enabled = False
            rBtn_HorizontalSymmetryType2.Enabled = False
            rBtn_HorizontalSymmetryType3.Enabled = False
            rBtn_HorizontalSymmetryType4.Enabled = False
            ' Checked is set on the one button this branch leaves enabled. Enabling it on the next
            ' line makes it the only selectable horizontal option.
            rBtn_HorizontalSymmetryType5.Checked = True
            rBtn_HorizontalSymmetryType5.Enabled = True
        End If

        ' Original_HType 1 maps to rBtn_HorizontalSymmetryType4. All other horizontal buttons,
        ' including Type5, are disabled.
        If Original_HType = 1 Then
            rBtn_HorizontalSymmetryType1.Enabled = False
            rBtn_HorizontalSymmetryType2.Enabled = False
            rBtn_HorizontalSymmetryType3.Enabled = False
            rBtn_HorizontalSymmetryType4.Checked = True
            rBtn_HorizontalSymmetryType4.Enabled = True
            rBtn_HorizontalSymmetryType5.Enabled = False
        End If

        ' Original_HType 2 maps to rBtn_HorizontalSymmetryType2, the one value whose number
        ' matches its button.
        If Original_HType = 2 Then
            rBtn_HorizontalSymmetryType1.Enabled = False
            rBtn_HorizontalSymmetryType2.Checked = True
            rBtn_HorizontalSymmetryType2.Enabled = True
            rBtn_HorizontalSymmetryType3.Enabled = False
            rBtn_HorizontalSymmetryType4.Enabled = False
            rBtn_HorizontalSymmetryType5.Enabled = False
        End If

        ' Original_HType 3 maps to rBtn_HorizontalSymmetryType3. Buttons 1, 2, 4 and 5 are
        ' disabled.
        If Original_HType = 3 Then
            rBtn_HorizontalSymmetryType1.Enabled = False
            rBtn_HorizontalSymmetryType2.Enabled = False
            rBtn_HorizontalSymmetryType3.Checked = True
            rBtn_HorizontalSymmetryType3.Enabled = True
            rBtn_HorizontalSymmetryType4.Enabled = False
            rBtn_HorizontalSymmetryType5.Enabled = False
        End If

        ' Original_HType 4 maps to rBtn_HorizontalSymmetryType1. Taken together, the five branches
        ' map the values 0, 1, 2, 3, 4 to the buttons 5, 4, 2, 3, 1.
        If Original_HType = 4 Then
            rBtn_HorizontalSymmetryType1.Checked = True
            rBtn_HorizontalSymmetryType1.Enabled = True
            rBtn_HorizontalSymmetryType2.Enabled = False
            rBtn_HorizontalSymmetryType3.Enabled = False
            rBtn_HorizontalSymmetryType4.Enabled = False
            rBtn_HorizontalSymmetryType5.Enabled = False
        End If

        'Vertical Symmetry
        Select Case Original_VType

            ' Original_VType 0 enables and checks rBtn_VerticalSymmetryType1, disabling Type2 and
            ' Type3. Unlike the horizontal group, this is a single Select Case, so only one branch
            ' can run.
            Case 0
                rBtn_VerticalSymmetryType2.Enabled = False
                rBtn_VerticalSymmetryType3.Enabled = False
                rBtn_VerticalSymmetryType1.Checked = True
                rBtn_VerticalSymmetryType1.Enabled = True

            ' Original_VType 1 maps to rBtn_VerticalSymmetryType2. Type1 and Type3 are disabled
            ' after the check is placed.
            Case 1
                rBtn_VerticalSymmetryType2.Checked = True
                rBtn_VerticalSymmetryType2.Enabled = True
                rBtn_VerticalSymmetryType3.Enabled = False
                rBtn_VerticalSymmetryType1.Enabled = False

            ' Original_VType 2 maps to rBtn_VerticalSymmetryType3. With no Case Else, any other
            ' value leaves the vertical buttons untouched.
            Case 2
                rBtn_VerticalSymmetryType2.Enabled = False
                rBtn_VerticalSymmetryType3.Checked = True
                rBtn_VerticalSymmetryType3.Enabled = True
                rBtn_VerticalSymmetryType1.Enabled = False
        End Select


    End Sub

End Class
