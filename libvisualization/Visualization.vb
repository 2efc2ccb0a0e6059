Imports OpenTK.GLControl
Imports libcalculation
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports OpenTK
Imports System.Math
Imports libevaluation
''' <summary>
''' Groups three independent chart painters as nested classes: the polar intensity diagram, the
''' zonal flux chart and the utilisation curves. None of them owns a control. Each exposes methods
''' with the Paint-event signature (sender, PaintEventArgs) that draw onto e.Graphics, so the host
''' wires them to a control's Paint event. The drawing code reads every colour, font, flag and data
''' property on each repaint, so the host must set them all before the first paint.
''' </summary>
Public Class Visualization

    ''' <summary>
    ''' Draws a light-intensity polar diagram on a fixed 600 by 600 pixel layout centred at (300,
    ''' 300), with 0° pointing down and 180° pointing up. CreatePolarDiagramType1_Paint paints the
    ''' grid, the scale labels and the margins. DrawPolarDiagram_Paint then overlays the C0/C180 and
    ''' C90/C270 curves, or DrawAnimatedPolarDiagram_Paint overlays one chosen pair of half-planes.
    ''' Grid and curves share one scale: the maximum intensity lands at 225 px, which is the sixth
    ''' of eight grid circles (6 × 300 / 8), so the grid is painted first and the curves on top.
    ''' </summary>
    Public Class PolarDiagramCreator

        ''' <summary>
        ''' Horizontal (C-plane) angles in degrees, where element i names row i of the intensity
        ''' table. DrawPolarDiagram_Paint draws only the rows whose angle is exactly 0, 90, 180 or
        ''' 270, and the rotating view prints the angles found at its two chosen indices.
        ''' </summary>
        Private _HorizontalAngles() As Double = {}
        ''' <summary>
        ''' Vertical angles in degrees, one per column of the intensity table, listed in the order
        ''' the curve is joined. Values from 0 to 180 are placed on the curve. A value outside that
        ''' range matches no branch, so its point stays at the default (0, 0) and the polyline runs
        ''' to the top-left corner.
        ''' </summary>
        Private _VerticalAngles() As Double = {}
        ''' <summary>
        ''' Intensity values indexed as (horizontal index, vertical index), matching the two angle
        ''' arrays. Every curve point divides one entry by _MaxIntensity. Both curve-drawing methods
        ''' read entry (0, 0) on entry, so the table needs at least one row and one column before
        ''' either of them paints.
        ''' </summary>
        Private _Symmetrized_IntensityTable(,) As Double = {}
        ''' <summary>
        ''' Factor applied only to numbers shown as text: the scale labels and the maximum-intensity
        ''' line. Curve geometry uses the raw table values over _MaxIntensity, so changing this
        ''' factor relabels the scale without moving any curve.
        ''' </summary>
        Private _CandellaMultiplier As Double = 1
        ''' <summary>
        ''' Divisor for every curve radius and the basis of the scale labels. It must be non-zero: a
        ''' zero makes the Double division infinite or NaN, and converting that to an Integer pixel
        ''' coordinate raises an OverflowException. Example: an entry of 600 with a maximum of 1200
        ''' gives a radius of 600 / 1200 × 225 = 112.5 px.
        ''' </summary>
        Private _MaxIntensity As Double = 0
        Private _Original_VType As Integer = 0
        ''' <summary>
        ''' Assigning Nothing to an Integer field stores 0, so both size fields start at zero until
        ''' they are set.
        ''' </summary>
        Private _HeightOfPolarDiagram As Integer = Nothing
        Private _WeightOfPolarDiagram As Integer = Nothing
        Private _TypeOfPolarDiagram As String = ""
        ''' <summary>
        ''' Total luminous flux in lumens. It is printed rounded to whole lumens and is the divisor
        ''' for the "cd/klm" scale, so it must be non-zero whenever that unit is selected.
        ''' </summary>
        Private _TotalFlux_Value As Double = 0
        ''' <summary>
        ''' Unit of the scale labels, also printed after "Values in " in the unit box.
        ''' GetMaxValueOnTheDiagram recognises exactly "cd" and "cd/klm". Any other string leaves
        ''' the scale top at 0, so every scale label reads 0.
        ''' </summary>
        Private _IntensityValuesOnDiagram_Type As String = "cd"
        ''' <summary>
        ''' Row index of the intensity table drawn on the right-hand side of the rotating-plane
        ''' view. The default of -1 is not a valid row. Set it to an index from 0 to the last
        ''' horizontal angle before DrawAnimatedPolarDiagram_Paint runs, or both the table read and
        ''' the label read go out of range.
        ''' </summary>
        Private _Horizontal_HalfPlane1_For_Rotation_Diagram As Integer = -1
        ''' <summary>
        ''' Row index drawn on the left-hand side of the rotating-plane view. The initializer runs
        ''' once at construction, after _HorizontalAngles has become an empty array. It therefore
        ''' computes (0 - 1) / 2 = -0.5, which Integer conversion rounds to even, giving 0.
        ''' Assigning Set_HorizontalAngles later does not recompute it, so set this index
        ''' explicitly.
        ''' </summary>
        Private _Horizontal_HalfPlane2_For_Rotation_Diagram As Integer = (Set_HorizontalAngles.Length - 1) / 2
        ''' <summary>
        ''' Pen colour for the C0 and C180 curves and their legend sample, drawn solid and 2 px
        ''' wide.
        ''' </summary>
        Private _PenColor_For_C0_C180 As Color
        ''' <summary>
        ''' Pen colour for the C90 and C270 curves and their legend sample, drawn 2 px wide with a
        ''' dashed pattern.
        ''' </summary>
        Private _PenColor_For_C90_C270 As Color
        ''' <summary>
        ''' Colour of both half-plane curves and of the legend line in the rotating-plane view.
        ''' </summary>
        Private _PenColor_Under_Rotation As Color
        ''' <summary>
        ''' Colour of the radial rays, the eight main circles and the four axes.
        ''' </summary>
        Private _Diagram_Lines_Color As Color
        ''' <summary>
        ''' Colour of the square frame from (50, 50) to (550, 550).
        ''' </summary>
        Private _Diagram_BorderLines_Color As Color
        Private _ShowMaxIntensity As Boolean = True
        Private _ShowTotalLumen As Boolean = True
        Private _ShowIntensityValues As Boolean = True
        Private _ShowAngles As Boolean = True
        Private _ShowInformationOfPlanes As Boolean = True
        Private _ShowUnit As Boolean = True
        ''' <summary>
        ''' Fills the four 50-pixel margins after the grid is drawn, hiding every ray and circle
        ''' that runs past the frame.
        ''' </summary>
        Private _BackgroundColor As Color
        ''' <summary>
        ''' Fills the framed square before the grid, and the innermost 37.5-px disc after it.
        ''' </summary>
        Private _Diagram_BackgroundColor As Color
        Private _InformationsColor As Color
        Private _ValuesColor As Color
        Private _AnglesColor As Color
        ''' <summary>
        ''' Colour of the 45 fine circles spaced 7.5 px apart.
        ''' </summary>
        Private _Diagram_SubLines_Color As Color
        ''' <summary>
        ''' Font of the scale labels. The unit text and the plane tags are measured with the font
        ''' they are drawn in.
        ''' </summary>
        Private _ValuesFontFamily As Font
        ''' <summary>
        ''' The paint methods read FontFamily, Size and Style from these fonts directly. Each must
        ''' therefore be set while its Show flag is True, and every flag defaults to True; otherwise
        ''' the property access fails with a NullReferenceException.
        ''' </summary>
        Private _AnglesFontFamily As Font
        Private _InformationsFontFamily As Font
        Private _ValuesBackgroundColor As Color
        Private _UnitInformation_Color As Color
        Private _UnitInformation_BackgroundColor As Color
        Private _UnitInformationFontFamily As Font
        ''' <summary>
        ''' A PolarDiagram created together with this creator. Only its pbx_PolarDiagram member is
        ''' touched, being disposed at the start of CreatePolarDiagramType1_Paint.
        ''' </summary>
        Dim PolarDiagramForm As New libevaluation.PolarDiagram

        ''' <summary>
        ''' Fixed layout size read by every drawing method of this class. All hard-coded label
        ''' positions assume this 600 × 600 layout.
        ''' </summary>
        Dim Diagram_WidthSize As Integer = 600
        Dim Diagram_HeightSize As Integer = 600
        ''' <summary>
        ''' The centre, (300, 300), computed once from the size fields above when the object is
        ''' constructed.
        ''' </summary>
        Dim X_CenterPoint As Integer = Diagram_WidthSize / 2
        Dim Y_CenterPoint As Integer = Diagram_HeightSize / 2
        ''' <summary>
        ''' Half the side of the framed square, so the frame runs from 300 - 250 = 50 to 300 + 250 =
        ''' 550 on each axis. That edge is exactly where the 50-pixel margins begin. It is also the
        ''' vertical reach of every radial ray.
        ''' </summary>
        Dim X_PointShift As Integer = 250
        Dim Y_PointShift As Integer = 250


        ''' <summary>
        ''' Scratch end point reused by the two ray loops; each iteration overwrites it, and nothing
        ''' reads it afterwards.
        ''' </summary>
        Dim X_NewPoint As Integer = 0
        Dim Y_NewPoint As Integer = 0
        ''' <summary>
        ''' Radius of the outermost main circle, so main circle k of eight has radius k × 300 / 8 =
        ''' 37.5k px. Circles 7 and 8 (262.5 and 300 px) pass the 250-px frame. The margins are
        ''' painted over them, so only the arcs near the corners stay visible, where the frame
        ''' reaches about 353 px from the centre.
        ''' </summary>
        Dim MaxRadius As Integer = 300
        ''' <summary>
        ''' Array assignment stores the caller's reference, not a copy, so changing an element
        ''' afterwards changes the next repaint.
        ''' </summary>
        Public Property Set_HorizontalAngles() As Double()
            Set(ByVal AngleValues As Double())
                _HorizontalAngles = AngleValues
            End Set
            Get
                Return _HorizontalAngles
            End Get
        End Property
        Public Property Set_VerticalAngles() As Double()
            Set(ByVal AngleValues As Double())
                _VerticalAngles = AngleValues
            End Set
            Get
                Return _VerticalAngles
            End Get
        End Property
        ''' <summary>
        ''' The table's first dimension must match the horizontal angle count and its second the
        ''' vertical angle count, because the loops index it with positions taken from both arrays.
        ''' </summary>
        Public Property Set_IntensityTable() As Double(,)
            Set(ByVal IntensityValues As Double(,))
                _Symmetrized_IntensityTable = IntensityValues
            End Set
            Get
                Return _Symmetrized_IntensityTable
            End Get
        End Property
        ''' <summary>
        ''' Scales only printed numbers, such as a factor turning relative table values into candela
        ''' for the labels.
        ''' </summary>
        Public Property Set_CandellaMultiplier() As Double
            Set(ByVal Value As Double)
                _CandellaMultiplier = Value
            End Set
            Get
                Return _CandellaMultiplier
            End Get
        End Property
        Public Property Set_WeightOfPolarDiagram() As Integer
            Set(ByVal Width As Integer)
                _WeightOfPolarDiagram = Width
            End Set
            Get
                Return _WeightOfPolarDiagram
            End Get
        End Property
        Public Property Set_HeightOfPolarDiagram() As Integer
            Set(ByVal Height As Integer)
                _HeightOfPolarDiagram = Height
            End Set
            Get
                Return _HeightOfPolarDiagram
            End Get
        End Property
        Public Property Set_TypeOfPolarDiagram() As String
            Set(ByVal Value As String)
                _TypeOfPolarDiagram = Value
            End Set
            Get
                Return _TypeOfPolarDiagram
            End Get
        End Property
        ''' <summary>
        ''' The curves divide by this value rather than by the table's largest entry. An entry above
        ''' it lands beyond 225 px: 1.2 times the maximum reaches 270 px, past the 250-px frame, and
        ''' the margin fill hides that part of the curve.
        ''' </summary>
        Public Property Set_MaxIntensity() As Double
            Set(ByVal Value As Double)
                _MaxIntensity = Value
            End Set
            Get
                Return _MaxIntensity
            End Get
        End Property
        Public Property Set_Original_VType() As Integer
            Set(ByVal Value As Integer)
                _Original_VType = Value
            End Set
            Get
                Return _Original_VType
            End Get
        End Property

        ''' <summary>
        ''' Read by the flux line and by the "cd/klm" scale.
        ''' </summary>
        Public Property Set_TotalFlux_Value() As Double
            Set(ByVal Value As Double)
                _TotalFlux_Value = Value
            End Set
            Get
                Return _TotalFlux_Value
            End Get
        End Property

        Public Property Set_IntensityValuesOnDiagram_Type() As String
            Set(ByVal Value As String)
                _IntensityValuesOnDiagram_Type = Value
            End Set
            Get
                Return _IntensityValuesOnDiagram_Type
            End Get
        End Property
        ''' <summary>
        ''' These are row indices, not angles. For example, with horizontal angles 0, 15, ..., 345,
        ''' index 12 is the C180 plane, because 12 × 15 = 180.
        ''' </summary>
        Public Property Set_Horizontal_HalfPlane1_For_Rotation_Diagram() As Integer
            Set(ByVal Value As Integer)
                _Horizontal_HalfPlane1_For_Rotation_Diagram = Value
            End Set
            Get
                Return _Horizontal_HalfPlane1_For_Rotation_Diagram
            End Get
        End Property
        Public Property Set_Horizontal_HalfPlane2_For_Rotation_Diagram() As Integer
            Set(ByVal Value As Integer)
                _Horizontal_HalfPlane2_For_Rotation_Diagram = Value
            End Set
            Get
                Return _Horizontal_HalfPlane2_For_Rotation_Diagram
            End Get
        End Property
        Public Property Set_PenColor_For_C0_C180() As Color
            Set(ByVal Value As Color)
                _PenColor_For_C0_C180 = Value
            End Set
            Get
                Return _PenColor_For_C0_C180
            End Get
        End Property
        Public Property Set_PenColor_For_C90_C270() As Color
            Set(ByVal Value As Color)
                _PenColor_For_C90_C270 = Value
            End Set
            Get
                Return _PenColor_For_C90_C270
            End Get
        End Property
        Public Property Set_PenColor_Under_Rotation() As Color
            Set(ByVal Value As Color)
                _PenColor_Under_Rotation = Value
            End Set
            Get
                Return _PenColor_Under_Rotation
            End Get
        End Property
        Public Property Set_Diagram_Lines_Color() As Color
            Set(ByVal Value As Color)
                _Diagram_Lines_Color = Value
            End Set
            Get
                Return _Diagram_Lines_Color
            End Get
        End Property
        Public Property Set_Diagram_BorderLines_Color() As Color
            Set(ByVal Value As Color)
                _Diagram_BorderLines_Color = Value
            End Set
            Get
                Return _Diagram_BorderLines_Color
            End Get
        End Property
        Public Property Set_Diagram_BackgroundColor() As Color
            Set(ByVal Value As Color)
                _Diagram_BackgroundColor = Value
            End Set
            Get
                Return _Diagram_BackgroundColor
            End Get
        End Property
        Public Property Set_BackgroundColor() As Color
            Set(ByVal Value As Color)
                _BackgroundColor = Value
            End Set
            Get
                Return _BackgroundColor
            End Get
        End Property
        Public Property Set_AnglesColor() As Color
            Set(ByVal Value As Color)
                _AnglesColor = Value
            End Set
            Get
                Return _AnglesColor
            End Get
        End Property
        Public Property Set_ValuesColor() As Color
            Set(ByVal Value As Color)
                _ValuesColor = Value
            End Set
            Get
                Return _ValuesColor
            End Get
        End Property
        Public Property Set_InformationsColor() As Color
            Set(ByVal Value As Color)
                _InformationsColor = Value
            End Set
            Get
                Return _InformationsColor
            End Get
        End Property
        Public Property Set_Diagram_SubLines_Color() As Color
            Set(ByVal Value As Color)
                _Diagram_SubLines_Color = Value
            End Set
            Get
                Return _Diagram_SubLines_Color
            End Get
        End Property
        Public Property Set_AnglesFontFamily() As Font
            Set(ByVal Value As Font)
                _AnglesFontFamily = Value
            End Set
            Get
                Return _AnglesFontFamily
            End Get
        End Property
        Public Property Set_ValuesFontFamily() As Font
            Set(ByVal Value As Font)
                _ValuesFontFamily = Value
            End Set
            Get
                Return _ValuesFontFamily
            End Get
        End Property
        Public Property Set_InformationsFontFamily() As Font
            Set(ByVal Value As Font)
                _InformationsFontFamily = Value
            End Set
            Get
                Return _InformationsFontFamily
            End Get
        End Property
        Public Property Set_ValuesBackgroundColor() As Color
            Set(ByVal Value As Color)
                _ValuesBackgroundColor = Value
            End Set
            Get
                Return _ValuesBackgroundColor
            End Get
        End Property
        Public Property Set_UnitInformation_BackgroundColor() As Color
            Set(ByVal Value As Color)
                _UnitInformation_BackgroundColor = Value
            End Set
            Get
                Return _UnitInformation_BackgroundColor
            End Get
        End Property
        Public Property Set_UnitInformation_Color() As Color
            Set(ByVal Value As Color)
                _UnitInformation_Color = Value
            End Set
            Get
                Return _UnitInformation_Color
            End Get
        End Property
        Public Property Set_UnitInformationFontFamily() As Font
            Set(ByVal Value As Font)
                _UnitInformationFontFamily = Value
            End Set
            Get
                Return _UnitInformationFontFamily
            End Get
        End Property
        ''' <summary>
        ''' Display flags, all True by default. Each guards one block of text in the paint methods,
        ''' and switching it off also removes that block's need for its font.
        ''' </summary>
        Public Property Set_ShowMaxIntensity() As Boolean
            Set(ByVal Value As Boolean)
                _ShowMaxIntensity = Value
            End Set
            Get
                Return _ShowMaxIntensity
            End Get
        End Property
        Public Property Set_ShowTotalLumen() As Boolean
            Set(ByVal Value As Boolean)
                _ShowTotalLumen = Value
            End Set
            Get
                Return _ShowTotalLumen
            End Get
        End Property
        Public Property Set_ShowIntensityValues() As Boolean
            Set(ByVal Value As Boolean)
                _ShowIntensityValues = Value
            End Set
            Get
                Return _ShowIntensityValues
            End Get
        End Property
        Public Property Set_ShowAngles() As Boolean
            Set(ByVal Value As Boolean)
                _ShowAngles = Value
            End Set
            Get
                Return _ShowAngles
            End Get
        End Property
        Public Property Set_ShowInformationOfPlanes() As Boolean
            Set(ByVal Value As Boolean)
                _ShowInformationOfPlanes = Value
            End Set
            Get
                Return _ShowInformationOfPlanes
            End Get
        End Property
        Public Property Set_ShowUnit() As Boolean
            Set(ByVal Value As Boolean)
                _ShowUnit = Value
            End Set
            Get
                Return _ShowUnit
            End Get
        End Property

        ''' <summary>
        ''' Paints the static polar grid: the background square, radial rays every 15°, fine and
        ''' main circles, axes, margins, angle labels, frame and intensity scale. The order matters.
        ''' The margins are filled after the rays and circles so nothing shows beyond the square.
        ''' The frame is drawn after the margins so they do not cover it. The centre disc is cleared
        ''' last, just before the scale labels.
        ''' </summary>
        Public Sub CreatePolarDiagramType1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

            ' Disposes this instance's pbx_PolarDiagram member every time the grid is painted,
            ' before any drawing happens.
            PolarDiagramForm.pbx_PolarDiagram.Dispose()
            ' Ray angles measured from the downward vertical. Angles above 90 have negative
            ' tangents, so the first loop places them on the left as mirrors of the right-hand
            ' set. Together the two loops give rays every 15° in all four quadrants; the axes
            ' themselves are drawn separately.
            Dim Angles() As Integer = {15, 30, 45, 60, 75, 105, 120, 135, 150, 165}

            Dim Target As Integer = GetMaxValueOnTheDiagram() ' Ez a HTable.maxértéke
            Dim DrawPen As Pen = Pens.Black

            Dim myGraphics As System.Drawing.Graphics = e.Graphics
            Dim pen As New Pen(Set_Diagram_BorderLines_Color)
            Dim CircleBorderPen As New Pen(Set_Diagram_SubLines_Color)
            Dim LinesPen As New Pen(Set_Diagram_Lines_Color)

            Dim region1 As New System.Drawing.Rectangle(0, 0, 50, Diagram_HeightSize)
            Dim region2 As New System.Drawing.Rectangle(0, 0, Diagram_WidthSize, 50)
            Dim region3 As New System.Drawing.Rectangle(Diagram_WidthSize - 50, 0, 50, Diagram_HeightSize)
            Dim region4 As New System.Drawing.Rectangle(0, Diagram_HeightSize - 50, Diagram_WidthSize, 100)
            Dim r1 As New Region(region1)
            Dim r2 As New Region(region2)
            Dim r4 As New Region(region4)
            Dim r3 As New Region(region3)

            Dim r5 As New Region(New System.Drawing.Rectangle(50, 50, Diagram_WidthSize - 100, Diagram_HeightSize - 100))
            Dim DiagramBackBrush As New SolidBrush(Set_Diagram_BackgroundColor)
            Dim MarginBrush As New SolidBrush(Set_BackgroundColor)

            myGraphics.FillRegion(DiagramBackBrush, r5)

            For i = 0 To Angles.Length - 1
                ' End point on the bottom frame line: the ray drops 250 px and shifts 250 ×
                ' tan(angle) sideways. For 15° that gives 300 + 67 = 367, and 45° hits the corner
                ' at 550. 60° reaches about 733, past the frame, and the right margin covers the
                ' excess. 105° gives tan = -3.73, landing near -633 on the left as the mirror of
                ' 75°.
                X_NewPoint = X_CenterPoint + Y_PointShift * Math.Tan(Angles(i) / 180 * Math.PI)
                Y_NewPoint = Y_CenterPoint + Y_PointShift
                myGraphics.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, X_NewPoint, Y_NewPoint)
            Next

            For i = 0 To Angles.Length - 1
                ' The same construction turned through the centre: the end point rises 250 px and
                ' the sideways shift is negated. So 15° gives a ray up and to the left, while 165°
                ' gives one up and to the right.
                X_NewPoint = X_CenterPoint - Y_PointShift * Math.Tan(Angles(i) / 180 * Math.PI)
                Y_NewPoint = Y_CenterPoint - Y_PointShift
                myGraphics.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, X_NewPoint, Y_NewPoint)
            Next


            ' 45 fine circles spaced 300 / 40 = 7.5 px, reaching 337.5 px. Every fifth one
            ' coincides with a main circle drawn next (5 × 7.5 = 37.5). Each DrawCircle result
            ' serves as the bounding box for DrawEllipse.
            For i = 1 To 9 * 5
                myGraphics.DrawEllipse(CircleBorderPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), i * MaxRadius / 40))
            Next

            ' Eight main circles at 37.5-px steps. The sixth, at 225 px, is where a curve point
            ' equal to _MaxIntensity lands, and the scale labels put Target at that same ring.
            myGraphics.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 1 * MaxRadius / 8))
            myGraphics.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 2 * MaxRadius / 8))
            myGraphics.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 3 * MaxRadius / 8))
            myGraphics.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 4 * MaxRadius / 8))
            myGraphics.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 5 * MaxRadius / 8))
            myGraphics.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 6 * MaxRadius / 8))
            myGraphics.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 7 * MaxRadius / 8))
            myGraphics.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 8 * MaxRadius / 8))

            ' Axes run from the centre to the picture edges; their outer ends are covered by the
            ' margin fill that follows.
            myGraphics.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, X_CenterPoint, 0)
            myGraphics.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, 0, Y_CenterPoint)
            myGraphics.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, Diagram_WidthSize, Y_CenterPoint)
            myGraphics.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, X_CenterPoint, Diagram_HeightSize)

            ' The margin fill has to stay after all grid drawing, since painting it earlier would
            ' leave rays and circles spilling into the margins.
            myGraphics.FillRegion(MarginBrush, r1)
            myGraphics.FillRegion(MarginBrush, r2)
            myGraphics.FillRegion(MarginBrush, r4)
            myGraphics.FillRegion(MarginBrush, r3)

            ' Fixed pixel positions for the 600 × 600 layout: 0° below, 180° above, 90° at both
            ' sides, and the other angles along the top, bottom and side margins. The labels share
            ' one Font built from only the family and size of Set_AnglesFontFamily, so its style
            ' is not carried over.
            If Set_ShowAngles = True Then
                Dim AnglesFont As New Font(Set_AnglesFontFamily.FontFamily, Set_AnglesFontFamily.Size)
                Dim AnglesBrush As New SolidBrush(Set_AnglesColor)
                myGraphics.DrawString("180 °", AnglesFont, AnglesBrush, New PointF(288, 30))
                myGraphics.DrawString("0 °", AnglesFont, AnglesBrush, New PointF(292, 555))
                myGraphics.DrawString("90 °", AnglesFont, AnglesBrush, New PointF(20, 295))
                myGraphics.DrawString("90 °", AnglesFont, AnglesBrush, New PointF(560, 295))

                myGraphics.DrawString("15 °", AnglesFont, AnglesBrush, New PointF(220, 555))
                myGraphics.DrawString("15 °", AnglesFont, AnglesBrush, New PointF(360, 555))

                myGraphics.DrawString("30 °", AnglesFont, AnglesBrush, New PointF(142, 555))
                myGraphics.DrawString("30 °", AnglesFont, AnglesBrush, New PointF(438, 555))

                myGraphics.DrawString("45 °", AnglesFont, AnglesBrush, New PointF(20, 555))
                myGraphics.DrawString("45 °", AnglesFont, AnglesBrush, New PointF(555, 555))

                myGraphics.DrawString("165 °", AnglesFont, AnglesBrush, New PointF(220, 30))
                myGraphics.DrawString("165 °", AnglesFont, AnglesBrush, New PointF(360, 30))

                myGraphics.DrawString("150 °", AnglesFont, AnglesBrush, New PointF(142, 30))
                myGraphics.DrawString("150 °", AnglesFont, AnglesBrush, New PointF(438, 30))

                myGraphics.DrawString("135 °", AnglesFont, AnglesBrush, New PointF(14, 30))
                myGraphics.DrawString("135 °", AnglesFont, AnglesBrush, New PointF(555, 30))

                myGraphics.DrawString("120 °", AnglesFont, AnglesBrush, New PointF(14, 145))
                myGraphics.DrawString("120 °", AnglesFont, AnglesBrush, New PointF(560, 145))

                myGraphics.DrawString("105 °", AnglesFont, AnglesBrush, New PointF(14, 225))
                myGraphics.DrawString("105 °", AnglesFont, AnglesBrush, New PointF(560, 236))

                myGraphics.DrawString("75 °", AnglesFont, AnglesBrush, New PointF(20, 365))
                myGraphics.DrawString("75 °", AnglesFont, AnglesBrush, New PointF(560, 365))

                myGraphics.DrawString("60 °", AnglesFont, AnglesBrush, New PointF(20, 445))
                myGraphics.DrawString("60 °", AnglesFont, AnglesBrush, New PointF(560, 445))
                AnglesFont.Dispose()
                AnglesBrush.Dispose()
            End If

            ' Frame lines for the left, top, right and bottom edges of the square. They are drawn
            ' after the margin fill so they stay visible on the margin edges.
            myGraphics.DrawLine(pen, X_CenterPoint - X_PointShift, Y_CenterPoint - Y_PointShift, X_CenterPoint - X_PointShift, Y_CenterPoint + Y_PointShift)
            myGraphics.DrawLine(pen, X_CenterPoint - X_PointShift, Y_CenterPoint - Y_PointShift, X_CenterPoint + X_PointShift, Y_CenterPoint - Y_PointShift)
            myGraphics.DrawLine(pen, X_CenterPoint + X_PointShift, Y_CenterPoint - Y_PointShift, X_CenterPoint + X_PointShift, Y_CenterPoint + Y_PointShift)
            myGraphics.DrawLine(pen, X_CenterPoint - X_PointShift, Y_CenterPoint + Y_PointShift, X_CenterPoint + X_PointShift, Y_CenterPoint + Y_PointShift)

            ' Fills the innermost 37.5-px disc with the diagram background, clearing the rays and
            ' fine circles there.
            myGraphics.FillEllipse(DiagramBackBrush, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 1 * MaxRadius / 8))
            DiagramBackBrush.Dispose()
            MarginBrush.Dispose()
            pen.Dispose()
            CircleBorderPen.Dispose()
            LinesPen.Dispose()
            r1.Dispose()
            r2.Dispose()
            r3.Dispose()
            r4.Dispose()
            r5.Dispose()


            ' Scale labels on the vertical axis at k × 37.5 px above and below the centre, for k =
            ' 1 to 6. Each shows round(k × Target × multiplier / 6). Because the curves put the
            ' maximum at 225 px, label k marks k/6 of it on the same scale. Example: Target 1200
            ' with multiplier 1 gives 200, 400, ..., 1200, with 600 at 112.5 px.
            If Set_ShowIntensityValues = True Then
                Dim CandellaData As Double = 0
                Dim MeasureData As SizeF
                Dim Information_X_Position As Single = 0
                Dim Information_Y_Position As Single = 0
                ' A negative shift of 3 px on each axis grows the backing rectangle 3 px past the
                ' measured text on every side, making it text width + 6 by text height + 6.
                Dim Shift_X_For_Information_Rectangle As Single = -3
                Dim Shift_Y_For_Information_Rectangle As Single = -3

                CandellaData = Math.Round(6 * Target * Set_CandellaMultiplier / 6, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_ValuesFontFamily)
                ' Half the measured size is subtracted so the label's centre sits on the axis at
                ' the ring radius. The k = 6 label is centred 225 px above the centre, at y = 75.
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) - (6 * MaxRadius / 8)
                myGraphics.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                myGraphics.DrawString(Trim(CandellaData).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(5 * Target * Set_CandellaMultiplier / 6, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_ValuesFontFamily)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) - (5 * MaxRadius / 8)
                myGraphics.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                myGraphics.DrawString(Trim(CandellaData).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(4 * Target * Set_CandellaMultiplier / 6, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_ValuesFontFamily)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) - (4 * MaxRadius / 8)
                myGraphics.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                myGraphics.DrawString(Trim(CandellaData).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(3 * Target * Set_CandellaMultiplier / 6, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_ValuesFontFamily)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) - (3 * MaxRadius / 8)
                myGraphics.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                myGraphics.DrawString(Trim(CandellaData).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(2 * Target * Set_CandellaMultiplier / 6, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_ValuesFontFamily)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) - (2 * MaxRadius / 8)
                myGraphics.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                myGraphics.DrawString(Trim(CandellaData).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(1 * Target * Set_CandellaMultiplier / 6, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_ValuesFontFamily)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) - (1 * MaxRadius / 8)
                myGraphics.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                myGraphics.DrawString(Trim(CandellaData).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), Information_X_Position, Information_Y_Position)


                ' The same six values again below the centre; only the sign of the vertical offset
                ' changes.
                CandellaData = Math.Round(6 * Target * Set_CandellaMultiplier / 6, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_ValuesFontFamily)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) + (6 * MaxRadius / 8)
                myGraphics.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                myGraphics.DrawString(Trim(CandellaData).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(5 * Target * Set_CandellaMultiplier / 6, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_ValuesFontFamily)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) + (5 * MaxRadius / 8)
                myGraphics.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                myGraphics.DrawString(Trim(CandellaData).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(4 * Target * Set_CandellaMultiplier / 6, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_ValuesFontFamily)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) + (4 * MaxRadius / 8)
                myGraphics.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                myGraphics.DrawString(Trim(CandellaData).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(3 * Target * Set_CandellaMultiplier / 6, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_ValuesFontFamily)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) + (3 * MaxRadius / 8)
                myGraphics.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                myGraphics.DrawString(Trim(CandellaData).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(2 * Target * Set_CandellaMultiplier / 6, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_ValuesFontFamily)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) + (2 * MaxRadius / 8)
                myGraphics.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                myGraphics.DrawString(Trim(CandellaData).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(1 * Target * Set_CandellaMultiplier / 6, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_ValuesFontFamily)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) + (1 * MaxRadius / 8)
                myGraphics.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                myGraphics.DrawString(Trim(CandellaData).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), Information_X_Position, Information_Y_Position)
            End If
        End Sub

        ''' <summary>
        ''' Overlays the intensity curves for the planes whose horizontal angle is exactly 0, 90,
        ''' 180 or 270, on a grid painted beforehand, then adds the unit box, totals and legend.
        ''' Each curve is a polyline with one point per vertical angle, at radius entry /
        ''' _MaxIntensity × 225 px. C0 and C90 go to the right of the vertical axis and C180 and
        ''' C270 to the left. Planes with any other angle are not drawn.
        ''' </summary>
        Public Sub DrawPolarDiagram_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
            Dim myGraphics As System.Drawing.Graphics = e.Graphics
            Dim HouseSide_First_For_X As Integer = 0
            Dim HouseSide_First_For_Y As Integer = 0
            Dim StreetSide_First_For_X As Integer = 0
            Dim StreetSide_First_For_Y As Integer = 0
            ' 225 px is the radius of the maximum intensity. It equals the sixth main grid circle,
            ' which keeps the curves and the scale labels in register.
            Dim PolarDiagramMaxLength_WithoutPower As Integer = 225
            Dim LengthOfIntensityVector As Integer = X_CenterPoint
            Dim LuminousIntensity As Integer =
                Y_CenterPoint +
                Set_IntensityTable(0, 0) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower
            Dim myPen As New Pen(Set_PenColor_For_C0_C180)
            Dim myPen2 As New Pen(Set_PenColor_For_C90_C270)


            Dim J_IncrementValueLimit As Integer = Set_VerticalAngles.Length - 1
            Dim IPlus As Integer = 1
            myPen.Width = 2
            myPen2.Width = 2
            ' Dash pattern values count in pen widths, so at width 2 the C90/C270 pen alternates 2
            ' px of line with 2 px of gap.
            myPen2.DashPattern = {1, 1}

            ' With IPlus at 1, the array holds one point per vertical angle and j / IPlus indexes
            ' it directly.
            Dim PList(J_IncrementValueLimit / IPlus) As Point
            For i = 0 To Set_HorizontalAngles.Length - 1
                ' A fresh array for each plane, so a point left unset by an out-of-range vertical
                ' angle falls back to (0, 0) instead of keeping the previous plane's point.
                ReDim PList(J_IncrementValueLimit / IPlus)
                ' Single-value ranges on the Double angle match only exact values: 0.0 is drawn
                ' but 0.5 is not.
                Select Case Set_HorizontalAngles(i)
                    Case 0 To 0
                        For j = 0 To J_IncrementValueLimit Step IPlus
                            ' A vertical angle of exactly 90 matches the first branch only. Both
                            ' branches give the same point, because for γ above 90, cos(γ - 90) =
                            ' sin γ and -sin(γ - 90) = cos γ. So x = centre + sin γ × r and y =
                            ' centre + cos γ × r throughout, with γ = 0 straight down and 180
                            ' straight up.
                            Select Case Set_VerticalAngles(j)
                                Case 0 To 90
                                    ' Worked point: an entry of 600, a maximum of 1200 and γ = 30
                                    ' give r = 112.5. Then x = 300 + 0.5 × 112.5 = 356.25, stored
                                    ' as 356, and y = 300 + 0.866 × 112.5 = 397.4, stored as 397,
                                    ' since Integer conversion rounds to the nearest whole number.
                                    PList(j / IPlus) = New Point(
                                    X_CenterPoint +
                                    Math.Sin(Set_VerticalAngles(j) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower,
                                    Y_CenterPoint +
                                    Math.Cos(Set_VerticalAngles(j) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower)
                                ' Worked point for γ = 150 with r = 112.5: x = 300 + cos 60° ×
                                ' 112.5 = 356.25, stored as 356, and y = 300 - sin 60° × 112.5 =
                                ' 202.6, stored as 203, above the centre.
                                Case 90 To 180
                                    PList(j / IPlus) = New Point(
                                    X_CenterPoint +
                                    Math.Cos((Set_VerticalAngles(j) - 90) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower,
                                    Y_CenterPoint -
                                    Math.Sin((Set_VerticalAngles(j) - 90) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower)
                            End Select
                        Next
                        ' The points are joined in array order, so the vertical angles need
                        ' ascending order for the curve to trace round without crossing itself.
                        myGraphics.DrawLines(myPen, PList)

                    ' C90 uses the same right-hand layout as C0 but the dashed pen.
                    Case 90 To 90
                        For j = 0 To J_IncrementValueLimit Step IPlus
                            Select Case Set_VerticalAngles(j)
                                Case 0 To 90
                                    PList(j / IPlus) = New Point(
                                    X_CenterPoint +
                                    Math.Sin(Set_VerticalAngles(j) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower,
                                    Y_CenterPoint +
                                    Math.Cos(Set_VerticalAngles(j) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower)
                                Case 90 To 180
                                    PList(j / IPlus) = New Point(
                                    X_CenterPoint +
                                    Math.Cos((Set_VerticalAngles(j) - 90) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower,
                                    Y_CenterPoint -
                                    Math.Sin((Set_VerticalAngles(j) - 90) / 180 * Math.PI) *
                                     Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower)
                            End Select
                        Next
                        myGraphics.DrawLines(myPen2, PList)

                    ' C180 mirrors C0: the horizontal offset is subtracted, so the curve lies left
                    ' of the vertical axis.
                    Case 180 To 180
                        For j = 0 To J_IncrementValueLimit Step IPlus
                            Select Case Set_VerticalAngles(j)
                                Case 0 To 90
                                    PList(j / IPlus) = New Point(
                                    X_CenterPoint -
                                    Math.Sin(Set_VerticalAngles(j) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower,
                                    Y_CenterPoint +
                                    Math.Cos(Set_VerticalAngles(j) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower)
                                Case 90 To 180
                                    PList(j / IPlus) = New Point(
                                    X_CenterPoint -
                                    Math.Cos((Set_VerticalAngles(j) - 90) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower,
                                    Y_CenterPoint -
                                    Math.Sin((Set_VerticalAngles(j) - 90) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower)
                            End Select
                        Next
                        myGraphics.DrawLines(myPen, PList)

                    ' C270 mirrors C90 onto the left-hand side with the dashed pen.
                    Case 270 To 270
                        For j = 0 To J_IncrementValueLimit Step IPlus
                            Select Case Set_VerticalAngles(j)
                                Case 0 To 90
                                    PList(j / IPlus) = New Point(
                                    X_CenterPoint -
                                    Math.Sin(Set_VerticalAngles(j) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower,
                                    Y_CenterPoint +
                                    Math.Cos(Set_VerticalAngles(j) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower)
                                Case 90 To 180
                                    PList(j / IPlus) = New Point(
                                    X_CenterPoint -
                                    Math.Cos((Set_VerticalAngles(j) - 90) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower,
                                    Y_CenterPoint -
                                    Math.Sin((Set_VerticalAngles(j) - 90) / 180 * Math.PI) *
                                    Set_IntensityTable(i, j) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower)
                            End Select
                        Next
                        myGraphics.DrawLines(myPen2, PList)
                End Select
            Next

            ' Unit box placed against the top-right of the frame. Its right edge is at 300 + 300 -
            ' 60 = 540 px and its bottom at 75 px, so x = 540 - text width and y = 75 - text
            ' height.
            If Set_ShowUnit = True Then
                Dim ValueOnDiagram_MeasureText As SizeF
                Dim Speciality As String = "Values in " & Set_IntensityValuesOnDiagram_Type.ToString
                Dim Information_X_Position As Integer = 0
                Dim Information_Y_Position As Integer = 0
                Dim Shift_X_For_Information_Rectangle As Integer = -3
                Dim Shift_Y_For_Information_Rectangle As Integer = -3

                ValueOnDiagram_MeasureText = TextRenderer.MeasureText(Trim(Speciality), Set_UnitInformationFontFamily)

                ' Example: text measuring 120 × 15 starts at (420, 60), and with the 3-px padding
                ' its box spans 417 to 543 by 57 to 78.
                Information_X_Position = X_CenterPoint + (Diagram_WidthSize / 2) - ValueOnDiagram_MeasureText.Width - 60
                Information_Y_Position = Y_CenterPoint - (Diagram_HeightSize / 2) - ValueOnDiagram_MeasureText.Height + 75
                myGraphics.FillRectangle(New SolidBrush(Set_UnitInformation_BackgroundColor), Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, ValueOnDiagram_MeasureText.Width + (2 * (Math.Abs(Shift_X_For_Information_Rectangle))), ValueOnDiagram_MeasureText.Height + (2 * Math.Abs(Shift_Y_For_Information_Rectangle)))
                myGraphics.DrawString(Trim(Speciality).ToString, Set_UnitInformationFontFamily, New SolidBrush(Set_UnitInformation_Color), Information_X_Position, Information_Y_Position)
            End If

            If Set_ShowTotalLumen = True Then
                ' Total flux rounded to whole lumens, written at (350, 590) in the bottom margin.
                myGraphics.DrawString("Total Flux: " & Math.Round(Set_TotalFlux_Value, 0).ToString & " lm", New Font(Set_InformationsFontFamily.FontFamily, Set_InformationsFontFamily.Size, Set_InformationsFontFamily.Style), New SolidBrush(Set_InformationsColor), New PointF(Diagram_WidthSize / 2 + 50, Diagram_HeightSize - 10))
            End If

            If Set_ShowMaxIntensity = True Then
                ' Maximum intensity times the multiplier, always labelled cd whatever the scale
                ' unit, at (350, 615). That is below the 600-px layout, so it shows only on a
                ' drawing surface taller than 600 px.
                myGraphics.DrawString("Maximum Intensity: " & Math.Round(Set_MaxIntensity * Set_CandellaMultiplier, 0).ToString & " cd", New Font(Set_InformationsFontFamily.FontFamily, Set_InformationsFontFamily.Size, Set_InformationsFontFamily.Style), New SolidBrush(Set_InformationsColor), New PointF(Diagram_WidthSize / 2 + 50, Diagram_HeightSize + 15))
            End If

            If Set_ShowInformationOfPlanes = True Then
                ' Legend text at x = 100, with its sample line from 170 to 275 px drawn with the
                ' very pen used for the curves, so colour, width and dashes match.
                myGraphics.DrawString("C0-180", New Font(Set_InformationsFontFamily.FontFamily, Set_InformationsFontFamily.Size, Set_InformationsFontFamily.Style), New SolidBrush(Set_InformationsColor), New PointF(100, Diagram_HeightSize - 10))
                myGraphics.DrawLine(myPen, 170, Diagram_HeightSize - 1, 275, Diagram_HeightSize - 1)
                myGraphics.DrawString("C90-270", New Font(Set_InformationsFontFamily.FontFamily, Set_InformationsFontFamily.Size, Set_InformationsFontFamily.Style), New SolidBrush(Set_InformationsColor), New PointF(100, Diagram_HeightSize + 15))
                myGraphics.DrawLine(myPen2, 170, Diagram_HeightSize + 25, 275, Diagram_HeightSize + 25)
            End If
            myPen.Dispose()
            myPen2.Dispose()

        End Sub

        ''' <summary>
        ''' Draws one pair of half-planes chosen by row index: the HalfPlane1 row right of the
        ''' vertical axis and the HalfPlane2 row left of it, both with the rotation pen. It uses the
        ''' same point formula and 225-px scale as DrawPolarDiagram_Paint. Changing the two indices
        ''' and repainting steps through the planes, and the labels follow because they read the
        ''' angles at those indices.
        ''' </summary>
        Public Sub DrawAnimatedPolarDiagram_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
            Dim myGraphics As System.Drawing.Graphics = e.Graphics
            Dim HouseSide_First_For_X As Integer = 0
            Dim HouseSide_First_For_Y As Integer = 0
            Dim StreetSide_First_For_X As Integer = 0
            Dim StreetSide_First_For_Y As Integer = 0
            Dim PolarDiagramMaxLength_WithoutPower As Integer = 225
            Dim LengthOfIntensityVector As Integer = X_CenterPoint
            Dim LuminousIntensity As Integer =
                Y_CenterPoint +
                Set_IntensityTable(0, 0) * Set_CandellaMultiplier / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower
            Dim myPen As New Pen(Set_PenColor_Under_Rotation)

            Dim HalfPlaneValue1 As Integer = Set_Horizontal_HalfPlane1_For_Rotation_Diagram
            Dim HalfPlaneValue2 As Integer = Set_Horizontal_HalfPlane2_For_Rotation_Diagram

            Dim Text As String = ""
            Dim MeasureText As SizeF
            Dim LocationX As Integer = 0
            Dim LocationY As Integer = 0
            Dim ShiftX As Integer = -3
            Dim ShiftY As Integer = -3
            ' The last vertical index; PointList(Length) therefore allocates one point per
            ' vertical angle.
            Dim Length As Integer = Set_VerticalAngles.Length - 1
            Dim Step_ As Integer = 1
            myPen.Width = 2
            Dim PointList(Length) As Point

            ' Right-hand curve from row HalfPlaneValue1; the x offset is added.
            For i = 0 To Length Step Step_
                Select Case Set_VerticalAngles(i)
                    Case 0 To 90
                        PointList((i / Step_)) = (New Point(
                        X_CenterPoint +
                        Math.Sin(Set_VerticalAngles(i) / 180 * Math.PI) *
                        Set_IntensityTable(HalfPlaneValue1, i) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower,
                        Y_CenterPoint +
                        Math.Cos(Set_VerticalAngles(i) / 180 * Math.PI) *
                        Set_IntensityTable(HalfPlaneValue1, i) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower))
                    Case 90 To 180
                        PointList((i / Step_)) = (New Point(
                        X_CenterPoint +
                        Math.Cos((Set_VerticalAngles(i) - 90) / 180 * Math.PI) *
                        Set_IntensityTable(HalfPlaneValue1, i) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower,
                        Y_CenterPoint -
                        Math.Sin((Set_VerticalAngles(i) - 90) / 180 * Math.PI) *
                        Set_IntensityTable(HalfPlaneValue1, i) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower))
                End Select
            Next
            myGraphics.DrawLines(myPen, PointList)
            ' Reallocation resets every point to (0, 0), so an unmatched vertical angle does not
            ' reuse a point from the right-hand curve.
            ReDim PointList(Length)
            ' Left-hand curve from row HalfPlaneValue2; the x offset is subtracted, mirroring it
            ' across the vertical axis.
            For i = 0 To Length Step Step_
                Select Case Set_VerticalAngles(i)
                    Case 0 To 90
                        PointList((i / Step_)) = (New Point(
                        X_CenterPoint -
                        Math.Sin(Set_VerticalAngles(i) / 180 * Math.PI) *
                        Set_IntensityTable(HalfPlaneValue2, i) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower,
                        Y_CenterPoint +
                        Math.Cos(Set_VerticalAngles(i) / 180 * Math.PI) *
                        Set_IntensityTable(HalfPlaneValue2, i) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower))
                    Case 90 To 180
                        PointList((i / Step_)) = (New Point(
                        X_CenterPoint -
                        Math.Cos((Set_VerticalAngles(i) - 90) / 180 * Math.PI) *
                        Set_IntensityTable(HalfPlaneValue2, i) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower,
                        Y_CenterPoint -
                        Math.Sin((Set_VerticalAngles(i) - 90) / 180 * Math.PI) *
                        Set_IntensityTable(HalfPlaneValue2, i) / Set_MaxIntensity * PolarDiagramMaxLength_WithoutPower))
                End Select
            Next
            myGraphics.DrawLines(myPen, PointList)

            If Set_ShowUnit = True Then
                ' Same unit box and placement as in DrawPolarDiagram_Paint, here measured with the
                ' unit font it is drawn in.
                Text = "Values in " & Set_IntensityValuesOnDiagram_Type.ToString

                MeasureText = TextRenderer.MeasureText(Trim(Text), Set_UnitInformationFontFamily)
                LocationX = X_CenterPoint + (Diagram_WidthSize / 2) - MeasureText.Width - 60
                LocationY = Y_CenterPoint - (Diagram_HeightSize / 2) - MeasureText.Height + 75
                myGraphics.FillRectangle(New SolidBrush(Set_UnitInformation_BackgroundColor), LocationX + ShiftX, LocationY + ShiftY, MeasureText.Width + (2 * Math.Abs(ShiftX)), MeasureText.Height + (2 * Math.Abs(ShiftY)))
                myGraphics.DrawString(Trim(Text).ToString, Set_UnitInformationFontFamily, New SolidBrush(Set_UnitInformation_Color), LocationX, LocationY)
            End If

            If Set_ShowTotalLumen = True Then
                myGraphics.DrawString("Total Flux: " & Math.Round(Set_TotalFlux_Value, 0).ToString & " lm", New Font(Set_InformationsFontFamily.FontFamily, Set_InformationsFontFamily.Size, Set_InformationsFontFamily.Style), New SolidBrush(Set_InformationsColor), New PointF(Diagram_WidthSize / 2 + 50, Diagram_HeightSize - 10))
            End If

            If Set_ShowMaxIntensity = True Then
                myGraphics.DrawString("Maximum Intensity: " & Math.Round(Set_MaxIntensity * Set_CandellaMultiplier, 0).ToString & " cd", New Font(Set_InformationsFontFamily.FontFamily, Set_InformationsFontFamily.Size, Set_InformationsFontFamily.Style), New SolidBrush(Set_InformationsColor), New PointF(Diagram_WidthSize / 2 + 50, Diagram_HeightSize + 15))
            End If

            If Set_ShowInformationOfPlanes = True Then
                ' The legend text joins both plane angles, so rows holding 0 and 180 give
                ' "C0-180". Double.ToString follows the current culture, so 22.5 can print as
                ' "22,5". The text is right-aligned to end 20 px before the sample line at x =
                ' 170, giving x = 150 - text width.
                Text = "C" & Set_HorizontalAngles(HalfPlaneValue1).ToString() & "-" & Set_HorizontalAngles(HalfPlaneValue2).ToString()
                MeasureText = TextRenderer.MeasureText(Trim(Text), Set_InformationsFontFamily)
                LocationX = 170 - MeasureText.Width - 20
                LocationY = Diagram_HeightSize - 10
                myGraphics.DrawString(Trim(Text), Set_InformationsFontFamily, New SolidBrush(Set_InformationsColor), LocationX, LocationY)
                myGraphics.DrawLine(myPen, 170, Diagram_HeightSize - 1, 275, Diagram_HeightSize - 1)

                ' Bottom-left tag naming the left-hand (HalfPlane2) plane. It starts at x = 60
                ' with its bottom at 540 px, so y = 540 - text height.
                Text = "C" & Set_HorizontalAngles(HalfPlaneValue2).ToString()
                MeasureText = TextRenderer.MeasureText(Trim(Text), Set_UnitInformationFontFamily)
                LocationX = X_CenterPoint - (Diagram_HeightSize / 2) + 60
                LocationY = Y_CenterPoint + (Diagram_HeightSize / 2) - MeasureText.Height - 60
                myGraphics.FillRectangle(New SolidBrush(Set_UnitInformation_BackgroundColor), LocationX + ShiftX, LocationY + ShiftY, MeasureText.Width + (2 * Math.Abs(ShiftX)), MeasureText.Height + (2 * Math.Abs(ShiftY)))
                myGraphics.DrawString(Trim(Text).ToString, Set_UnitInformationFontFamily, New SolidBrush(Set_UnitInformation_Color), LocationX, LocationY)

                ' Bottom-right tag naming the right-hand (HalfPlane1) plane, with its right edge
                ' at 540 px.
                Text = "C" & Set_HorizontalAngles(HalfPlaneValue1).ToString()
                MeasureText = TextRenderer.MeasureText(Trim(Text), Set_UnitInformationFontFamily)
                LocationX = X_CenterPoint + (Diagram_WidthSize / 2) - MeasureText.Width - 60
                LocationY = Y_CenterPoint + (Diagram_HeightSize / 2) - MeasureText.Height - 60
                myGraphics.FillRectangle(New SolidBrush(Set_UnitInformation_BackgroundColor), LocationX + ShiftX, LocationY + ShiftY, MeasureText.Width + (2 * Math.Abs(ShiftX)), MeasureText.Height + (2 * Math.Abs(ShiftY)))
                myGraphics.DrawString(Trim(Text).ToString, Set_UnitInformationFontFamily, New SolidBrush(Set_UnitInformation_Color), LocationX, LocationY)
            End If

        End Sub

        ''' <summary>
        ''' Value placed at the outermost scale label. "cd" uses the maximum intensity, while
        ''' "cd/klm" uses maximum × 1000 / total flux, so 500 cd from 2000 lm gives 250. Storing
        ''' into an Integer rounds halves to even, so 1234.5 becomes 1234. A total flux of 0 makes
        ''' the division infinite and the conversion throw. With no declared return type, the
        ''' Integer travels as Object.
        ''' </summary>
        Function GetMaxValueOnTheDiagram()
            Dim Target As Integer = 0
            Select Case Set_IntensityValuesOnDiagram_Type
                Case "cd"
                    Target = Set_MaxIntensity
                Case "cd/klm"
                    Target = Set_MaxIntensity * 1000 / Set_TotalFlux_Value
            End Select
            Return Target
        End Function

    End Class

    ''' <summary>
    ''' Draws the zonal flux chart on a 550 × 500 surface centred at (275, 275), with 0° down and
    ''' 225 px as the full radius. Zone values come from column 2 of a DataGridView, rows 1 to 10,
    ''' one row per zone. DrawLCSDiagramValue fills the background and one sector per zone sized by
    ''' its value. DrawLCSDiagram draws rings, boundary rays and labels. The sector method paints
    ''' over the whole surface, so on a shared surface it must run before the grid method.
    ''' </summary>
    Public Class LCSDiagram
        Public Property Set_AngleInformationFont() As Font
            Set(ByVal Value As Font)
                _AngleInformationFont = Value
            End Set
            Get
                Return _AngleInformationFont
            End Get
        End Property
        Public Property Set_AngleInformationColor() As Color
            Set(ByVal Value As Color)
                _AngleInformationColor = Value
            End Set
            Get
                Return _AngleInformationColor
            End Get
        End Property
        Public Property Set_AreaInformationFont() As Font
            Set(ByVal Value As Font)
                _AreaInformationFont = Value
            End Set
            Get
                Return _AreaInformationFont
            End Get
        End Property
        Public Property Set_AreaInformationColor() As Color
            Set(ByVal Value As Color)
                _AreaInformationColor = Value
            End Set
            Get
                Return _AreaInformationColor
            End Get
        End Property
        Public Property Set_FluxValueInformationFont() As Font
            Set(ByVal Value As Font)
                _FluxValueInformationFont = Value
            End Set
            Get
                Return _FluxValueInformationFont
            End Get
        End Property
        Public Property Set_FluxValueInformationColor() As Color
            Set(ByVal Value As Color)
                _FluxValueInformationColor = Value
            End Set
            Get
                Return _FluxValueInformationColor
            End Get
        End Property
        Public Property Set_SideInformationFont() As Font
            Set(ByVal Value As Font)
                _SideInformationFont = Value
            End Set
            Get
                Return _SideInformationFont
            End Get
        End Property
        Public Property Set_SideInformationColor() As Color
            Set(ByVal Value As Color)
                _SideInformationColor = Value
            End Set
            Get
                Return _SideInformationColor
            End Get
        End Property
        Public Property Set_FL_BackGroundColor() As Color
            Set(ByVal Value As Color)
                _FL_BackgroundColor = Value
            End Set
            Get
                Return _FL_BackgroundColor
            End Get
        End Property
        Public Property Set_FM_BackGroundColor() As Color
            Set(ByVal Value As Color)
                _FM_BackgroundColor = Value
            End Set
            Get
                Return _FM_BackgroundColor
            End Get
        End Property
        Public Property Set_FH_BackGroundColor() As Color
            Set(ByVal Value As Color)
                _FH_BackgroundColor = Value
            End Set
            Get
                Return _FH_BackgroundColor
            End Get
        End Property
        Public Property Set_FVH_BackGroundColor() As Color
            Set(ByVal Value As Color)
                _FVH_BackgroundColor = Value
            End Set
            Get
                Return _FVH_BackgroundColor
            End Get
        End Property
        Public Property Set_BL_BackGroundColor() As Color
            Set(ByVal Value As Color)
                _BL_BackgroundColor = Value
            End Set
            Get
                Return _BL_BackgroundColor
            End Get
        End Property
        Public Property Set_BM_BackGroundColor() As Color
            Set(ByVal Value As Color)
                _BM_BackgroundColor = Value
            End Set
            Get
                Return _BM_BackgroundColor
            End Get
        End Property
        Public Property Set_BH_BackGroundColor() As Color
            Set(ByVal Value As Color)
                _BH_BackgroundColor = Value
            End Set
            Get
                Return _BH_BackgroundColor
            End Get
        End Property
        Public Property Set_BVH_BackGroundColor() As Color
            Set(ByVal Value As Color)
                _BVH_BackgroundColor = Value
            End Set
            Get
                Return _BVH_BackgroundColor
            End Get
        End Property
        Public Property Set_UL_BackGroundColor() As Color
            Set(ByVal Value As Color)
                _UL_BackgroundColor = Value
            End Set
            Get
                Return _UL_BackgroundColor
            End Get
        End Property
        Public Property Set_UH_BackGroundColor() As Color
            Set(ByVal Value As Color)
                _UH_BackgroundColor = Value
            End Set
            Get
                Return _UH_BackgroundColor
            End Get
        End Property
        ''' <summary>
        ''' Grid read on every paint, with no copy taken. Rows 1 to 10 of column index 2 must exist
        ''' and hold numbers, so at least 11 rows are needed.
        ''' </summary>
        Public Property Set_LCSParameters_DataGridView() As DataGridView
            Set(ByVal Value As DataGridView)
                LCSParameters_DataGridView = Value
            End Set
            Get
                Return LCSParameters_DataGridView
            End Get
        End Property
        Public Property Set_BackGroundColor() As Color
            Set(ByVal Value As Color)
                _BackGroundColor = Value
            End Set
            Get
                Return _BackGroundColor
            End Get
        End Property
        Public Property Set_LinesColor() As Color
            Set(ByVal Value As Color)
                _LinesColor = Value
            End Set
            Get
                Return _LinesColor
            End Get
        End Property
        Public Property Set_FluxValues_BackgroundColor() As Color
            Set(ByVal Value As Color)
                _FluxValues_BackgroundColor = Value
            End Set
            Get
                Return _FluxValues_BackgroundColor
            End Get
        End Property
        Public Property Set_Show_AreaInformations() As Boolean
            Set(ByVal Value As Boolean)
                _Show_AreaInformations = Value
            End Set
            Get
                Return _Show_AreaInformations
            End Get
        End Property
        Public Property Set_Show_AngleInformations() As Boolean
            Set(ByVal Value As Boolean)
                _Show_AngleInformations = Value
            End Set
            Get
                Return _Show_AngleInformations
            End Get
        End Property
        Public Property Set_Show_ValueInformations() As Boolean
            Set(ByVal Value As Boolean)
                _Show_ValueInformations = Value
            End Set
            Get
                Return _Show_ValueInformations
            End Get
        End Property
        Public Property Set_Show_SideInformations() As Boolean
            Set(ByVal Value As Boolean)
                _Show_SideInformations = Value
            End Set
            Get
                Return _Show_SideInformations
            End Get
        End Property
        Public Property Set_Diagram_Width() As Integer
            Set(ByVal Value As Integer)
                _Diagram_Width = Value
            End Set
            Get
                Return _Diagram_Width
            End Get
        End Property
        Public Property Set_Diagram_Height() As Integer
            Set(ByVal Value As Integer)
                _Diagram_Height = Value
            End Set
            Get
                Return _Diagram_Height
            End Get
        End Property

        Dim LCSParameters_DataGridView As DataGridView
        ''' <summary>
        ''' Centre of both the rings and the sectors. The 225-px radius fits within the 550 × 500
        ''' surface on every side.
        ''' </summary>
        Dim X_CenterPoint As Integer = 275
        Dim Y_CenterPoint As Integer = 275
        Dim _AngleInformationFont As Font
        Dim _AngleInformationColor As Color
        Dim _AreaInformationFont As Font
        Dim _AreaInformationColor As Color
        Dim _SideInformationFont As Font
        Dim _SideInformationColor As Color
        Dim _FluxValueInformationFont As Font
        Dim _FluxValueInformationColor As Color
        Dim _FL_BackgroundColor As Color
        Dim _FM_BackgroundColor As Color
        Dim _FH_BackgroundColor As Color
        Dim _FVH_BackgroundColor As Color
        Dim _BL_BackgroundColor As Color
        Dim _BM_BackgroundColor As Color
        Dim _BH_BackgroundColor As Color
        Dim _BVH_BackgroundColor As Color
        Dim _UL_BackgroundColor As Color
        Dim _UH_BackgroundColor As Color
        Dim _BackGroundColor As Color
        Dim _LinesColor As Color
        Dim _FluxValues_BackgroundColor As Color
        Dim _Show_AreaInformations As Boolean
        Dim _Show_AngleInformations As Boolean
        Dim _Show_ValueInformations As Boolean
        Dim _Show_SideInformations As Boolean
        ''' <summary>
        ''' Size of the background fill in DrawLCSDiagramValue; the height also places the unit
        ''' caption 20 px above the bottom.
        ''' </summary>
        Dim _Diagram_Width As Integer = 550
        Dim _Diagram_Height As Integer = 500


        ''' <summary>
        ''' Draws the static overlay: five rings, axes, zone boundary rays, side captions, angle and
        ''' zone labels, and the value scale. It does not clear the surface, so whatever is already
        ''' painted, such as the sectors from DrawLCSDiagramValue, stays visible beneath the lines.
        ''' </summary>
        Public Sub DrawLCSDiagram(ByVal sender As Object, ByVal e As PaintEventArgs)
            Dim Graphic As System.Drawing.Graphics = e.Graphics
            Dim SideInformationBrush As New SolidBrush(Set_SideInformationColor)
            Dim AngleInformationBrush As New SolidBrush(Set_AngleInformationColor)
            Dim AreaInformationBrush As New SolidBrush(Set_AreaInformationColor)
            Dim FluxValues_BackgroundBrush As New SolidBrush(Set_FluxValues_BackgroundColor)
            Dim FluxValueInformationBrush As New SolidBrush(Set_FluxValueInformationColor)
            ' Boundary angles in degrees from the downward vertical for the lower zones; each is
            ' drawn on both sides of the axis.
            Dim LineCounter As Integer() = {30, 60, 80}
            Dim FirstHouseSideValue As Integer = 0
            Dim SecondHouseSideValue As Integer = 0
            ' Full radius of 225 px. Ring k of five sits at 45k px, and the sectors use the same
            ' 225 px for the maximum value, so rings and sector radii share a scale.
            Dim MaxLengthOfTheDiagram As Integer = 225


            Dim UnitsOnTheLCSDiagram As Integer = 10


            Dim LinesPen As New Pen(Set_LinesColor)
            Graphic.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 1 * MaxLengthOfTheDiagram / 5))
            Graphic.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 2 * MaxLengthOfTheDiagram / 5))
            Graphic.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 3 * MaxLengthOfTheDiagram / 5))
            Graphic.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 4 * MaxLengthOfTheDiagram / 5))
            Graphic.DrawEllipse(LinesPen, DefaultFunctions.Draws.DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), 5 * MaxLengthOfTheDiagram / 5))
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, X_CenterPoint, Y_CenterPoint - MaxLengthOfTheDiagram)
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, X_CenterPoint, Y_CenterPoint + MaxLengthOfTheDiagram)
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, X_CenterPoint - MaxLengthOfTheDiagram, Y_CenterPoint)
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, X_CenterPoint + MaxLengthOfTheDiagram, Y_CenterPoint)

            ' FirstHouseSideValue and SecondHouseSideValue carry the x and y of each ray's end
            ' point. For 30°: x = 275 + 225 × 0.5 = 387.5, rounded to even as 388, and y = 275 +
            ' 225 × 0.866 = 469.9, stored as 470.
            FirstHouseSideValue = X_CenterPoint + MaxLengthOfTheDiagram * Sin(LineCounter(0) / 180 * PI)
            SecondHouseSideValue = Y_CenterPoint + MaxLengthOfTheDiagram * Cos(LineCounter(0) / 180 * PI)
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, FirstHouseSideValue, SecondHouseSideValue)
            FirstHouseSideValue = X_CenterPoint + MaxLengthOfTheDiagram * Sin(LineCounter(1) / 180 * PI)
            SecondHouseSideValue = Y_CenterPoint + MaxLengthOfTheDiagram * Cos(LineCounter(1) / 180 * PI)
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, FirstHouseSideValue, SecondHouseSideValue)
            FirstHouseSideValue = X_CenterPoint + MaxLengthOfTheDiagram * Sin(LineCounter(2) / 180 * PI)
            SecondHouseSideValue = Y_CenterPoint + MaxLengthOfTheDiagram * Cos(LineCounter(2) / 180 * PI)
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, FirstHouseSideValue, SecondHouseSideValue)
            ' The same three rays mirrored to the left by subtracting the horizontal offset.
            FirstHouseSideValue = X_CenterPoint - MaxLengthOfTheDiagram * Sin(LineCounter(0) / 180 * PI)
            SecondHouseSideValue = Y_CenterPoint + MaxLengthOfTheDiagram * Cos(LineCounter(0) / 180 * PI)
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, FirstHouseSideValue, SecondHouseSideValue)
            FirstHouseSideValue = X_CenterPoint - MaxLengthOfTheDiagram * Sin(LineCounter(1) / 180 * PI)
            SecondHouseSideValue = Y_CenterPoint + MaxLengthOfTheDiagram * Cos(LineCounter(1) / 180 * PI)
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, FirstHouseSideValue, SecondHouseSideValue)
            FirstHouseSideValue = X_CenterPoint - MaxLengthOfTheDiagram * Sin(LineCounter(2) / 180 * PI)
            SecondHouseSideValue = Y_CenterPoint + MaxLengthOfTheDiagram * Cos(LineCounter(2) / 180 * PI)
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, FirstHouseSideValue, SecondHouseSideValue)

            ' Left-hand rays 10° above and below the horizontal. Above gives x = 275 - 225 × cos
            ' 10° ≈ 53 and y = 275 - 39 ≈ 236; the -10° ray ends at y ≈ 314.
            FirstHouseSideValue = X_CenterPoint - MaxLengthOfTheDiagram * Cos(10 / 180 * PI)
            SecondHouseSideValue = Y_CenterPoint - MaxLengthOfTheDiagram * Sin(10 / 180 * PI)
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, FirstHouseSideValue, SecondHouseSideValue)
            FirstHouseSideValue = X_CenterPoint - MaxLengthOfTheDiagram * Cos(-10 / 180 * PI)
            SecondHouseSideValue = Y_CenterPoint - MaxLengthOfTheDiagram * Sin(-10 / 180 * PI)
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, FirstHouseSideValue, SecondHouseSideValue)

            ' cos 170° is negative, so this end point lands on the right at about (497, 236), 10°
            ' above the horizontal.
            FirstHouseSideValue = X_CenterPoint - MaxLengthOfTheDiagram * Cos(170 / 180 * PI)
            SecondHouseSideValue = Y_CenterPoint - MaxLengthOfTheDiagram * Sin(170 / 180 * PI)
            Graphic.DrawLine(LinesPen, X_CenterPoint, Y_CenterPoint, FirstHouseSideValue, SecondHouseSideValue)
            LinesPen.Dispose()

            ' Captions at fixed corners: house side at (10, 10), left, and street side at (480,
            ' 10), right.
            If Set_Show_SideInformations = True Then
                Graphic.DrawString("House Side", Set_SideInformationFont, SideInformationBrush, 10, 10)
                Graphic.DrawString("Street Side", Set_SideInformationFont, SideInformationBrush, 480, 10)
            End If

            If Set_Show_AngleInformations = True Then

                ' Angle labels sit at their angle just outside the outer ring: 10 px further out
                ' on the right, 30 px on the left. Text extends rightwards from its anchor, and
                ' the larger left offset keeps those labels clear of the ring.
                Graphic.DrawString("0°", Set_AngleInformationFont, AngleInformationBrush, X_CenterPoint + MaxLengthOfTheDiagram * Sin(0) - 5, Y_CenterPoint + MaxLengthOfTheDiagram * Cos(0) + 10)

                Graphic.DrawString("30°", Set_AngleInformationFont, AngleInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 10) * Sin(30 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(30 / 180 * PI) + 5)

                Graphic.DrawString("60°", Set_AngleInformationFont, AngleInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 10) * Sin(60 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(60 / 180 * PI))

                Graphic.DrawString("80°", Set_AngleInformationFont, AngleInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 10) * Sin(80 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(80 / 180 * PI) - 3)

                Graphic.DrawString("90°", Set_AngleInformationFont, AngleInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 10) * Sin(90 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(90 / 180 * PI) - 5)

                Graphic.DrawString("100°", Set_AngleInformationFont, AngleInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 10) * Sin(100 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(100 / 180 * PI) - 10)

                Graphic.DrawString("180°", Set_AngleInformationFont, AngleInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 10) * Sin(180 / 180 * PI) - 12, Y_CenterPoint + MaxLengthOfTheDiagram * Cos(180 / 180 * PI) - 20)

                Graphic.DrawString("30°", Set_AngleInformationFont, AngleInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 30) * Sin(-30 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(-30 / 180 * PI) + 5)

                Graphic.DrawString("60°", Set_AngleInformationFont, AngleInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 30) * Sin(-60 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(-60 / 180 * PI))

                Graphic.DrawString("80°", Set_AngleInformationFont, AngleInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 30) * Sin(-80 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(-80 / 180 * PI) - 3)

                Graphic.DrawString("90°", Set_AngleInformationFont, AngleInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 30) * Sin(-90 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(-90 / 180 * PI) - 5)

                Graphic.DrawString("100°", Set_AngleInformationFont, AngleInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 30) * Sin(-100 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(-100 / 180 * PI) - 10)
            End If

            ' Zone names sit at the middle of each zone. The right side gets FL at 15°, FM at 45°,
            ' FH at 70° and FVH at 85°, and the left side gets the B names at the same angles. UL
            ' goes at 95° and UH at 140° on both sides.
            If Set_Show_AreaInformations = True Then
                Graphic.DrawString("FL", Set_AreaInformationFont, AreaInformationBrush, X_CenterPoint + MaxLengthOfTheDiagram * Sin(15 / 180 * PI) - 5, Y_CenterPoint + MaxLengthOfTheDiagram * Cos(15 / 180 * PI) + 10)

                Graphic.DrawString("FM", Set_AreaInformationFont, AreaInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 10) * Sin(45 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(45 / 180 * PI) + 5)

                Graphic.DrawString("FH", Set_AreaInformationFont, AreaInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 10) * Sin(70 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(70 / 180 * PI))

                Graphic.DrawString("FVH", Set_AreaInformationFont, AreaInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 10) * Sin(85 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(85 / 180 * PI) - 3)

                Graphic.DrawString("UL", Set_AreaInformationFont, AreaInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 10) * Sin(95 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(95 / 180 * PI) - 5)

                Graphic.DrawString("UH", Set_AreaInformationFont, AreaInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 10) * Sin(140 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(140 / 180 * PI) - 15)

                Graphic.DrawString("BL", Set_AreaInformationFont, AreaInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 30) * Sin(-15 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(-15 / 180 * PI) + 10)

                Graphic.DrawString("BM", Set_AreaInformationFont, AreaInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 30) * Sin(-45 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(-45 / 180 * PI) + 5)

                Graphic.DrawString("BH", Set_AreaInformationFont, AreaInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 30) * Sin(-70 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(-70 / 180 * PI))

                Graphic.DrawString("BVH", Set_AreaInformationFont, AreaInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 30) * Sin(-85 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(-85 / 180 * PI) - 3)

                Graphic.DrawString("UL", Set_AreaInformationFont, AreaInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 30) * Sin(-95 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(-95 / 180 * PI) - 5)

                Graphic.DrawString("UH", Set_AreaInformationFont, AreaInformationBrush, X_CenterPoint + (MaxLengthOfTheDiagram + 30) * Sin(-140 / 180 * PI), Y_CenterPoint + MaxLengthOfTheDiagram * Cos(-140 / 180 * PI) - 15)
            End If


            ' Scale labels above the centre at k × 45 px for k = 1 to 5, each reading round(k ×
            ' Target / 5). Example: a maximum of 1000 gives 200 at 45 px up to 1000 at 225 px,
            ' matching the sector radii, which put the maximum at 225 px.
            If Set_Show_ValueInformations = True Then
                ' The maximum is already a whole number, so rounding keeps it unchanged.
                Dim Target As Integer = Math.Round(MaxLCSValueInDataGridView, 0)
                Dim CandellaData As Double = 0
                Dim MeasureData As SizeF
                Dim Information_X_Position As Single = 0
                Dim Information_Y_Position As Single = 0
                Dim Shift_X_For_Information_Rectangle As Single = -3
                Dim Shift_Y_For_Information_Rectangle As Single = -3

                CandellaData = Math.Round(5 * Target / 5, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_FluxValueInformationFont)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) - MaxLengthOfTheDiagram
                Graphic.FillRectangle(FluxValues_BackgroundBrush, Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                Graphic.DrawString(Trim(CandellaData).ToString, Set_FluxValueInformationFont, FluxValueInformationBrush, Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(4 * Target / 5, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_FluxValueInformationFont)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) - (4 * MaxLengthOfTheDiagram / 5)
                Graphic.FillRectangle(FluxValues_BackgroundBrush, Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                Graphic.DrawString(Trim(CandellaData).ToString, Set_FluxValueInformationFont, FluxValueInformationBrush, Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(3 * Target / 5, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_FluxValueInformationFont)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) - (3 * MaxLengthOfTheDiagram / 5)
                Graphic.FillRectangle(FluxValues_BackgroundBrush, Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                Graphic.DrawString(Trim(CandellaData).ToString, Set_FluxValueInformationFont, FluxValueInformationBrush, Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(2 * Target / 5, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_FluxValueInformationFont)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) - (2 * MaxLengthOfTheDiagram / 5)
                Graphic.FillRectangle(FluxValues_BackgroundBrush, Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                Graphic.DrawString(Trim(CandellaData).ToString, Set_FluxValueInformationFont, FluxValueInformationBrush, Information_X_Position, Information_Y_Position)

                CandellaData = Math.Round(1 * Target / 5, 0)
                MeasureData = TextRenderer.MeasureText(Trim(CandellaData), Set_FluxValueInformationFont)
                Information_X_Position = X_CenterPoint - (MeasureData.Width / 2)
                Information_Y_Position = Y_CenterPoint - (MeasureData.Height / 2) - (1 * MaxLengthOfTheDiagram / 5)
                Graphic.FillRectangle(FluxValues_BackgroundBrush, Information_X_Position + Shift_X_For_Information_Rectangle, Information_Y_Position + Shift_Y_For_Information_Rectangle, MeasureData.Width + Math.Abs(Shift_X_For_Information_Rectangle * 2), MeasureData.Height + Math.Abs(Shift_Y_For_Information_Rectangle * 2))
                Graphic.DrawString(Trim(CandellaData).ToString, Set_FluxValueInformationFont, FluxValueInformationBrush, Information_X_Position, Information_Y_Position)

                ' The caption sits 20 px above the diagram height, at (10, 480) with the default
                ' size.
                Graphic.DrawString("Values on the diagram in lm.", Set_FluxValueInformationFont, FluxValueInformationBrush, 10, Set_Diagram_Height - 20)
            End If
            SideInformationBrush.Dispose()
            AngleInformationBrush.Dispose()
            AreaInformationBrush.Dispose()
            FluxValues_BackgroundBrush.Dispose()
            FluxValueInformationBrush.Dispose()
        End Sub

        ''' <summary>
        ''' Paints the background, then one filled sector per zone. FillPie measures angles
        ''' clockwise from the positive x axis, with y pointing down, so 90° points straight down
        ''' and a negative sweep turns towards the right-hand side. Each sector radius is the zone's
        ''' value over the largest value, times 225 px. Every call repaints the whole surface from
        ''' scratch.
        ''' </summary>
        Public Sub DrawLCSDiagramValue(ByVal sender As Object, ByVal e As PaintEventArgs)
            ' Each zone below sets this brush to its configured colour.
            Dim Brush As New SolidBrush(Drawing.Color.FromArgb(138, 255, 141))
            Dim Angle As Single = 90
            Dim HouseSide2 As Single = -30
            Dim Length As Integer = 0
            Dim Max As Integer = MaxLCSValueInDataGridView()
            Dim Graphic As System.Drawing.Graphics = e.Graphics

            '<---------------- Half-Planes    -----------------> '
            Dim BackRegion As New Region(New Rectangle(0, 0, Set_Diagram_Width, Set_Diagram_Height))
            Brush.Color = Set_BackGroundColor
            Graphic.FillRegion(Brush, BackRegion)
            BackRegion.Dispose()
            ' FL: from 90° down to 60°, covering 0° to 30° from straight down on the right, from
            ' row 1.
            Brush.Color = Set_FL_BackGroundColor
            Angle = 90
            HouseSide2 = -30
            ' Example: a value of 300 with a maximum of 1000 gives 300 / 1000 × 225 = 67.5, which
            ' rounds to even as 68 px. A maximum of 0 makes the division non-finite, and the
            ' Integer conversion throws.
            Length = (LCSParameters_DataGridView.Rows(1).Cells(2).Value / Max * 225)
            ' A zero length is replaced by a 1-px radius, so the bounding box is 2 × 2 instead of
            ' empty.
            If Length = 0 Then : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), 1), Angle, HouseSide2) : Else : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), Length), Angle, HouseSide2) : End If

            ' FM covers 60° to 30°, which is 30° to 60° from straight down on the right, from row
            ' 2.
            Brush.Color = Set_FM_BackGroundColor
            Angle = 60
            HouseSide2 = -30
            Length = (LCSParameters_DataGridView.Rows(2).Cells(2).Value / Max * 225)
            If Length = 0 Then : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), 1), Angle, HouseSide2) : Else : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), Length), Angle, HouseSide2) : End If

            ' FH covers 30° to 10°, which is 60° to 80° from straight down on the right, from row
            ' 3.
            Brush.Color = Set_FH_BackGroundColor
            Angle = 30
            HouseSide2 = -20
            Length = (LCSParameters_DataGridView.Rows(3).Cells(2).Value / Max * 225)
            If Length = 0 Then : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), 1), Angle, HouseSide2) : Else : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), Length), Angle, HouseSide2) : End If

            ' FVH covers 10° to 0°, the last 10° below the right horizontal, from row 4.
            Brush.Color = Set_FVH_BackGroundColor
            Angle = 10
            HouseSide2 = -10
            Length = (LCSParameters_DataGridView.Rows(4).Cells(2).Value / Max * 225)
            If Length = 0 Then : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), 1), Angle, HouseSide2) : Else : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), Length), Angle, HouseSide2) : End If

            ' BL turns positive, from 90° to 120°: 0° to 30° from straight down on the left, from
            ' row 5.
            Brush.Color = Set_BL_BackGroundColor
            Angle = 90
            HouseSide2 = 30
            Length = (LCSParameters_DataGridView.Rows(5).Cells(2).Value / Max * 225)
            If Length = 0 Then : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), 1), Angle, HouseSide2) : Else : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), Length), Angle, HouseSide2) : End If

            ' BM covers 120° to 150° on the left, from row 6.
            Brush.Color = Set_BM_BackGroundColor
            Angle = 120
            HouseSide2 = 30
            Length = (LCSParameters_DataGridView.Rows(6).Cells(2).Value / Max * 225)
            If Length = 0 Then : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), 1), Angle, HouseSide2) : Else : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), Length), Angle, HouseSide2) : End If

            ' BH covers 150° to 170° on the left, from row 7.
            Brush.Color = Set_BH_BackGroundColor
            Angle = 150
            HouseSide2 = 20
            Length = (LCSParameters_DataGridView.Rows(7).Cells(2).Value / Max * 225)
            If Length = 0 Then : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), 1), Angle, HouseSide2) : Else : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), Length), Angle, HouseSide2) : End If

            ' BVH covers 170° to 180°, the last 10° below the left horizontal, from row 8.
            Brush.Color = Set_BVH_BackGroundColor
            Angle = 170
            HouseSide2 = 10
            Length = (LCSParameters_DataGridView.Rows(8).Cells(2).Value / Max * 225)
            If Length = 0 Then : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), 1), Angle, HouseSide2) : Else : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), Length), Angle, HouseSide2) : End If

            ' UL on the left, from 180° to 190°: the first 10° above the horizontal, from row 9.
            Brush.Color = Set_UL_BackGroundColor
            Angle = 180
            HouseSide2 = 10
            Length = (LCSParameters_DataGridView.Rows(9).Cells(2).Value / Max * 225)
            If Length = 0 Then : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), 1), Angle, HouseSide2) : Else : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), Length), Angle, HouseSide2) : End If

            ' UL again on the right, from 350° to 360°, sized by the same row 9 value, so the two
            ' UL strips always match.
            Brush.Color = Set_UL_BackGroundColor
            Angle = 350
            HouseSide2 = 10
            Length = (LCSParameters_DataGridView.Rows(9).Cells(2).Value / Max * 225)
            If Length = 0 Then : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), 1), Angle, HouseSide2) : Else : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), Length), Angle, HouseSide2) : End If

            ' UH sweeps 160° from 190° to 350°: the whole upper half except the two UL strips,
            ' from row 10.
            Brush.Color = Set_UH_BackGroundColor
            Angle = 190
            HouseSide2 = 160
            Length = (LCSParameters_DataGridView.Rows(10).Cells(2).Value / Max * 225)
            If Length = 0 Then : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), 1), Angle, HouseSide2) : Else : Graphic.FillPie(Brush, DrawFilledPie(New Point(X_CenterPoint, Y_CenterPoint), Length), Angle, HouseSide2) : End If
            Brush.Dispose()
        End Sub

        ''' <summary>
        ''' Square bounding box of side 2 × radius centred on the point. For centre (275, 275) and
        ''' radius 68 it gives (207, 207, 136, 136). With no declared return type, the Rectangle is
        ''' returned as Object.
        ''' </summary>
        Public Function DrawFilledPie(ByVal Center As Point, ByVal Radius As Integer)
            Return New Rectangle(Center.X - Radius, Center.Y - Radius, Radius * 2, Radius * 2)
        End Function

        ''' <summary>
        ''' Largest value in column 2 over rows 1 to RowCount - 2, so row 0 and the final row are
        ''' never counted; with 12 rows it scans 1 to 10. Values are converted to Integer, so
        ''' fractions round. It returns 0 when all values are 0 or when RowCount is below 3 and the
        ''' loop does not run.
        ''' </summary>
        Public Function MaxLCSValueInDataGridView()
            Dim LCSValue As Integer = 0
            For i = 1 To (LCSParameters_DataGridView.RowCount - 2)
                If LCSValue <= LCSParameters_DataGridView.Rows(i).Cells(2).Value Then
                    LCSValue = LCSParameters_DataGridView.Rows(i).Cells(2).Value
                End If
            Next
            Return LCSValue
        End Function

    End Class

    ''' <summary>
    ''' Draws utilisation curves on a 500 × 500 grid whose top-left corner is (50, 30). The vertical
    ''' axis at x = 300 separates house side (left) from street side (right), and the horizontal
    ''' axis at y = 530 is 0%. Each 50-px step is 10% vertically and one mounting-height unit h
    ''' horizontally. DrawCuDiagram clears and draws the grid. The two side methods then add curves
    ''' from their value arrays, so they must paint after it.
    ''' </summary>
    Public Class CUDiagram

        ''' <summary>
        ''' Top-left corner of the grid; every coordinate in this class is an offset from it.
        ''' </summary>
        Private X_StartPoint As Integer = 50
        Private Y_StartPoint As Integer = 30

        ''' <summary>
        ''' Utilisation values as fractions, where 1.0 is 500 px, the 100% line. Element i sits 10i
        ''' px from the centre axis, so five elements span one h: index 5 lands on 1h and index 25
        ''' on 5h, and 26 values fill one side.
        ''' </summary>
        Private CU_Curve_HouseValues() As Double = {}
        Private CU_Curve_StreetValues() As Double = {}
        Private CU_Curve_Side As String = ""
        ''' <summary>
        ''' These initializers read X_StartPoint and Y_StartPoint, giving (300, 530). That works
        ''' only because those fields are declared, and therefore initialised, earlier; declared
        ''' after them, these would read 0.
        ''' </summary>
        Private CU_Curve_StartPoint_X As Integer = X_StartPoint + 250
        Private CU_Curve_StartPoint_Y As Integer = Y_StartPoint + 500
        Private CUDiagram_HouseSide_LineColor As Color = Color.Black
        Private CUDiagram_StreetSide_LineColor As Color = Color.Black
        Private CUDiagram_HouseSide_LineWidth As Double = 1
        Private CUDiagram_StreetSide_LineWidth As Double = 1
        ''' <summary>
        ''' Assignment keeps the caller's array reference, so element changes show on the next
        ''' repaint.
        ''' </summary>
        Public Property Set_CU_Curve_HouseValues() As Double()
            Set(ByVal Values As Double())
                CU_Curve_HouseValues = Values
            End Set
            Get
                Return CU_Curve_HouseValues
            End Get
        End Property
        Public Property Set_CU_Curve_StreetValues() As Double()
            Set(ByVal Values As Double())
                CU_Curve_StreetValues = Values
            End Set
            Get
                Return CU_Curve_StreetValues
            End Get
        End Property
        Public Property Set_CU_Curve_Side() As String
            Set(ByVal Side As String)
                CU_Curve_Side = Side
            End Set
            Get
                Return CU_Curve_Side
            End Get
        End Property
        Public Property Set_CUDiagram_HouseSide_LineColor() As Color
            Set(ByVal Value As Color)
                CUDiagram_HouseSide_LineColor = Value
            End Set
            Get
                Return CUDiagram_HouseSide_LineColor
            End Get
        End Property
        Public Property Set_CUDiagram_StreetSide_LineColor() As Color
            Set(ByVal Value As Color)
                CUDiagram_StreetSide_LineColor = Value
            End Set
            Get
                Return CUDiagram_StreetSide_LineColor
            End Get
        End Property
        Public Property Set_CUDiagram_HouseSide_LineWidth() As Double
            Set(ByVal Width As Double)
                CUDiagram_HouseSide_LineWidth = Width
            End Set
            Get
                Return CUDiagram_HouseSide_LineWidth
            End Get
        End Property
        Public Property Set_CUDiagram_StreetSide_LineWidth() As Double
            Set(ByVal Width As Double)
                CUDiagram_StreetSide_LineWidth = Width
            End Set
            Get
                Return CUDiagram_StreetSide_LineWidth
            End Get
        End Property

        Private _CUDiagram_AxisLineColor As Color
        Private _CUDiagram_SubLinesColor As Color
        Private _CUDiagram_MainLinesColor As Color
        Private _CUDiagram_InformationShow As Boolean
        Private _CUDiagram_InformationFont As Font
        Private _CUDiagram_InformationColor As Color
        Private _CUDIagram_SideInformationShow As Boolean
        Private _CUDIagram_SideInformationFont As Font
        Private _CUDIagram_SideInformationColor As Color
        Private _CUDiagram_AxisValueInformationShow As Boolean
        Private _CUDiagram_AxisValueInformationFont As Font
        Private _CUDiagram_AxisValueInformationFontColor As Color
        Private _CUDiagram_MountingStreetDIVInformationShow As Boolean
        Private _CUDiagram_MountingStreetDIVInformationFont As Font
        Private _CUDiagram_MountingStreetDIVInformationColor As Color
        Private _CUDiagram_PictureBoxBackGroundColor As Color
        Private _CUDiagram_DiagramBackGroundColor As Color

        Public Property Set_CUDiagram_AxisLineColor() As Color
            Set(ByVal Value As Color)
                _CUDiagram_AxisLineColor = Value
            End Set
            Get
                Return _CUDiagram_AxisLineColor
            End Get
        End Property
        Public Property Set_CUDiagram_SubLinesColor() As Color
            Set(ByVal Value As Color)
                _CUDiagram_SubLinesColor = Value
            End Set
            Get
                Return _CUDiagram_SubLinesColor
            End Get
        End Property
        Public Property Set_CUDiagram_MainLinesColor() As Color
            Set(ByVal Value As Color)
                _CUDiagram_MainLinesColor = Value
            End Set
            Get
                Return _CUDiagram_MainLinesColor
            End Get
        End Property
        Public Property Set_CUDiagram_InformationShow() As Boolean
            Set(ByVal Value As Boolean)
                _CUDiagram_InformationShow = Value
            End Set
            Get
                Return _CUDiagram_InformationShow
            End Get
        End Property
        Public Property Set_CUDiagram_InformationFont() As Font
            Set(ByVal Value As Font)
                _CUDiagram_InformationFont = Value
            End Set
            Get
                Return _CUDiagram_InformationFont
            End Get
        End Property
        Public Property Set_CUDiagram_InformationColor() As Color
            Set(ByVal Value As Color)
                _CUDiagram_InformationColor = Value
            End Set
            Get
                Return _CUDiagram_InformationColor
            End Get
        End Property
        Public Property Set_CUDIagram_SideInformationShow() As Boolean
            Set(ByVal Value As Boolean)
                _CUDIagram_SideInformationShow = Value
            End Set
            Get
                Return _CUDIagram_SideInformationShow
            End Get
        End Property
        Public Property Set_CUDIagram_SideInformationFont() As Font
            Set(ByVal Value As Font)
                _CUDIagram_SideInformationFont = Value
            End Set
            Get
                Return _CUDIagram_SideInformationFont
            End Get
        End Property
        Public Property Set_CUDIagram_SideInformationColor() As Color
            Set(ByVal Value As Color)
                _CUDIagram_SideInformationColor = Value
            End Set
            Get
                Return _CUDIagram_SideInformationColor
            End Get
        End Property
        Public Property Set_CUDiagram_AxisValueInformationShow() As Boolean
            Set(ByVal Value As Boolean)
                _CUDiagram_AxisValueInformationShow = Value
            End Set
            Get
                Return _CUDiagram_AxisValueInformationShow
            End Get
        End Property
        Public Property Set_CUDiagram_AxisValueInformationFont() As Font
            Set(ByVal Value As Font)
                _CUDiagram_AxisValueInformationFont = Value
            End Set
            Get
                Return _CUDiagram_AxisValueInformationFont
            End Get
        End Property
        Public Property Set_CUDiagram_AxisValueInformationFontColor() As Color
            Set(ByVal Value As Color)
                _CUDiagram_AxisValueInformationFontColor = Value
            End Set
            Get
                Return _CUDiagram_AxisValueInformationFontColor
            End Get
        End Property
        Public Property Set_CUDiagram_MountingStreetDIVInformationShow() As Boolean
            Set(ByVal Value As Boolean)
                _CUDiagram_MountingStreetDIVInformationShow = Value
            End Set
            Get
                Return _CUDiagram_MountingStreetDIVInformationShow
            End Get
        End Property
        Public Property Set_CUDiagram_MountingStreetDIVInformationFont() As Font
            Set(ByVal Value As Font)
                _CUDiagram_MountingStreetDIVInformationFont = Value
            End Set
            Get
                Return _CUDiagram_MountingStreetDIVInformationFont
            End Get
        End Property
        Public Property Set_CUDiagram_MountingStreetDIVInformationColor() As Color
            Set(ByVal Value As Color)
                _CUDiagram_MountingStreetDIVInformationColor = Value
            End Set
            Get
                Return _CUDiagram_MountingStreetDIVInformationColor
            End Get
        End Property
        Public Property Set_CUDiagram_PictureBoxBackGroundColor() As Color
            Set(ByVal Value As Color)
                _CUDiagram_PictureBoxBackGroundColor = Value
            End Set
            Get
                Return _CUDiagram_PictureBoxBackGroundColor
            End Get
        End Property
        Public Property Set_CUDiagram_DiagramBackGroundColor() As Color
            Set(ByVal Value As Color)
                _CUDiagram_DiagramBackGroundColor = Value
            End Set
            Get
                Return _CUDiagram_DiagramBackGroundColor
            End Get
        End Property
        ''' <summary>
        ''' Paints the empty chart: clears the surface, fills the 500-px plot area, then draws fine
        ''' and main grid lines, the two axes and the optional captions. Clearing first erases
        ''' anything painted earlier in the same pass, so the curve methods have to follow this one.
        ''' </summary>
        Public Sub DrawCuDiagram(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
            Dim Graphic As System.Drawing.Graphics = e.Graphics
            Dim DiagramBackGroundBrush As New SolidBrush(Set_CUDiagram_DiagramBackGroundColor)
            Dim AxisLinePen As New Pen(Set_CUDiagram_AxisLineColor, 2)
            Dim SideInformationBrush As New SolidBrush(Set_CUDIagram_SideInformationColor)
            Dim MountingStreetDIVInformationBrush As New SolidBrush(Set_CUDiagram_MountingStreetDIVInformationColor)
            Dim AxisValueInformationBrush As New SolidBrush(Set_CUDiagram_AxisValueInformationFontColor)
            Dim InformationBrush As New SolidBrush(Set_CUDiagram_InformationColor)


            Graphic.Clear(Set_CUDiagram_PictureBoxBackGroundColor)
            ' Width 50 + 450 = 500 and height 30 + 470 = 500, exactly the grid area from (50, 30)
            ' to (550, 530).
            Graphic.FillRectangle(DiagramBackGroundBrush, New Rectangle(X_StartPoint, Y_StartPoint, X_StartPoint + 450, Y_StartPoint + 470))

            ' 51 fine lines each way, every 10 px, including both edges of the 500-px area.
            Dim SubLinesPen As New Pen(Set_CUDiagram_SubLinesColor, 1)
            For i = 0 To 50
                Graphic.DrawLine(SubLinesPen, X_StartPoint + 10 * i, Y_StartPoint, X_StartPoint + 10 * i, Y_StartPoint + 500)
                Graphic.DrawLine(SubLinesPen, X_StartPoint, Y_StartPoint + 10 * i, X_StartPoint + 500, Y_StartPoint + 10 * i)
            Next
            SubLinesPen.Dispose()

            ' 11 main lines every 50 px, drawn after the fine ones so they lie on top.
            Dim MainLinesPen As New Pen(Set_CUDiagram_MainLinesColor, 1)
            For i = 0 To 10
                Graphic.DrawLine(MainLinesPen, X_StartPoint + 50 * i, Y_StartPoint, X_StartPoint + 50 * i, Y_StartPoint + 500)
                Graphic.DrawLine(MainLinesPen, X_StartPoint, Y_StartPoint + 50 * i, X_StartPoint + 500, Y_StartPoint + 50 * i)
            Next
            MainLinesPen.Dispose()
            ' Axes 2 px wide: the vertical one at x = 300 between the two sides, the horizontal
            ' one at y = 530 as the 0% baseline.
            Graphic.DrawLine(AxisLinePen, X_StartPoint + 250, Y_StartPoint, X_StartPoint + 250, Y_StartPoint + 500)
            Graphic.DrawLine(AxisLinePen, X_StartPoint, Y_StartPoint + 500, X_StartPoint + 500, Y_StartPoint + 500)

            ' Captions 20 px above the grid, house side at the left edge and street side at the
            ' right.
            If Set_CUDIagram_SideInformationShow = True Then
                Graphic.DrawString("House Side", Set_CUDIagram_SideInformationFont, SideInformationBrush, New PointF(X_StartPoint, Y_StartPoint - 20))
                Graphic.DrawString("Street Side", Set_CUDIagram_SideInformationFont, SideInformationBrush, New PointF(X_StartPoint + 435, Y_StartPoint - 20))
            End If


            ' Labels sit 10 px left of their main grid line at y = 540. 5h at x = 40 through 1h at
            ' 240 cover the left, and 1h at 340 through 5h at 540 cover the right. The centre line
            ' gets no label.
            If Set_CUDiagram_MountingStreetDIVInformationShow = True Then
                Graphic.DrawString("5h", Set_CUDiagram_MountingStreetDIVInformationFont, MountingStreetDIVInformationBrush, New PointF(X_StartPoint - 10, Y_StartPoint + 510))
                Graphic.DrawString("4h", Set_CUDiagram_MountingStreetDIVInformationFont, MountingStreetDIVInformationBrush, New PointF(X_StartPoint - 10 + 50, Y_StartPoint + 510))
                Graphic.DrawString("3h", Set_CUDiagram_MountingStreetDIVInformationFont, MountingStreetDIVInformationBrush, New PointF(X_StartPoint - 10 + 100, Y_StartPoint + 510))
                Graphic.DrawString("2h", Set_CUDiagram_MountingStreetDIVInformationFont, MountingStreetDIVInformationBrush, New PointF(X_StartPoint - 10 + 150, Y_StartPoint + 510))
                Graphic.DrawString("1h", Set_CUDiagram_MountingStreetDIVInformationFont, MountingStreetDIVInformationBrush, New PointF(X_StartPoint - 10 + 200, Y_StartPoint + 510))
                Graphic.DrawString("1h", Set_CUDiagram_MountingStreetDIVInformationFont, MountingStreetDIVInformationBrush, New PointF(X_StartPoint - 10 + 300, Y_StartPoint + 510))
                Graphic.DrawString("2h", Set_CUDiagram_MountingStreetDIVInformationFont, MountingStreetDIVInformationBrush, New PointF(X_StartPoint - 10 + 350, Y_StartPoint + 510))
                Graphic.DrawString("3h", Set_CUDiagram_MountingStreetDIVInformationFont, MountingStreetDIVInformationBrush, New PointF(X_StartPoint - 10 + 400, Y_StartPoint + 510))
                Graphic.DrawString("4h", Set_CUDiagram_MountingStreetDIVInformationFont, MountingStreetDIVInformationBrush, New PointF(X_StartPoint - 10 + 450, Y_StartPoint + 510))
                Graphic.DrawString("5h", Set_CUDiagram_MountingStreetDIVInformationFont, MountingStreetDIVInformationBrush, New PointF(X_StartPoint - 10 + 500, Y_StartPoint + 510))
            End If

            ' Percentage labels sit 5 px above their grid lines: "100 %" at y = 25 for the top
            ' line at 30, "10 %" at y = 475 for the line at 480. One column is at x = 555, right
            ' of the grid, and one at x = 10, left of it; 0% has no label.
            If Set_CUDiagram_AxisValueInformationShow = True Then
                Dim HouseSideXValue As Integer = 505
                Graphic.DrawString("100 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + HouseSideXValue, Y_StartPoint - 5))
                Graphic.DrawString("90 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + HouseSideXValue, Y_StartPoint + 45))
                Graphic.DrawString("80 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + HouseSideXValue, Y_StartPoint + 95))
                Graphic.DrawString("70 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + HouseSideXValue, Y_StartPoint + 145))
                Graphic.DrawString("60 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + HouseSideXValue, Y_StartPoint + 195))
                Graphic.DrawString("50 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + HouseSideXValue, Y_StartPoint + 245))
                Graphic.DrawString("40 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + HouseSideXValue, Y_StartPoint + 295))
                Graphic.DrawString("30 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + HouseSideXValue, Y_StartPoint + 345))
                Graphic.DrawString("20 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + HouseSideXValue, Y_StartPoint + 395))
                Graphic.DrawString("10 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + HouseSideXValue, Y_StartPoint + 445))

                Dim StreetSideXValue As Integer = -40
                Graphic.DrawString("100 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + StreetSideXValue, Y_StartPoint - 5))
                Graphic.DrawString("90 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + StreetSideXValue, Y_StartPoint + 45))
                Graphic.DrawString("80 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + StreetSideXValue, Y_StartPoint + 95))
                Graphic.DrawString("70 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + StreetSideXValue, Y_StartPoint + 145))
                Graphic.DrawString("60 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + StreetSideXValue, Y_StartPoint + 195))
                Graphic.DrawString("50 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + StreetSideXValue, Y_StartPoint + 245))
                Graphic.DrawString("40 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + StreetSideXValue, Y_StartPoint + 295))
                Graphic.DrawString("30 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + StreetSideXValue, Y_StartPoint + 345))
                Graphic.DrawString("20 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + StreetSideXValue, Y_StartPoint + 395))
                Graphic.DrawString("10 %", Set_CUDiagram_AxisValueInformationFont, AxisValueInformationBrush, New PointF(X_StartPoint + StreetSideXValue, Y_StartPoint + 445))

            End If
            If Set_CUDiagram_InformationShow = True Then
                ' Caption at (40, 575), below the h labels.
                Graphic.DrawString("h = Street width/Mounting height", Set_CUDiagram_InformationFont, InformationBrush, New PointF(X_StartPoint - 10, Y_StartPoint + 545))
            End If
            DiagramBackGroundBrush.Dispose()
            AxisLinePen.Dispose()
            SideInformationBrush.Dispose()
            MountingStreetDIVInformationBrush.Dispose()
            AxisValueInformationBrush.Dispose()
            InformationBrush.Dispose()
        End Sub
        ''' <summary>
        ''' Street-side curve: element i goes to x = 300 + 10i, y = 530 - v × 500. Example: v = 0.35
        ''' at i = 3 gives (330, 355). DrawCurve fits a cardinal spline through the points, so the
        ''' line may bend slightly past a sample between neighbours.
        ''' </summary>
        Public Sub DrawCUDiagramForStreetSide(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
            Dim Graphic As System.Drawing.Graphics = e.Graphics

            Dim PointsList(Set_CU_Curve_StreetValues.Length - 1) As Point
            Dim ValueMultiplier As Double = 25
            Dim CalculatedYPos As Integer = 0

            For i = 0 To Set_CU_Curve_StreetValues.Length - 1
                ' Integer storage rounds v × 500 to whole pixels. A value above 1.06 yields more
                ' than 530 px and ends above the top of the drawing surface.
                CalculatedYPos = Set_CU_Curve_StreetValues(i) * 500
                PointsList(i) = New Point(CU_Curve_StartPoint_X + (10 * (i)), CU_Curve_StartPoint_Y - CalculatedYPos)
            Next

            Using CurvePen As New Pen(Set_CUDiagram_StreetSide_LineColor, 2)
                Graphic.DrawCurve(CurvePen, PointsList)
            End Using
        End Sub
        ''' <summary>
        ''' House-side curve, the mirror of the street side: element i goes to x = 300 - 10i. Index
        ''' 0 of both arrays sits on the centre axis, so the two curves meet there when their first
        ''' values agree.
        ''' </summary>
        Public Sub DrawCUDiagramForHouseSide(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
            Dim Graphic As System.Drawing.Graphics = e.Graphics

            Dim PointsList(Set_CU_Curve_HouseValues.Length - 1) As Point
            Dim ValueMultiplier As Double = 25
            Dim CalculatedYPos As Integer = 0

            For i = 0 To Set_CU_Curve_HouseValues.Length - 1
                CalculatedYPos = Set_CU_Curve_HouseValues(i) * 500
                PointsList(i) = New Point(CU_Curve_StartPoint_X + (-10 * (i)), CU_Curve_StartPoint_Y - CalculatedYPos)
            Next

            Using CurvePen As New Pen(Set_CUDiagram_HouseSide_LineColor, 2)
                Graphic.DrawCurve(CurvePen, PointsList)
            End Using
        End Sub

    End Class
End Class
