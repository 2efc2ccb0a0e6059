Imports libvisualization.DefaultFunctions.Helpers
Imports MapFunctions
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms
''' <summary>
''' Holds the shared DrawCircle helper and two nested diagram builders. Class PolarDiagram draws a fixed-layout
''' diagram of the C0, C90, C180 and C270 planes, with intensities scaled by its own maximum.
''' AdvancedPolarDiagram draws a square-framed, colour- and font-configurable diagram scaled by
''' MBCP, either for those four planes or for one chosen pair of rows.
''' </summary>
Public Class PolarDiagram
    ''' <summary>
    ''' Turns a centre and a radius into the bounding square that DrawEllipse and FillEllipse
    ''' expect: the top-left corner is centre minus radius and the side is twice the radius. The
    ''' Single coordinates are converted to Integer by rounding half to even. For example, centre
    ''' (1250, 1100) with radius 156 gives Rectangle(1094, 944, 312, 312). The function declares no
    ''' return type, so the Rectangle comes back as Object and is converted back at each call site.
    ''' </summary>
    Private Shared Function DrawCircle(ByRef center As PointF, ByVal radius As Integer)
        Dim circle As New Rectangle(center.X - radius, center.Y - radius, radius * 2, radius * 2)
        Return circle
    End Function

    '####################################################################################################
    Public Class PolarDiagram
        Implements IDisposable
        ''' <summary>
        ''' Set by the first Dispose(Boolean) call so that later calls do nothing. The fields are
        ''' managed arrays, strings and numbers, so the disposing branch has nothing to release.
        ''' </summary>
        Private disposedValue As Boolean

        ''' <summary>
        ''' Horizontal C-plane angles in degrees, one per row of O_IntDistr and IntDistr.
        ''' drawPolarCurve draws only rows whose angle is exactly 0, 90, 180 or 270. getMaxIntensity
        ''' uses this array's length to choose which rows it scans.
        ''' </summary>
        Private _HorizontalAngles As Double() = New Double() {}
        ''' <summary>
        ''' Vertical angles in degrees, one per column of the intensity arrays. The curve code plots
        ''' 0 straight down from the centre and 180 straight up. A value outside 0 to 180 matches no
        ''' Case, so its point stays at (0,0).
        ''' </summary>
        Private _VerticalAngles As Double() = New Double() {}
        ''' <summary>
        ''' Working copy that createPolarDiagram rebuilds from O_IntDistr divided by
        ''' CandelaMultiplier. Anything assigned through IntDistr before that call is replaced.
        ''' </summary>
        Private _IntDistr As Double(,) = New Double(,) {}
        ''' <summary>
        ''' Input intensities indexed as (horizontal-plane row, vertical-angle column). Its bounds
        ''' set the size of IntDistr, and every index reached through HorizontalAngles and
        ''' VerticalAngles must fall inside them.
        ''' </summary>
        Private _O_IntDistr As Double(,) = New Double(,) {}
        Private _filepath As String = ""
        ''' <summary>
        ''' Divisor applied to every O_IntDistr value. With the default of 0, every nonzero
        ''' intensity becomes infinite and every zero becomes NaN, so the caller sets this before
        ''' createPolarDiagram.
        ''' </summary>
        Private _CandelaMultiplier As Double = 0.000000
        ''' <summary>
        ''' Overwritten by createPolarDiagram with the result of getMaxIntensity. Every curve radius
        ''' and every scale label divides by it, so it has to come out above zero.
        ''' </summary>
        Private _MaxInt As Double = 0
        ''' <summary>
        ''' The canvas is a fixed 2500 × 2500 px. The hard-coded positions of labels and legends in
        ''' this class assume exactly this size.
        ''' </summary>
        Private _Height As Integer = 2500
        Private _Width As Integer = 2500

        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If

                Me.disposedValue = True
            End If
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Ändern Sie diesen Code nicht. Fügen Sie den Bereinigungscode in der Methode "Dispose(disposing As Boolean)" ein.
            Dispose(disposing:=True)
            GC.SuppressFinalize(Me)
        End Sub

        Public Property HorizontalAngles() As Double()
            Get
                Return _HorizontalAngles
            End Get
            Set(ByVal value As Double())
                _HorizontalAngles = value
            End Set
        End Property

        Public Property VerticalAngles() As Double()
            Get
                Return _VerticalAngles
            End Get
            Set(ByVal value As Double())
                _VerticalAngles = value
            End Set
        End Property
        Public Property O_IntDistr() As Double(,)
            Get
                Return _O_IntDistr
            End Get
            Set(ByVal value As Double(,))
                _O_IntDistr = value
            End Set
        End Property
        Public Property IntDistr() As Double(,)
            Get
                Return _IntDistr
            End Get
            Set(ByVal value As Double(,))
                _IntDistr = value
            End Set
        End Property
        Public Property MaxInt() As Double
            Get
                Return _MaxInt
            End Get
            Set(ByVal value As Double)
                _MaxInt = value
            End Set
        End Property
        Public Property CandelaMultiplier() As Double
            Get
                Return _CandelaMultiplier
            End Get
            Set(ByVal value As Double)
                _CandelaMultiplier = value
            End Set
        End Property
        Private ReadOnly Property Height() As Integer
            Get
                Return _Height
            End Get

        End Property

        Private ReadOnly Property Width() As Integer
            Get
                Return _Width
            End Get
        End Property

        ''' <summary>
        ''' Horizontal centre of the diagram: 2500 / 2 = 1250.
        ''' </summary>
        Private ReadOnly Property X_CenterPoint() As Integer
            Get
                Return CInt(_Width / 2)
            End Get
        End Property

        ''' <summary>
        ''' Vertical centre: 2500 / 2 − 150 = 1100. This lifts the circles 150 px above the canvas
        ''' middle, leaving the rows from Height − 600 to Height − 260 free for the legend text.
        ''' </summary>
        Private ReadOnly Property Y_CenterPoint() As Integer
            Get
                Return CInt(_Height / 2 - 150)
            End Get

        End Property
        ''' <summary>
        ''' Target path of the metafile. createPolarDiagram creates the file, or truncates an
        ''' existing one, before writing into it.
        ''' </summary>
        Public Property filepath() As String
            Get
                Return _filepath
            End Get
            Set(ByVal Value As String)
                _filepath = Value
            End Set
        End Property

        ''' <summary>
        ''' Finds the largest converted intensity, but only across a sample of rows. The rows are
        ''' spaced a quarter of the horizontal-angle range apart, so the scan follows the planes
        ''' drawPolarCurve actually draws when the angles are evenly spaced from 0 to 360. If every
        ''' value is zero or negative, the result stays 0.
        ''' </summary>
        Private Function getMaxIntensity() As Double
            Dim MaxInt As Double = 0

            ' With 25 angles of 0 to 360 in 15° steps: (25 − 1) / 4 = 6, giving rows 0, 6, 12, 18
            ' and 24, which are 0°, 90°, 180°, 270° and 360°. With 4 angles, 3 / 4 = 0.75 rounds
            ' to 1. With a single angle the result is 0, which the next line raises to 1 so the
            ' loop can advance.
            Dim PlaneStep As Integer = CInt((HorizontalAngles.Length - 1) / 4)
            If PlaneStep < 1 Then PlaneStep = 1
            ' The loop bounds come from IntDistr rather than HorizontalAngles, so the step is
            ' applied to the array's rows. The row-to-angle match only holds when both have the
            ' same length.
            For MajorPlane = 0 To IntDistr.GetUpperBound(0) Step PlaneStep
                For MinorPlane = 0 To IntDistr.GetUpperBound(1)
                    If IntDistr(MajorPlane, MinorPlane) > MaxInt Then MaxInt = IntDistr(MajorPlane, MinorPlane)
                Next
            Next

            Return MaxInt
        End Function

        ''' <summary>
        ''' Builds the whole image. It rescales O_IntDistr into IntDistr, derives MaxInt from it,
        ''' creates an empty file, and opens a metafile on that file using a bitmap's device context
        ''' as reference. It then records the background and curves, and finally disposes the
        ''' objects in the order that completes the file. The drawing methods read IntDistr and
        ''' MaxInt, so this is the only entry point that leaves them consistent.
        ''' </summary>
        Public Sub createPolarDiagram()
            ' ReDim discards the previous contents and sizes the working array to exactly the
            ' input's bounds, so a second call with differently sized input starts clean.
            ReDim _IntDistr(_O_IntDistr.GetUpperBound(0), _O_IntDistr.GetUpperBound(1))

            Dim scaleX As Single = getScaleX()
            Dim scaleY As Single = getScaleY()

            For MajorPlane = 0 To O_IntDistr.GetUpperBound(0)
                For MinorPlane = 0 To O_IntDistr.GetUpperBound(1)
                    ' Dividing by CandelaMultiplier converts the stored values before plotting.
                    ' getMaxIntensity runs afterwards, so MaxInt is expressed in these converted
                    ' units.
                    IntDistr(MajorPlane, MinorPlane) = O_IntDistr(MajorPlane, MinorPlane) / CandelaMultiplier
                Next
            Next

            ' MaxInt must be computed after the conversion loop and before drawing, because
            ' drawPolarCurve and its scale labels divide by it.
            MaxInt = getMaxIntensity()
            ' Creating and immediately disposing the FileStream ensures the file exists and is
            ' empty. The FileMode.Open on the next line then succeeds, and the metafile writes
            ' from offset 0. This call sits outside the Try, so a bad path raises the exception to
            ' the caller.
            File.Create(filepath).Dispose()

            Try

                Dim stream As New FileStream(filepath, FileMode.Open, FileAccess.ReadWrite)

                ' The bitmap exists only to supply a reference device context. Its size is the
                ' nominal canvas divided by the factors from getScaleX and getScaleY.
                Dim bitmap As New Bitmap(Convert.ToInt32(Width / scaleX), Convert.ToInt32(Height / scaleY))
                Dim g As Graphics = Graphics.FromImage(bitmap)
                ' Metafile construction needs an HDC that describes the reference device. The HDC
                ' is released right after the constructor, because a Graphics cannot be used while
                ' its HDC is held.
                Dim hdc As IntPtr = g.GetHdc()
                Dim bounds As RectangleF = New RectangleF(0, 0, Width / scaleX, Height / scaleX)
                ' The frame is given in pixels, so the bounds rectangle sets the recorded
                ' picture's extent in the same units as the drawing coordinates.
                Dim metafile As New System.Drawing.Imaging.Metafile(stream, hdc, bounds, System.Drawing.Imaging.MetafileFrameUnit.Pixel)
                g.ReleaseHdc(hdc)

                ' From here on, g records into the metafile instead of painting pixels. PageUnit =
                ' Pixel makes the hard-coded coordinates land one-to-one in the 2500 px frame.
                g = Graphics.FromImage(metafile)
                g.PageUnit = GraphicsUnit.Pixel
                g.Clear(Color.White)


                ' The background is drawn first so the curves and value labels are recorded on top
                ' of the grid and circles.
                drawDiagramBackground(g)
                drawPolarCurve(g)

                g.SmoothingMode = SmoothingMode.HighQuality
                g.InterpolationMode = InterpolationMode.HighQualityBicubic

                ' Disposing the recording Graphics ends the recording. Disposing the metafile next
                ' completes its content, and only then is the stream closed. Closing the stream
                ' first would leave an incomplete file.
                g.Dispose()
                metafile.Dispose()
                savePngWhereMetafileIsEmpty(stream, bitmap, Sub(bg)
                                                                bg.Clear(Color.White)
                                                                drawDiagramBackground(bg)
                                                                drawPolarCurve(bg)
                                                            End Sub)
                stream.Close()
                stream.Dispose()


            Catch ex As Exception
                ' Any drawing or file error is shown in a message box and not rethrown. The caller
                ' gets no exception, and the file may be left empty or partly written.
                MsgBox(ex.Message)
            End Try

        End Sub

        Private Sub drawDiagramBackground(ByVal gr As Graphics)

            ' Black pen for the spokes, the six scale circles and the main axes. Pens.Black is a
            ' shared system pen, so it is not disposed here.
            Dim PenCircle As Pen = Pens.Black
            ' Here bigRadius is half the canvas width, 1250. Spokes and labels use 0.75 of it
            ' (937.5 px), which matches the sixth bold circle.
            Dim bigRadius As Integer = CInt(_Width / 2)
            Dim backcolor As Color = System.Drawing.Color.White
            Dim backColorWhite As Color = System.Drawing.Color.White
            ' Spoke angles in degrees. 0, 90 and 180 are left out because the four axis lines
            ' below draw them. Each angle produces one spoke below the centre and one mirrored
            ' above.
            Dim skalierung() = New Integer() {15, 30, 45, 60, 75, 105, 120, 135, 150, 165}

            Dim top = 250
            Dim left = 250

            Dim X_NewPoint As Integer = 0
            Dim Y_NewPoint As Integer = 0

            ' Very light grey pen for the thin sub-circles drawn beneath the black scale circles.
            Dim nearColor As New Pen(System.Drawing.Color.FromArgb(240, 240, 240), 1)


            ' Fills the area inside a 50 px margin with white.
            Dim rectangleGraphic As New RectangleF(50, 50, Width - (2 * 50), Height - (2 * 50))
            Dim regionGraphic As New Region(rectangleGraphic)
            gr.FillRegion(New SolidBrush(backColorWhite), regionGraphic)
            regionGraphic.Dispose()

            ' Screen y grows downward, so positive sine puts each end point below the centre. For
            ' 15°: x = 1250 + 937.5 · cos 15° ≈ 2156 and y = 1100 + 937.5 · sin 15° ≈ 1343. Going
            ' from 15° to 165° sweeps from the right, through the bottom, to the left.
            For Each winkel In skalierung
                X_NewPoint = CInt(X_CenterPoint + (0.75 * bigRadius * Math.Cos(winkel / 180 * Math.PI)))
                Y_NewPoint = CInt(Y_CenterPoint + (0.75 * bigRadius * Math.Sin(winkel / 180 * Math.PI)))
                gr.DrawLine(PenCircle, X_CenterPoint, Y_CenterPoint, X_NewPoint, Y_NewPoint)
            Next

            ' Subtracting both components mirrors each spoke through the centre into the upper
            ' half, so together the two loops draw a spoke every 15° except on the axes.
            For Each winkel In skalierung
                X_NewPoint = CInt(X_CenterPoint - (0.75 * bigRadius * Math.Cos(winkel / 180 * Math.PI)))
                Y_NewPoint = CInt(Y_CenterPoint - (0.75 * bigRadius * Math.Sin(winkel / 180 * Math.PI)))
                gr.DrawLine(PenCircle, X_CenterPoint, Y_CenterPoint, X_NewPoint, Y_NewPoint)
            Next

            ' Thirty thin circles at 1250 / 40 = 31.25 px spacing. Converted to Integer, the radii
            ' run 31, 62, 94 and so on up to 938, ending on the outermost black circle.
            For CircleC = 1 To 30
                gr.DrawEllipse(nearColor, DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), CInt((CircleC) * bigRadius / 40)))
            Next


            ' Six black circles at 1250 / 8 = 156.25 px spacing, up to 937.5 px. drawPolarCurve
            ' places its five intensity labels on circles 2 to 6.
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), CInt((1) * bigRadius / 8)))
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), CInt((2) * bigRadius / 8)))
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), CInt((3) * bigRadius / 8)))
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), CInt((4) * bigRadius / 8)))
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), CInt((5) * bigRadius / 8)))
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(X_CenterPoint, Y_CenterPoint), CInt((6) * bigRadius / 8)))

            ' The four axis lines run 937.5 px from the centre to the outer circle.
            ' Convert.ToInt16 rounds half to even, so 1100 − 937.5 becomes 162.
            gr.DrawLine(PenCircle, X_CenterPoint, Y_CenterPoint, X_CenterPoint, Convert.ToInt16(Y_CenterPoint - (0.75 * bigRadius)))
            gr.DrawLine(PenCircle, X_CenterPoint, Y_CenterPoint, Convert.ToInt16(X_CenterPoint - (0.75 * bigRadius)), Y_CenterPoint)
            gr.DrawLine(PenCircle, X_CenterPoint, Y_CenterPoint, Convert.ToInt16(X_CenterPoint + (0.75 * bigRadius)), Y_CenterPoint)
            gr.DrawLine(PenCircle, X_CenterPoint, Y_CenterPoint, X_CenterPoint, Convert.ToInt16(Y_CenterPoint + (0.75 * bigRadius)))

            Dim boxes_top As New RectangleF(0, 0, 50, Height)
            Dim boxes_left As New RectangleF(0, 0, Width, 50)
            Dim boxes_bottom As New RectangleF(Width - 50, 0, 50, Height)
            Dim boxes_right As New RectangleF(0, Height - 50, Width, 100)

            Dim recttop As New Region(boxes_top)
            Dim rectleft As New Region(boxes_left)
            Dim rectbottom As New Region(boxes_right)
            Dim rectright As New Region(boxes_bottom)
            ' Only two strips are painted white: the 50 px column at the left edge and the 50 px
            ' row at the top edge.
            gr.FillRegion(New SolidBrush(backcolor), recttop)
            gr.FillRegion(New SolidBrush(backcolor), rectleft)

            recttop.Dispose()
            rectleft.Dispose()
            rectbottom.Dispose()
            rectright.Dispose()


            Dim color As Color = Color.Black
            ' Arial at size 50 in the default unit (points). The labels are placed with fixed
            ' pixel offsets sized for this font.
            Dim font As Font = New Font(New FontFamily("Arial"), 50)

            'Zeichne Werte
            Dim Winkel_ZeichnungsReihenfolge = New Integer() {180, 165, 150, 135, 120, 105, 90, 75, 60, 45, 30, 15, 0}

            ' DrawString anchors text at its top-left corner, so the offsets −40 and −75 shift the
            ' bottom and top labels left to sit roughly centred on the vertical axis.
            gr.DrawString("0 °", font, New SolidBrush(color), New PointF(X_CenterPoint - 40, Y_CenterPoint + 0.75 * bigRadius + 30))

            gr.DrawString("180 °", font, New SolidBrush(color), New PointF(X_CenterPoint - 75, Y_CenterPoint - 0.75 * bigRadius - 100))
            gr.DrawString("90 °", font, New SolidBrush(color), New PointF(X_CenterPoint - (0.75 * bigRadius) - 175, Y_CenterPoint - 40))
            gr.DrawString("90 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius) + 20, Y_CenterPoint - 40))


            ' The lower-half labels sit 947.5 px from the centre, at screen angles measured from
            ' the right horizontal. The label value is 90° minus that screen angle, so π/12 (15°
            ' below horizontal) carries "75 °". This matches the curve convention where 0° points
            ' straight down.
            gr.DrawString("75 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 10) * Math.Cos(Math.PI / 12), Y_CenterPoint + (0.75 * bigRadius + 10) * Math.Sin(Math.PI / 12)))
            gr.DrawString("60 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 10) * Math.Cos(Math.PI / 6), Y_CenterPoint + (0.75 * bigRadius + 10) * Math.Sin(Math.PI / 6)))
            gr.DrawString("45 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 10) * Math.Cos(Math.PI / 4), Y_CenterPoint + (0.75 * bigRadius + 10) * Math.Sin(Math.PI / 4)))
            gr.DrawString("30 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 10) * Math.Cos(Math.PI / 3), Y_CenterPoint + (0.75 * bigRadius + 10) * Math.Sin(Math.PI / 3)))
            gr.DrawString("15 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 10) * Math.Cos(5 * Math.PI / 12), Y_CenterPoint + (0.75 * bigRadius + 10) * Math.Sin(5 * Math.PI / 12)))

            ' Mirror of the previous group on the left side. The radius offset for x grows to +175
            ' because the text extends rightward from its anchor, so the labels have to start
            ' further left to clear the circle.
            gr.DrawString("15 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 175) * Math.Cos(7 * Math.PI / 12), Y_CenterPoint + (0.75 * bigRadius + 30) * Math.Sin(7 * Math.PI / 12)))
            gr.DrawString("30 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 175) * Math.Cos(2 * Math.PI / 3), Y_CenterPoint + (0.75 * bigRadius + 50) * Math.Sin(2 * Math.PI / 3)))
            gr.DrawString("45 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 175) * Math.Cos(3 * Math.PI / 4), Y_CenterPoint + (0.75 * bigRadius + 10) * Math.Sin(3 * Math.PI / 4)))
            gr.DrawString("60 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 175) * Math.Cos(5 * Math.PI / 6), Y_CenterPoint + (0.75 * bigRadius + 10) * Math.Sin(5 * Math.PI / 6)))
            gr.DrawString("75 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 175) * Math.Cos(11 * Math.PI / 12), Y_CenterPoint + (0.75 * bigRadius + 10) * Math.Sin(11 * Math.PI / 12)))

            ' Upper-left labels for 105° to 165°, measured from straight down through the left
            ' side. Subtracting the sine term moves them above the centre, and the growing x
            ' offsets (+220 to +280) allow for the three-digit text width.
            gr.DrawString("105 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 220) * Math.Cos(11 * Math.PI / 12), Y_CenterPoint - (0.75 * bigRadius + 100) * Math.Sin(11 * Math.PI / 12)))
            gr.DrawString("120 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 220) * Math.Cos(5 * Math.PI / 6), Y_CenterPoint - (0.75 * bigRadius + 100) * Math.Sin(5 * Math.PI / 6)))
            gr.DrawString("135 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 240) * Math.Cos(3 * Math.PI / 4), Y_CenterPoint - (0.75 * bigRadius + 100) * Math.Sin(3 * Math.PI / 4)))
            gr.DrawString("150 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 260) * Math.Cos(2 * Math.PI / 3), Y_CenterPoint - (0.75 * bigRadius + 100) * Math.Sin(2 * Math.PI / 3)))
            gr.DrawString("165 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 280) * Math.Cos(7 * Math.PI / 12), Y_CenterPoint - (0.75 * bigRadius + 100) * Math.Sin(7 * Math.PI / 12)))

            ' Upper-right counterparts. Adding the cosine of the small angles places them right of
            ' the vertical axis, and the larger y offsets (+100 to +130) lift the text clear of
            ' the outer circle.
            gr.DrawString("165 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius - 20) * Math.Cos(5 * Math.PI / 12), Y_CenterPoint - (0.75 * bigRadius + 110) * Math.Sin(7 * Math.PI / 12)))
            gr.DrawString("150 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius - 20) * Math.Cos(Math.PI / 3), Y_CenterPoint - (0.75 * bigRadius + 110) * Math.Sin(2 * Math.PI / 3)))
            gr.DrawString("135 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 10) * Math.Cos(Math.PI / 4), Y_CenterPoint - (0.75 * bigRadius + 100) * Math.Sin(3 * Math.PI / 4)))
            gr.DrawString("120 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 30) * Math.Cos(Math.PI / 6), Y_CenterPoint - (0.75 * bigRadius + 130) * Math.Sin(5 * Math.PI / 6)))
            gr.DrawString("105 °", font, New SolidBrush(color), New PointF(X_CenterPoint + (0.75 * bigRadius + 30) * Math.Cos(Math.PI / 12), Y_CenterPoint - (0.75 * bigRadius + 130) * Math.Sin(11 * Math.PI / 12)))

        End Sub

        ''' <summary>
        ''' Converts each drawn plane into a polyline of screen points around the centre and strokes
        ''' it. Red is used for C0 and C180 and blue for C90 and C270. Radii are intensity / MaxInt
        ''' × 0.9 × bigRadius, so the brightest sampled value reaches 90% of the outer circle, and
        ''' the labels at the end are placed consistently with that scaling.
        ''' </summary>
        Private Sub drawPolarCurve(ByVal gr As Graphics)

            Dim old_X As Integer = 0
            Dim old_Y As Integer = 0

            Dim X As Integer = 0
            Dim Y As Integer = 0

            ' Uses 0.75 × X_CenterPoint = 937.5, converted with half-to-even rounding to 938,
            ' which is the same outer radius as the background circles.
            Dim bigRadius As Integer = CInt(0.75 * X_CenterPoint)
            Dim x_start As Integer = X_CenterPoint
            Dim y_start As Integer = CInt(Y_CenterPoint + (IntDistr(0, 0) / MaxInt * bigRadius))
            ' Both pens are set to 10 px wide below, so the curves stand out against the 1 px
            ' grid.
            Dim penC0C180 As Pen = New Pen(System.Drawing.Color.Red)
            Dim penC90C270 As Pen = New Pen(System.Drawing.Color.Blue)
            ' Index of the last vertical angle. Each polyline gets one point per vertical angle.
            Dim SizeList As Integer = VerticalAngles.Length - 1
            ' With SampleRate 1, every vertical angle is used and point index VPlaneA / SampleRate
            ' equals VPlaneA.
            Dim SampleRate As Integer = 1
            ' A scale factor of 0.9 keeps the maximum curve inside the outer circle. The labels
            ' divide MaxInt by the same factor so the circles show the intensity they actually
            ' represent.
            Dim ScaleFactor As Double = 0.9
            penC0C180.Width = 10
            penC90C270.Width = 10
            Dim arrayOfPoints As Point() = New Point(CInt(SizeList / SampleRate)) {}

            For HPlane = 0 To HorizontalAngles.Length - 1

                ' A fresh array for each plane, so no points from a previous plane remain in the
                ' next polyline.
                arrayOfPoints = New Point(CInt(SizeList / SampleRate)) {}

                ' Double comparison against exact values, so a plane is drawn only when its angle
                ' is exactly 0, 90, 180 or 270. Any other horizontal angle is skipped. The
                ' repeated value in each Case list matches the same single value.
                Select Case HorizontalAngles(HPlane)
                    Case 0, 0
                        For VPlaneA = 0 To SizeList Step SampleRate
                            Select Case VerticalAngles(VPlaneA)
                                ' 90 matches this first branch, so the two branches split at 0–90
                                ' and above 90–180.
                                Case 0, 0 To 90, 90
                                    ' Places gamma γ at x = centre + sin γ · r and y = centre +
                                    ' cos γ · r, where r = I / MaxInt × 0.9 × 938. With γ = 30°
                                    ' and r = 200: x = 1250 + 100 = 1350 and y = 1100 + 173 =
                                    ' 1273, which is right of centre and below it.
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(X_CenterPoint + ((Math.Sin(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * (ScaleFactor) * bigRadius)), CInt(Y_CenterPoint + ((Math.Cos(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * ScaleFactor * bigRadius)))
                                Case 90 To 180, 180
                                    ' Since cos(γ − 90°) = sin γ and −sin(γ − 90°) = cos γ, this
                                    ' is the same mapping as the first branch. With γ = 120° and r
                                    ' = 100: x = 1250 + 86.6 ≈ 1337 and y = 1100 − 50 = 1050,
                                    ' which is above the centre.
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(X_CenterPoint + ((Math.Cos((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * (ScaleFactor) * bigRadius)), CInt(Y_CenterPoint - ((Math.Sin((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * (ScaleFactor) * bigRadius)))
                            End Select
                        Next
                        ' DrawLines needs at least two points. With only one vertical angle it
                        ' throws, and createPolarDiagram's Catch reports the error.
                        gr.DrawLines(penC0C180, arrayOfPoints)
                    Case 90, 90
                        For VPlaneA = 0 To SizeList Step SampleRate
                            Select Case VerticalAngles(VPlaneA)
                                Case 0, 0 To 90, 90
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(X_CenterPoint + ((Math.Sin(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * (ScaleFactor) * bigRadius)), CInt(Y_CenterPoint + ((Math.Cos(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * ScaleFactor * bigRadius)))
                                Case 90 To 180, 180
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(X_CenterPoint + ((Math.Cos((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * (ScaleFactor) * bigRadius)), CInt(Y_CenterPoint - ((Math.Sin((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * (ScaleFactor) * bigRadius)))
                            End Select
                        Next
                        gr.DrawLines(penC90C270, arrayOfPoints)
                    Case 180, 180
                        For VPlaneA = 0 To SizeList Step SampleRate
                            Select Case VerticalAngles(VPlaneA)
                                Case 0, 0 To 90, 90
                                    ' C180 and C270 negate the x term, mirroring the same gamma
                                    ' mapping to the left of the vertical axis. This way C0/C180
                                    ' and C90/C270 each read as one full cross-section.
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(X_CenterPoint - ((Math.Sin(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * (ScaleFactor) * bigRadius)), CInt(Y_CenterPoint + ((Math.Cos(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * ScaleFactor * bigRadius)))
                                Case 90 To 180, 180
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(X_CenterPoint - ((Math.Cos((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * (ScaleFactor) * bigRadius)), CInt(Y_CenterPoint - ((Math.Sin((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * (ScaleFactor) * bigRadius)))
                            End Select
                        Next
                        gr.DrawLines(penC0C180, arrayOfPoints)
                    Case 270, 270
                        For VPlaneA = 0 To SizeList Step SampleRate
                            Select Case VerticalAngles(VPlaneA)
                                Case 0, 0 To 90, 90
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(X_CenterPoint - ((Math.Sin(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * (ScaleFactor) * bigRadius)), CInt(Y_CenterPoint + ((Math.Cos(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * ScaleFactor * bigRadius)))
                                Case 90 To 180, 180
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(X_CenterPoint - ((Math.Cos((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * (ScaleFactor) * bigRadius)), CInt(Y_CenterPoint - ((Math.Sin((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MaxInt * (ScaleFactor) * bigRadius)))
                            End Select
                        Next
                        gr.DrawLines(penC90C270, arrayOfPoints)
                End Select
            Next

            Dim color As Color = Color.Black
            Dim font As Font = New Font(New FontFamily("Arial"), 50)

            ' The labels sit just below the bold circles 2 to 6 (at 312.5, 468.75, 625, 781.25 and
            ' 937.5 px). A circle at distance d represents d / (0.9 × 938) × MaxInt. For MaxInt =
            ' 900 this gives 333, 500, 667, 833 and 1000.
            gr.DrawString(Math.Round(1 / 3 * MaxInt / ScaleFactor, 0).ToString, font, New SolidBrush(color), New PointF(X_CenterPoint, Y_CenterPoint - (0.25 * X_CenterPoint) + 20))
            gr.DrawString(Math.Round(1 / 2 * MaxInt / ScaleFactor, 0).ToString, font, New SolidBrush(color), New PointF(X_CenterPoint, Y_CenterPoint - (0.375 * X_CenterPoint) + 20))
            gr.DrawString(Math.Round(1 / 1.5 * MaxInt / ScaleFactor, 0).ToString, font, New SolidBrush(color), New PointF(X_CenterPoint, Y_CenterPoint - (0.5 * X_CenterPoint) + 20))
            gr.DrawString(Math.Round(1 / 1.2 * MaxInt / ScaleFactor, 0).ToString, font, New SolidBrush(color), New PointF(X_CenterPoint, Y_CenterPoint - (0.625 * X_CenterPoint) + 20))
            gr.DrawString(Math.Round(MaxInt / ScaleFactor, 0).ToString, font, New SolidBrush(color), New PointF(X_CenterPoint, Y_CenterPoint - (0.75 * X_CenterPoint) + 20))

            ' Plane names at fixed pixel positions in the 2500 px canvas: C180 and C270 on the
            ' left, where their mirrored curves lie, and C0 and C90 on the right.
            gr.DrawString("C180", font, New SolidBrush(color), New PointF(200, Height - 600))
            gr.DrawString("C270", font, New SolidBrush(color), New PointF(200, Height - 500))

            gr.DrawString("C0", font, New SolidBrush(color), New PointF(2200, Height - 600))
            gr.DrawString("C90", font, New SolidBrush(color), New PointF(2200, Height - 500))

            gr.DrawString("C0-180", font, New SolidBrush(color), New PointF(500, Height - 300))
            ' A 300 px sample stroke drawn with each curve's pen acts as the legend key beside the
            ' plane-pair name.
            gr.DrawLine(penC0C180, New PointF(800, Height - 260), New PointF(800 + 300, Height - 260))
            gr.DrawString("C90-270", font, New SolidBrush(color), New PointF(X_CenterPoint + 100, Height - 300))
            gr.DrawLine(penC90C270, New PointF(X_CenterPoint + 400, Height - 260), New PointF(X_CenterPoint + 400 + 300, Height - 260))

            gr.DrawString("Values in cd", font, New SolidBrush(color), New PointF(Width - 500, 100))

        End Sub

    End Class
    '####################################################################################################

    Public Class AdvancedPolarDiagram
        Implements IDisposable
        ''' <summary>
        ''' Set on the first Dispose(Boolean) call. Fonts created by the font setters are not
        ''' released by Dispose.
        ''' </summary>
        Private disposedValue As Boolean
        Private _filepath As String = ""
        ''' <summary>
        ''' Chooses between drawAnimatedPolarCurve, which draws the chosen row pair, and
        ''' drawPolarCurve, which draws the four main planes. It also switches the plane legend in
        ''' drawInformations.
        ''' </summary>
        Private _isAnimated As Boolean = False
        Private _HorizontalAngles As Double() = New Double() {}
        Private _VerticalAngles As Double() = New Double() {}
        Private _VType As Integer = 0
        Private _IntDistr As Double(,) = New Double(,) {}
        Private _O_IntDistr As Double(,) = New Double(,) {}
        ''' <summary>
        ''' Applied only to the scale labels and the maximum-intensity text, not to the curves. The
        ''' curves are scaled by MBCP in the raw units of O_IntDistr.
        ''' </summary>
        Private _CandelaMultiplier As Double = 1.0
        ''' <summary>
        ''' Peak intensity in the same units as O_IntDistr. Every curve point divides by it. A value
        ''' of 0 gives infinite or NaN coordinates, and the resulting CInt overflow is caught and
        ''' shown by createPolarDiagram.
        ''' </summary>
        Private _MBCP As Double = 0
        Private _TotalFlux As Double = 0
        ''' <summary>
        ''' Multiplies the curve radius and divides the scale labels. With 2, the curves are twice
        ''' as large and each ring's label halves, so the labels stay consistent with the curves.
        ''' </summary>
        Private _Magnification As Double = 1
        ''' <summary>
        ''' GetMaxValueOnTheDiagram recognises "cd" and "cd/klm". The string is also shown in the
        ''' unit note as "Values in …".
        ''' </summary>
        Private _typeOfIntValuesOnDiagram As String = "cd"

        Private _HeightOfPolarDiagram As Integer = 0
        Private _WeightOfPolarDiagram As Integer = 0

        ''' <summary>
        ''' Row index of the half-plane drawn to the right in rotation mode. The default −1 is not a
        ''' valid row, so it must be set before drawing with isAnimated on.
        ''' </summary>
        Private _Horizontal_HalfPlane1_For_Rotation_Diagram As Integer = -1
        ''' <summary>
        ''' Evaluated once at construction, when HorizontalAngles is still the empty array. (0 − 1)
        ''' / 2 = −0.5 then rounds half to even to 0, and later changes to HorizontalAngles do not
        ''' update it.
        ''' </summary>
        Private _Horizontal_HalfPlane2_For_Rotation_Diagram As Integer = (HorizontalAngles.Length - 1) / 2


        Private _PenColor_For_C0_C180 As Color

        'pen for C90_C270

        Private _PenColor_For_C90_C270 As Color

        'pen under Rotation
        Private _PenColor_Under_Rotation As Color

        'diagramm
        Private _Diagram_Lines_Color As Color
        Private _Diagram_BorderLines_Color As Color
        Private _showMBCP As Boolean = True
        Private _showTotalFlux As Boolean = True
        Private _ShowIntensityValues As Boolean = True
        Private _ShowAngles As Boolean = True
        Private _ShowInformationOfPlanes As Boolean = True
        Private _ShowUnit As Boolean = True

        'Color
        Private _BackgroundColor As Color

        Private _Diagram_BackgroundColor As Color
        Private _InformationsColor As Color
        Private _ValuesColor As Color
        Private _AnglesColor As Color
        Private _Diagram_SubLines_Color As Color

        'Font
        Private _ValuesFontFamily As Font
        Private _AnglesFontFamily As Font
        Private _InformationsFontFamily As Font
        Private _ValuesBackgroundColor As Color
        Private _UnitInformation_Color As Color
        Private _UnitInformation_BackgroundColor As Color
        Private _UnitInformationFontFamily As Font

        ''' <summary>
        ''' Picture frame of 3000 × 3250 px containing a 2500 × 2500 px diagram square. The extra
        ''' 250 px at the bottom hold the legend and the flux and intensity notes.
        ''' </summary>
        Private size_PictureWidth As Integer = 3000
        Private size_PictureHeight As Integer = 3250
        Private size_DiagramWidth As Integer = 2500
        Private size_DiagramHeight As Integer = 2500
        ''' <summary>
        ''' Half-sizes of 1250 px. They give the square's edges relative to the centre and the
        ''' length of the main axes.
        ''' </summary>
        Private size_DiagramHalfWidth As Integer = CInt(size_DiagramWidth / 2)
        Private size_DiagramHalfHeight As Integer = CInt(size_DiagramHeight / 2)

        ''' <summary>
        ''' Moves the diagram 125 px up from the picture middle, leaving the lower band for the
        ''' information text.
        ''' </summary>
        Private point_DiagramShift As PointF = New PointF(0, -125)

        ''' <summary>
        ''' Evaluates to (1500, 1625 − 125) = (1500, 1500). The square therefore spans 250 to 2750
        ''' in both directions, and the integer Point is widened to PointF.
        ''' </summary>
        Private point_DiagramCenter As PointF = New Point(CInt(size_PictureWidth / 2 + point_DiagramShift.X), CInt(size_PictureHeight / 2 + point_DiagramShift.Y))

        ''' <summary>
        ''' Scratch coordinates shared by the spoke loops in drawDiagramBackground.
        ''' </summary>
        Private X_NewPoint As Integer = 0
        Private Y_NewPoint As Integer = 0
        ''' <summary>
        ''' Radius base of 1500 for the circle grid. Eight bold rings are 187.5 px apart and the
        ''' intensity labels sit on them.
        ''' </summary>
        Private MaxRadius As Integer = CInt(size_PictureWidth / 2)

        ''' <summary>
        ''' Every font setter multiplies the supplied size by this factor, so a 10 pt font is stored
        ''' as 50 pt to suit the large pixel frame.
        ''' </summary>
        Private fontSizeMultiplier As Double = 5.0

        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then

                End If
                Me.disposedValue = True
            End If
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Ändern Sie diesen Code nicht. Fügen Sie den Bereinigungscode in der Methode "Dispose(disposing As Boolean)" ein.
            Dispose(disposing:=True)
            GC.SuppressFinalize(Me)
        End Sub

        ''' <summary>
        ''' Target path of the metafile. createPolarDiagram creates the file, or truncates an
        ''' existing one, outside its error handling.
        ''' </summary>
        Public Property filepath() As String
            Get
                Return _filepath
            End Get
            Set(ByVal Value As String)
                _filepath = Value
            End Set
        End Property

        Public Property isAnimated As Boolean
            Get
                Return _isAnimated
            End Get
            Set(value As Boolean)
                _isAnimated = value
            End Set
        End Property

        Public Property HorizontalAngles() As Double()
            Get
                Return _HorizontalAngles
            End Get
            Set(ByVal value As Double())
                _HorizontalAngles = value
            End Set
        End Property

        Public Property VerticalAngles() As Double()
            Get
                Return _VerticalAngles
            End Get
            Set(ByVal value As Double())
                _VerticalAngles = value
            End Set
        End Property

        ''' <summary>
        ''' Working copy that createPolarDiagram refills from O_IntDistr without any conversion.
        ''' Values assigned here beforehand are replaced.
        ''' </summary>
        Public Property IntDistr() As Double(,)
            Get
                Return _IntDistr
            End Get
            Set(ByVal value As Double(,))
                _IntDistr = value
            End Set
        End Property

        ''' <summary>
        ''' Input intensities indexed as (horizontal-plane row, vertical-angle column). The curve
        ''' code reads rows through the plane indices and columns through VerticalAngles.
        ''' </summary>
        Public Property O_IntDistr() As Double(,)
            Get
                Return _O_IntDistr
            End Get
            Set(ByVal value As Double(,))
                _O_IntDistr = value
            End Set
        End Property

        Public Property CandelaMultiplier() As Double
            Get
                Return _CandelaMultiplier
            End Get
            Set(ByVal value As Double)
                _CandelaMultiplier = value
            End Set
        End Property
        Public Property MBCP() As Double
            Get
                Return _MBCP
            End Get
            Set(ByVal value As Double)
                _MBCP = value
            End Set
        End Property
        Public Property Magnification() As Double
            Get
                Return _Magnification
            End Get
            Set(ByVal value As Double)
                _Magnification = value
            End Set
        End Property

        Public Property VType() As Integer
            Get
                Return _VType
            End Get
            Set(ByVal value As Integer)
                _VType = value
            End Set
        End Property
        Public Property TotalFlux() As Double
            Get
                Return _TotalFlux
            End Get
            Set(ByVal value As Double)
                _TotalFlux = value
            End Set
        End Property
        Public Property TypeOfIntValuesOnDiagram() As String
            Get
                Return _typeOfIntValuesOnDiagram
            End Get
            Set(ByVal value As String)
                _typeOfIntValuesOnDiagram = value
            End Set
        End Property
        ''' <summary>
        ''' A row index into IntDistr, not an angle. drawAnimatedPolarCurve plots this row to the
        ''' right of the vertical axis, and the legend prints its HorizontalAngles entry.
        ''' </summary>
        Public Property Set_Horizontal_HalfPlane1_For_Rotation_Diagram() As Integer
            Get
                Return _Horizontal_HalfPlane1_For_Rotation_Diagram
            End Get
            Set(ByVal value As Integer)
                _Horizontal_HalfPlane1_For_Rotation_Diagram = value
            End Set
        End Property
        ''' <summary>
        ''' A row index for the half-plane drawn mirrored to the left in rotation mode.
        ''' </summary>
        Public Property Set_Horizontal_HalfPlane2_For_Rotation_Diagram() As Integer
            Get
                Return _Horizontal_HalfPlane2_For_Rotation_Diagram
            End Get
            Set(ByVal value As Integer)
                _Horizontal_HalfPlane2_For_Rotation_Diagram = value
            End Set
        End Property
        ''' <summary>
        ''' Unset colour properties keep the default Color value with alpha 0, so their pens,
        ''' brushes and fills draw nothing visible.
        ''' </summary>
        Public Property Set_PenColor_For_C0_C180() As Color
            Get
                Return _PenColor_For_C0_C180
            End Get
            Set(ByVal value As Color)
                _PenColor_For_C0_C180 = value
            End Set
        End Property
        Public Property Set_PenColor_For_C90_C270() As Color
            Get
                Return _PenColor_For_C90_C270
            End Get
            Set(ByVal value As Color)
                _PenColor_For_C90_C270 = value
            End Set
        End Property
        Public Property Set_PenColor_Under_Rotation() As Color
            Get
                Return _PenColor_Under_Rotation
            End Get
            Set(ByVal value As Color)
                _PenColor_Under_Rotation = value
            End Set
        End Property
        Public Property Set_Diagram_Lines_Color() As Color
            Get
                Return _Diagram_Lines_Color
            End Get
            Set(ByVal value As Color)
                _Diagram_Lines_Color = value
            End Set
        End Property
        Public Property Set_Diagram_BorderLines_Color() As Color
            Get
                Return _Diagram_BorderLines_Color
            End Get
            Set(ByVal value As Color)
                _Diagram_BorderLines_Color = value
            End Set
        End Property

        Public Property Set_Diagram_BackgroundColor() As Color
            Get
                Return _Diagram_BackgroundColor
            End Get
            Set(ByVal value As Color)
                _Diagram_BackgroundColor = value
            End Set
        End Property

        Public Property Set_BackgroundColor() As Color
            Get
                Return _BackgroundColor
            End Get
            Set(ByVal value As Color)
                _BackgroundColor = value
            End Set
        End Property

        Public Property Set_AnglesColor() As Color
            Get
                Return _AnglesColor
            End Get
            Set(ByVal value As Color)
                _AnglesColor = value
            End Set
        End Property

        Public Property Set_ValuesColor() As Color
            Get
                Return _ValuesColor
            End Get
            Set(ByVal value As Color)
                _ValuesColor = value
            End Set
        End Property

        Public Property Set_InformationsColor() As Color
            Get
                Return _InformationsColor
            End Get
            Set(ByVal value As Color)
                _InformationsColor = value
            End Set
        End Property
        Public Property Set_Diagram_SubLines_Color() As Color
            Get
                Return _Diagram_SubLines_Color
            End Get
            Set(ByVal value As Color)
                _Diagram_SubLines_Color = value
            End Set
        End Property
        ''' <summary>
        ''' The setter stores a new font whose size is multiplied by fontSizeMultiplier, while the
        ''' getter returns that enlarged font. Reading it and assigning it back multiplies again: 10
        ''' becomes 50, then 250. Assigning Nothing throws, because value.FontFamily is read. A font
        ''' left unset makes DrawString fail, which surfaces through createPolarDiagram's message
        ''' box.
        ''' </summary>
        Public Property Set_AnglesFontFamily() As Font
            Get
                Return _AnglesFontFamily
            End Get
            Set(ByVal value As Font)
                _AnglesFontFamily = New Font(value.FontFamily, value.Size * fontSizeMultiplier)
            End Set
        End Property

        ''' <summary>
        ''' Same scaling rule. This font draws the ring labels and is also used to measure the boxes
        ''' for the unit note and the right plane label.
        ''' </summary>
        Public Property Set_ValuesFontFamily() As Font
            Get
                Return _ValuesFontFamily
            End Get
            Set(ByVal value As Font)
                _ValuesFontFamily = New Font(value.FontFamily, value.Size * fontSizeMultiplier)
            End Set
        End Property
        Public Property Set_InformationsFontFamily() As Font
            Get
                Return _InformationsFontFamily
            End Get
            Set(ByVal value As Font)
                _InformationsFontFamily = New Font(value.FontFamily, value.Size * fontSizeMultiplier)
            End Set
        End Property

        Public Property Set_ValuesBackgroundColor() As Color
            Get
                Return _ValuesBackgroundColor
            End Get
            Set(ByVal value As Color)
                _ValuesBackgroundColor = value
            End Set
        End Property

        Public Property Set_UnitInformation_BackgroundColor() As Color
            Get
                Return _UnitInformation_BackgroundColor
            End Get
            Set(ByVal value As Color)
                _UnitInformation_BackgroundColor = value
            End Set
        End Property
        Public Property Set_UnitInformation_Color() As Color
            Get
                Return _UnitInformation_Color
            End Get
            Set(ByVal value As Color)
                _UnitInformation_Color = value
            End Set
        End Property
        Public Property Set_UnitInformationFontFamily() As Font
            Get
                Return _UnitInformationFontFamily
            End Get
            Set(ByVal value As Font)
                _UnitInformationFontFamily = New Font(value.FontFamily, value.Size * fontSizeMultiplier)
            End Set
        End Property

        Public Property showMBCP() As Boolean
            Get
                Return _showMBCP
            End Get
            Set(ByVal value As Boolean)
                _showMBCP = value
            End Set
        End Property
        Public Property showTotalFlux() As Boolean
            Get
                Return _showTotalFlux
            End Get
            Set(ByVal value As Boolean)
                _showTotalFlux = value
            End Set
        End Property
        ''' <summary>
        ''' Turns the twelve ring labels of drawDiagramBackground on or off. The rings themselves
        ''' are always drawn.
        ''' </summary>
        Public Property Set_ShowIntensityValues() As Boolean
            Get
                Return _ShowIntensityValues
            End Get
            Set(ByVal value As Boolean)
                _ShowIntensityValues = value
            End Set
        End Property
        Public Property Set_ShowAngles() As Boolean
            Get
                Return _ShowAngles
            End Get
            Set(ByVal value As Boolean)
                _ShowAngles = value
            End Set
        End Property
        Public Property Set_ShowInformationOfPlanes() As Boolean
            Get
                Return _ShowInformationOfPlanes
            End Get
            Set(ByVal value As Boolean)
                _ShowInformationOfPlanes = value
            End Set
        End Property
        Public Property Set_ShowUnit() As Boolean
            Get
                Return _ShowUnit
            End Get
            Set(ByVal value As Boolean)
                _ShowUnit = value
            End Set
        End Property

        ''' <summary>
        ''' Entry point. It copies O_IntDistr unchanged into IntDistr, opens a metafile on a freshly
        ''' emptied file, and records the background, then the curves (rotation pair or main
        ''' planes), then the margins and text. It finishes by disposing the Graphics, the metafile
        ''' and the stream in that order. The information step comes last because its margin fill
        ''' covers grid lines and curves that reach past the diagram square.
        ''' </summary>
        Public Sub createPolarDiagram()
            'Create Polar Diagram
            ReDim _IntDistr(_O_IntDistr.GetUpperBound(0), _O_IntDistr.GetUpperBound(1))
            Dim scaleX As Single = getScaleX()
            Dim scaleY As Single = getScaleY()

            For MajorPlane = 0 To O_IntDistr.GetUpperBound(0)
                For MinorPlane = 0 To O_IntDistr.GetUpperBound(1)
                    ' Unlike class PolarDiagram, there is no division here. MBCP and CandelaMultiplier are
                    ' applied later, in the drawing and labelling code.
                    IntDistr(MajorPlane, MinorPlane) = O_IntDistr(MajorPlane, MinorPlane)
                Next
            Next
            ' File creation and opening sit outside the Try, so a bad path or a locked file raises
            ' an exception to the caller instead of a message box.
            File.Create(filepath).Dispose()
            Dim stream As New FileStream(filepath, FileMode.Open, FileAccess.ReadWrite)

            ' The bitmap only supplies the reference device context for the metafile. Its size is
            ' the 3000 × 3250 frame divided by the factors from getScaleX and getScaleY.
            Dim bitmap As New Bitmap(Convert.ToInt32(size_PictureWidth / scaleX), Convert.ToInt32(size_PictureHeight / scaleY))
            Dim g As Graphics = Graphics.FromImage(bitmap)
            Dim hdc As IntPtr = g.GetHdc()
            Dim bounds As RectangleF = New RectangleF(0, 0, size_PictureWidth / scaleX, size_PictureHeight / scaleX)
            Dim metafile As New System.Drawing.Imaging.Metafile(stream, hdc, bounds, System.Drawing.Imaging.MetafileFrameUnit.Pixel)
            ' The HDC must be released before the Graphics is used again. After this, g is
            ' replaced by a Graphics that records into the metafile.
            g.ReleaseHdc(hdc)

            g = Graphics.FromImage(metafile)

            g.PageUnit = GraphicsUnit.Pixel
            g.Clear(Color.White)


            ' Any failure while drawing is shown in a message box. The steps after the failing one
            ' are skipped, but the disposal below still runs, so the file is closed with whatever
            ' was recorded.
            Try
                drawDiagramBackground(g)
                If isAnimated Then
                    drawAnimatedPolarCurve(g)
                Else
                    drawPolarCurve(g)
                End If

                drawInformations(g)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            g.SmoothingMode = SmoothingMode.HighQuality
            g.InterpolationMode = InterpolationMode.HighQualityBicubic

            ' Disposing the recording Graphics first ends the recording, then the metafile is
            ' completed, and only then is the stream closed.
            g.Dispose()
            metafile.Dispose()
            ' A drawing error was already shown above, so the second drawing shows none.
            savePngWhereMetafileIsEmpty(stream, bitmap, Sub(bg)
                                                            bg.Clear(Color.White)
                                                            Try
                                                                drawDiagramBackground(bg)
                                                                If isAnimated Then drawAnimatedPolarCurve(bg) Else drawPolarCurve(bg)
                                                                drawInformations(bg)
                                                            Catch
                                                            End Try
                                                        End Sub)
            stream.Close()
            stream.Dispose()


        End Sub
        Private Sub drawDiagramBackground(ByVal gr As Graphics)

            Dim skalierung() = New Integer() {15, 30, 45, 60, 75, 105, 120, 135, 150, 165}
            ' The top ring value in display units, taken as an Integer. Both the upper and lower
            ' label columns divide it into sixths.
            Dim zoom As Integer = GetMaxValueOnTheDiagram()


            Dim PenCircle_Lines As Pen = Pens.Black
            ' Thin pen for the 45 sub-circles. It uses the configurable sub-line colour instead of
            ' the black reference pen.
            Dim PenCircle_SubLines As New Pen(Set_Diagram_SubLines_Color, 1)
            Dim PenCircle As New Pen(Set_Diagram_Lines_Color, 1)

            ' Fills the 2500 px diagram square, (250, 250) to (2750, 2750), with the diagram
            ' background colour before any grid lines.
            Dim simpleRectangle As New Rectangle(CInt(point_DiagramCenter.X - size_DiagramHalfWidth), CInt(point_DiagramCenter.Y - size_DiagramHalfHeight), size_DiagramWidth, size_DiagramHeight)
            gr.FillRectangle(New SolidBrush(Set_Diagram_BackgroundColor), simpleRectangle)

            '--- zeichne gesamte Kreislinien
            For Each Winkel In skalierung
                ' Each spoke ends on the bottom edge of the square at x = centre + 1250 · tan θ.
                ' For 15° that is 1500 + 335 = 1835. For 105°, tan is negative and the end lands
                ' far to the left, giving the mirror of 75°. 90° is not in the list, where tan
                ' would be unbounded. Steep spokes end outside the square, and drawInformations
                ' paints over that overshoot.
                X_NewPoint = CInt(point_DiagramCenter.X + (size_DiagramHalfWidth * Math.Tan(Winkel / 180 * Math.PI)))
                Y_NewPoint = CInt(point_DiagramCenter.Y + size_DiagramHalfHeight)
                gr.DrawLine(PenCircle, point_DiagramCenter.X, point_DiagramCenter.Y, X_NewPoint, Y_NewPoint)
            Next

            For Each Winkel In skalierung
                ' Negating both offsets and ending on the top edge (y = 250) mirrors the same ten
                ' spokes into the upper half.
                X_NewPoint = CInt(point_DiagramCenter.X - (size_DiagramHalfWidth * Math.Tan(Winkel / 180 * Math.PI)))
                Y_NewPoint = CInt(point_DiagramCenter.Y - size_DiagramHalfHeight)
                gr.DrawLine(PenCircle, point_DiagramCenter.X, point_DiagramCenter.Y, X_NewPoint, Y_NewPoint)
            Next

            ' 45 thin rings, 37.5 px apart, up to 1687.5 px. The outer ones exceed the square's
            ' 1250 px half-width and are clipped visually by the margin fill in drawInformations.
            For CircleC = 1 To 45
                gr.DrawEllipse(PenCircle_SubLines, DrawCircle(point_DiagramCenter, CInt((CircleC) * MaxRadius / 40)))
            Next


            ' Eight reference rings at 187.5 px spacing, up to 1500 px. Ring k carries the
            ' intensity label k · zoom / 6, and ring 6 (1125 px) coincides with the curve radius
            ' for MBCP at Magnification 1.
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(point_DiagramCenter.X, point_DiagramCenter.Y), CInt((1) * MaxRadius / 8)))
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(point_DiagramCenter.X, point_DiagramCenter.Y), CInt((2) * MaxRadius / 8)))
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(point_DiagramCenter.X, point_DiagramCenter.Y), CInt((3) * MaxRadius / 8)))
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(point_DiagramCenter.X, point_DiagramCenter.Y), CInt((4) * MaxRadius / 8)))
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(point_DiagramCenter.X, point_DiagramCenter.Y), CInt((5) * MaxRadius / 8)))
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(point_DiagramCenter.X, point_DiagramCenter.Y), CInt((6) * MaxRadius / 8)))
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(point_DiagramCenter.X, point_DiagramCenter.Y), CInt((7) * MaxRadius / 8)))
            gr.DrawEllipse(PenCircle, DrawCircle(New Point(point_DiagramCenter.X, point_DiagramCenter.Y), CInt((8) * MaxRadius / 8)))

            gr.DrawLine(PenCircle, point_DiagramCenter.X, point_DiagramCenter.Y, (point_DiagramCenter.X - size_DiagramHalfWidth), point_DiagramCenter.Y)
            gr.DrawLine(PenCircle, point_DiagramCenter.X, point_DiagramCenter.Y, point_DiagramCenter.X, (point_DiagramCenter.Y - size_DiagramHalfWidth))
            gr.DrawLine(PenCircle, point_DiagramCenter.X, point_DiagramCenter.Y, (point_DiagramCenter.X + size_DiagramHalfWidth), point_DiagramCenter.Y)
            gr.DrawLine(PenCircle, point_DiagramCenter.X, point_DiagramCenter.Y, point_DiagramCenter.X, (point_DiagramCenter.Y + size_DiagramHalfHeight))

            'draw around the center point a circle in backgroundcolor
            gr.FillEllipse(New SolidBrush(Set_Diagram_BackgroundColor), DrawCircle(New Point(point_DiagramCenter.X, point_DiagramCenter.Y), CInt((1) * MaxRadius / 8)))

            'Zeichne Werte
            If Set_ShowIntensityValues Then
                ' The ring labels are drawn as a column above the centre for rings 6 to 1, then
                ' below it, each on a small filled box so the grid lines do not cross the digits.
                Dim Value As Double = 0.0
                Dim stringSize As SizeF
                Dim posOnGraphic_X As Single = 0
                Dim posOnGraphic_Y As Single = 0
                ' A negative offset grows the box outward: the box starts 3 px before the text and
                ' is 6 px wider and taller than it.
                Dim sizeOfBackgroundOverlap_X As Single = -3
                Dim sizeOfBackgroundOverlap_Y As Single = -3

                ' Value for ring 6 is round(6 · zoom · CandelaMultiplier / 6 / Magnification). For
                ' MBCP 800, a multiplier of 1 and Magnification 2, the rings read 67, 133, 200,
                ' 267, 333 and 400. Ring 6 at 1125 px is where an intensity of 400 lands, because
                ' bigRadius is then 2250.
                Value = Math.Round(((6 * zoom) * CandelaMultiplier) / 6.0 / Magnification, 0)
                ' Trim turns the Double into text, and measuring it with TextRenderer gives the
                ' box size. That size is used both to centre the label on the vertical axis and to
                ' size its background.
                stringSize = TextRenderer.MeasureText(Trim(Value), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X - (stringSize.Width / 2))
                ' The label's middle is placed on ring 6, 6 · 1500 / 8 = 1125 px above the centre,
                ' by moving up half the text height.
                posOnGraphic_Y = (point_DiagramCenter.Y - (stringSize.Height / 2) - (6 * MaxRadius / 8))
                gr.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), posOnGraphic_X + sizeOfBackgroundOverlap_X, posOnGraphic_Y + sizeOfBackgroundOverlap_Y, stringSize.Width + Math.Abs(sizeOfBackgroundOverlap_X * 2), stringSize.Height + Math.Abs(sizeOfBackgroundOverlap_Y * 2))
                gr.DrawString((Trim(Value)).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), posOnGraphic_X, posOnGraphic_Y)

                Value = Math.Round(((5 * zoom) * CandelaMultiplier) / 6.0 / Magnification, 0)
                stringSize = TextRenderer.MeasureText(Trim(Value), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X - (stringSize.Width / 2))
                posOnGraphic_Y = (point_DiagramCenter.Y - (stringSize.Height / 2) - (5 * MaxRadius / 8))
                gr.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), posOnGraphic_X + sizeOfBackgroundOverlap_X, posOnGraphic_Y + sizeOfBackgroundOverlap_Y, stringSize.Width + Math.Abs(sizeOfBackgroundOverlap_X * 2), stringSize.Height + Math.Abs(sizeOfBackgroundOverlap_Y * 2))
                gr.DrawString((Trim(Value)).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), posOnGraphic_X, posOnGraphic_Y)

                Value = Math.Round(((4 * zoom) * CandelaMultiplier) / 6.0 / Magnification, 0)
                stringSize = TextRenderer.MeasureText(Trim(Value), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X - (stringSize.Width / 2))
                posOnGraphic_Y = (point_DiagramCenter.Y - (stringSize.Height / 2) - (4 * MaxRadius / 8))
                gr.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), posOnGraphic_X + sizeOfBackgroundOverlap_X, posOnGraphic_Y + sizeOfBackgroundOverlap_Y, stringSize.Width + Math.Abs(sizeOfBackgroundOverlap_X * 2), stringSize.Height + Math.Abs(sizeOfBackgroundOverlap_Y * 2))
                gr.DrawString((Trim(Value)).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), posOnGraphic_X, posOnGraphic_Y)

                Value = Math.Round(((3 * zoom) * CandelaMultiplier) / 6.0 / Magnification, 0)
                stringSize = TextRenderer.MeasureText(Trim(Value), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X - (stringSize.Width / 2))
                posOnGraphic_Y = (point_DiagramCenter.Y - (stringSize.Height / 2) - (3 * MaxRadius / 8))
                gr.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), posOnGraphic_X + sizeOfBackgroundOverlap_X, posOnGraphic_Y + sizeOfBackgroundOverlap_Y, stringSize.Width + Math.Abs(sizeOfBackgroundOverlap_X * 2), stringSize.Height + Math.Abs(sizeOfBackgroundOverlap_Y * 2))
                gr.DrawString((Trim(Value)).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), posOnGraphic_X, posOnGraphic_Y)

                Value = Math.Round(((2 * zoom) * CandelaMultiplier) / 6.0 / Magnification, 0)
                stringSize = TextRenderer.MeasureText(Trim(Value), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X - (stringSize.Width / 2))
                posOnGraphic_Y = (point_DiagramCenter.Y - (stringSize.Height / 2) - (2 * MaxRadius / 8))
                gr.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), posOnGraphic_X + sizeOfBackgroundOverlap_X, posOnGraphic_Y + sizeOfBackgroundOverlap_Y, stringSize.Width + Math.Abs(sizeOfBackgroundOverlap_X * 2), stringSize.Height + Math.Abs(sizeOfBackgroundOverlap_Y * 2))
                gr.DrawString((Trim(Value)).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), posOnGraphic_X, posOnGraphic_Y)

                Value = Math.Round(((1 * zoom) * CandelaMultiplier) / 6.0 / Magnification, 0)
                stringSize = TextRenderer.MeasureText(Trim(Value), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X - (stringSize.Width / 2))
                posOnGraphic_Y = (point_DiagramCenter.Y - (stringSize.Height / 2) - (1 * MaxRadius / 8))
                gr.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), posOnGraphic_X + sizeOfBackgroundOverlap_X, posOnGraphic_Y + sizeOfBackgroundOverlap_Y, stringSize.Width + Math.Abs(sizeOfBackgroundOverlap_X * 2), stringSize.Height + Math.Abs(sizeOfBackgroundOverlap_Y * 2))
                gr.DrawString((Trim(Value)).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), posOnGraphic_X, posOnGraphic_Y)

                ' The same six values are repeated below the centre (adding instead of
                ' subtracting), so the scale can be read on both the upward and the downward axis.
                Value = Math.Round(((6 * zoom) * CandelaMultiplier) / 6.0 / Magnification, 0)
                stringSize = TextRenderer.MeasureText(Trim(Value), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X - (stringSize.Width / 2))
                posOnGraphic_Y = (point_DiagramCenter.Y - (stringSize.Height / 2) + (6 * MaxRadius / 8))
                gr.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), posOnGraphic_X + sizeOfBackgroundOverlap_X, posOnGraphic_Y + sizeOfBackgroundOverlap_Y, stringSize.Width + Math.Abs(sizeOfBackgroundOverlap_X * 2), stringSize.Height + Math.Abs(sizeOfBackgroundOverlap_Y * 2))
                gr.DrawString((Trim(Value)).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), posOnGraphic_X, posOnGraphic_Y)

                Value = Math.Round(((5 * zoom) * CandelaMultiplier) / 6.0 / Magnification, 0)
                stringSize = TextRenderer.MeasureText(Trim(Value), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X - (stringSize.Width / 2))
                posOnGraphic_Y = (point_DiagramCenter.Y - (stringSize.Height / 2) + (5 * MaxRadius / 8))
                gr.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), posOnGraphic_X + sizeOfBackgroundOverlap_X, posOnGraphic_Y + sizeOfBackgroundOverlap_Y, stringSize.Width + Math.Abs(sizeOfBackgroundOverlap_X * 2), stringSize.Height + Math.Abs(sizeOfBackgroundOverlap_Y * 2))
                gr.DrawString((Trim(Value)).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), posOnGraphic_X, posOnGraphic_Y)

                Value = Math.Round(((4 * zoom) * CandelaMultiplier) / 6.0 / Magnification, 0)
                stringSize = TextRenderer.MeasureText(Trim(Value), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X - (stringSize.Width / 2))
                posOnGraphic_Y = (point_DiagramCenter.Y - (stringSize.Height / 2) + (4 * MaxRadius / 8))
                gr.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), posOnGraphic_X + sizeOfBackgroundOverlap_X, posOnGraphic_Y + sizeOfBackgroundOverlap_Y, stringSize.Width + Math.Abs(sizeOfBackgroundOverlap_X * 2), stringSize.Height + Math.Abs(sizeOfBackgroundOverlap_Y * 2))
                gr.DrawString((Trim(Value)).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), posOnGraphic_X, posOnGraphic_Y)

                Value = Math.Round(((3 * zoom) * CandelaMultiplier) / 6.0 / Magnification, 0)
                stringSize = TextRenderer.MeasureText(Trim(Value), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X - (stringSize.Width / 2))
                posOnGraphic_Y = (point_DiagramCenter.Y - (stringSize.Height / 2) + (3 * MaxRadius / 8))
                gr.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), posOnGraphic_X + sizeOfBackgroundOverlap_X, posOnGraphic_Y + sizeOfBackgroundOverlap_Y, stringSize.Width + Math.Abs(sizeOfBackgroundOverlap_X * 2), stringSize.Height + Math.Abs(sizeOfBackgroundOverlap_Y * 2))
                gr.DrawString((Trim(Value)).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), posOnGraphic_X, posOnGraphic_Y)

                Value = Math.Round(((2 * zoom) * CandelaMultiplier) / 6.0 / Magnification, 0)
                stringSize = TextRenderer.MeasureText(Trim(Value), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X - (stringSize.Width / 2))
                posOnGraphic_Y = (point_DiagramCenter.Y - (stringSize.Height / 2) + (2 * MaxRadius / 8))
                gr.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), posOnGraphic_X + sizeOfBackgroundOverlap_X, posOnGraphic_Y + sizeOfBackgroundOverlap_Y, stringSize.Width + Math.Abs(sizeOfBackgroundOverlap_X * 2), stringSize.Height + Math.Abs(sizeOfBackgroundOverlap_Y * 2))
                gr.DrawString((Trim(Value)).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), posOnGraphic_X, posOnGraphic_Y)

                Value = Math.Round(((1 * zoom) * CandelaMultiplier) / 6.0 / Magnification, 0)
                stringSize = TextRenderer.MeasureText(Trim(Value), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X - (stringSize.Width / 2))
                posOnGraphic_Y = (point_DiagramCenter.Y - (stringSize.Height / 2) + (1 * MaxRadius / 8))
                gr.FillRectangle(New SolidBrush(Set_ValuesBackgroundColor), posOnGraphic_X + sizeOfBackgroundOverlap_X, posOnGraphic_Y + sizeOfBackgroundOverlap_Y, stringSize.Width + Math.Abs(sizeOfBackgroundOverlap_X * 2), stringSize.Height + Math.Abs(sizeOfBackgroundOverlap_Y * 2))
                gr.DrawString((Trim(Value)).ToString, Set_ValuesFontFamily, New SolidBrush(Set_ValuesColor), posOnGraphic_X, posOnGraphic_Y)


            End If

        End Sub

        ''' <summary>
        ''' Draws the four main planes with the same gamma-to-screen mapping as class PolarDiagram, but with
        ''' the radius set to intensity / MBCP × bigRadius. An intensity equal to MBCP therefore
        ''' reaches 1125 px at Magnification 1. C0/C180 use one pen and C90/C270 a dashed one,
        ''' matching the legend keys in drawInformations.
        ''' </summary>
        Private Sub drawPolarCurve(ByVal gr As Graphics)

            Dim old_X As Integer = 0
            Dim old_Y As Integer = 0

            Dim X As Integer = 0
            Dim Y As Integer = 0

            ' 0.75 × 1500 × Magnification, so 1125 px at Magnification 1 and 2250 px at 2. Curves
            ' that large extend past the square and get covered by the margin fill.
            Dim bigRadius As Integer = CInt(0.75 * point_DiagramCenter.X * Magnification)
            Dim x_start As Integer = CInt(point_DiagramCenter.X)
            Dim y_start As Integer = CInt(point_DiagramCenter.Y + (IntDistr(0, 0) / MBCP * CandelaMultiplier * bigRadius))

            Dim penC0C180 As Pen = New Pen(Set_PenColor_For_C0_C180)
            Dim penC90C270 As Pen = New Pen(Set_PenColor_For_C90_C270)
            Dim SizeList As Integer = VerticalAngles.Length - 1
            Dim SampleRate As Integer = 1
            penC0C180.Width = 10
            penC90C270.Width = 10
            ' GDI+ scales dash lengths by the pen width, so with a 10 px pen the pattern {3, 3}
            ' gives 30 px dashes and 30 px gaps.
            penC90C270.DashPattern = New Single() {3.0F, 3.0F}

            Dim arrayOfPoints As Point() = New Point(CInt(SizeList / SampleRate)) {}

            For HPlane = 0 To HorizontalAngles.Length - 1

                ' Each plane gets a fresh array, sized for one point per vertical angle.
                arrayOfPoints = New Point(CInt(SizeList / SampleRate)) {}

                ' Exact Double matching: only horizontal angles of exactly 0, 90, 180 and 270 are
                ' drawn, and all other rows are ignored.
                Select Case HorizontalAngles(HPlane)
                    Case 0, 0
                        For VPlaneA = 0 To SizeList Step SampleRate
                            Select Case VerticalAngles(VPlaneA)
                                Case 0, 0 To 90, 90
                                    ' For MBCP 1000, an intensity of 500 at γ = 30° and bigRadius
                                    ' 1125: r = 562.5, x = 1500 + 0.5 · 562.5 ≈ 1781 and y = 1500
                                    ' + 0.866 · 562.5 ≈ 1987, which is right of and below the
                                    ' centre.
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(point_DiagramCenter.X + (Math.Sin(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius), CInt(point_DiagramCenter.Y + (Math.Cos(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius))
                                Case 90 To 180, 180
                                    ' For gamma above 90°, cos(γ − 90°) = sin γ and the subtracted
                                    ' sine equals +cos γ. The points continue smoothly into the
                                    ' upper half, with γ = 180° straight above the centre.
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(point_DiagramCenter.X + (Math.Cos((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius), CInt(point_DiagramCenter.Y - (Math.Sin((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius))

                            End Select

                        Next
                        ' DrawLines needs at least two points. A VerticalAngles array with one
                        ' entry throws here, and the error ends up in createPolarDiagram's message
                        ' box.
                        gr.DrawLines(penC0C180, arrayOfPoints)
                    Case 90, 90
                        For VPlaneA = 0 To SizeList Step SampleRate
                            Select Case VerticalAngles(VPlaneA)
                                Case 0, 0 To 90, 90
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(point_DiagramCenter.X + (Math.Sin(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius), CInt(point_DiagramCenter.Y + (Math.Cos(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius))
                                Case 90 To 180, 180
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(point_DiagramCenter.X + (Math.Cos((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius), CInt(point_DiagramCenter.Y - (Math.Sin((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius))
                            End Select
                        Next
                        gr.DrawLines(penC90C270, arrayOfPoints)

                    Case 180, 180
                        For VPlaneA = 0 To SizeList Step SampleRate
                            Select Case VerticalAngles(VPlaneA)
                                Case 0, 0 To 90, 90
                                    ' The x term is negated for C180 and C270, placing these
                                    ' planes to the left of the vertical axis opposite C0 and C90.
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(point_DiagramCenter.X - (Math.Sin(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius), CInt(point_DiagramCenter.Y + (Math.Cos(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius))
                                Case 90 To 180, 180
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(point_DiagramCenter.X - (Math.Cos((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius), CInt(point_DiagramCenter.Y - (Math.Sin((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius))
                            End Select
                        Next
                        gr.DrawLines(penC0C180, arrayOfPoints)
                    Case 270, 270
                        For VPlaneA = 0 To SizeList Step SampleRate
                            Select Case VerticalAngles(VPlaneA)
                                Case 0, 0 To 90, 90
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(point_DiagramCenter.X - (Math.Sin(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius), CInt(point_DiagramCenter.Y + (Math.Cos(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius))
                                Case 90 To 180, 180
                                    arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(point_DiagramCenter.X - (Math.Cos((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius), CInt(point_DiagramCenter.Y - (Math.Sin((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(HPlane, VPlaneA)) / MBCP * bigRadius))
                            End Select
                        Next
                        gr.DrawLines(penC90C270, arrayOfPoints)
                End Select
            Next


        End Sub
        ''' <summary>
        ''' Draws one pair of half-planes chosen by row index: the first to the right of the
        ''' vertical axis and the second mirrored to the left, both with the rotation pen.
        ''' createPolarDiagram calls it when isAnimated is set, and drawInformations labels the same
        ''' two rows.
        ''' </summary>
        Public Sub drawAnimatedPolarCurve(ByVal gr As Graphics)

            Dim old_X As Integer = 0
            Dim old_Y As Integer = 0

            Dim X As Integer = 0
            Dim Y As Integer = 0

            ' Same radius scaling as drawPolarCurve, so the rotation pair and the main planes
            ' share the ring labels from drawDiagramBackground.
            Dim bigRadius As Integer = CInt(0.75 * point_DiagramCenter.X * Magnification)
            Dim x_start As Integer = CInt(point_DiagramCenter.X)
            Dim y_start As Integer = CInt(point_DiagramCenter.Y + (IntDistr(0, 0) / MBCP * CandelaMultiplier * bigRadius))

            Dim penRotation As Pen = New Pen(Set_PenColor_Under_Rotation)
            ' The row indices are read once. An index outside IntDistr's first dimension, such as
            ' the default −1, throws on the first point and is reported by createPolarDiagram.
            Dim Plane1_for_Rotation As Integer = Set_Horizontal_HalfPlane1_For_Rotation_Diagram
            Dim Plane2_for_Rotation As Integer = Set_Horizontal_HalfPlane2_For_Rotation_Diagram
            Dim SizeList As Integer = VerticalAngles.Length - 1
            Dim SampleRate As Integer = 1
            penRotation.Width = 10


            ' Sized straight from SizeList, since SampleRate is 1 and each vertical angle fills
            ' its own slot.
            Dim arrayOfPoints As Point() = New Point(SizeList) {}
            For VPlaneA = 0 To SizeList Step SampleRate
                Select Case VerticalAngles(VPlaneA)
                    Case 0, 0 To 90, 90
                        ' Uses the right-hand mapping, x = centre + sin γ · r, for the first
                        ' plane's row.
                        arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(point_DiagramCenter.X + (Math.Sin(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(Plane1_for_Rotation, VPlaneA)) / MBCP * bigRadius), CInt(point_DiagramCenter.Y + (Math.Cos(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(Plane1_for_Rotation, VPlaneA)) / MBCP * bigRadius))
                    Case 90 To 180, 180
                        arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(point_DiagramCenter.X + (Math.Cos((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(Plane1_for_Rotation, VPlaneA)) / MBCP * bigRadius), CInt(point_DiagramCenter.Y - (Math.Sin((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(Plane1_for_Rotation, VPlaneA)) / MBCP * bigRadius))

                End Select
            Next
            gr.DrawLines(penRotation, arrayOfPoints)
            ' The array is replaced before the second plane, so none of the first plane's points
            ' carry over.
            arrayOfPoints = New Point(SizeList) {}
            For VPlaneA = 0 To SizeList Step SampleRate
                Select Case VerticalAngles(VPlaneA)
                    Case 0, 0 To 90, 90
                        ' The negated x term mirrors the second row to the left. For example, rows
                        ' 2 and 14 of a 15°-step table appear as C30 on the right and C210 on the
                        ' left.
                        arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(point_DiagramCenter.X - (Math.Sin(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(Plane2_for_Rotation, VPlaneA)) / MBCP * bigRadius), CInt(point_DiagramCenter.Y + (Math.Cos(VerticalAngles(VPlaneA) / 180 * Math.PI) * IntDistr(Plane2_for_Rotation, VPlaneA)) / MBCP * bigRadius))
                    Case 90 To 180, 180
                        arrayOfPoints(CInt(VPlaneA / SampleRate)) = New Point(CInt(point_DiagramCenter.X - (Math.Cos((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(Plane2_for_Rotation, VPlaneA)) / MBCP * bigRadius), CInt(point_DiagramCenter.Y - (Math.Sin((VerticalAngles(VPlaneA) - 90) / 180 * Math.PI) * IntDistr(Plane2_for_Rotation, VPlaneA)) / MBCP * bigRadius))

                End Select
            Next
            gr.DrawLines(penRotation, arrayOfPoints)

        End Sub
        ''' <summary>
        ''' Runs after the curves. It paints the four margins around the diagram square, which hides
        ''' grid and curve overshoot, then draws the angle labels, the square's border, the unit
        ''' note, the flux and peak notes, and the plane legend. All positions are fixed pixels in
        ''' the 3000 × 3250 frame with the centre at (1500, 1500), so changing those sizes or the
        ''' shift leaves this text where it is.
        ''' </summary>
        Private Sub drawInformations(ByVal gr As Graphics)

            'Prepare Information
            Dim informationString As String = "Values in " + TypeOfIntValuesOnDiagram.ToString
            ' Reused for the unit note and the plane label boxes. The positions below are whole
            ' pixels, so the Single sums are converted on assignment.
            Dim stringSize As SizeF
            Dim posOnGraphic_X As Integer = 0
            Dim posOnGraphic_Y As Integer = 0
            ' Each text box extends 15 px beyond its text on every side.
            Dim sizeOfBackgroundOverlap_X As Integer = -15
            Dim sizeOfBackgroundOverlap_Y As Integer = -15


            'pen under Rotation
            Dim penRotation As Pen = New Pen(Set_PenColor_Under_Rotation)
            ' The same row indices as drawAnimatedPolarCurve, so the legend names the planes
            ' actually drawn.
            Dim Plane1_for_Rotation As Integer = Set_Horizontal_HalfPlane1_For_Rotation_Diagram
            Dim Plane2_for_Rotation As Integer = Set_Horizontal_HalfPlane2_For_Rotation_Diagram

            'pen for C0_C180
            Dim penC0C180 As Pen = New Pen(Set_PenColor_For_C0_C180)
            'pen for C90_C270
            Dim penC90C270 As Pen = New Pen(Set_PenColor_For_C90_C270)

            'Diagram
            Dim diagramBorderPen As Pen = New Pen(Set_Diagram_BorderLines_Color, 1)

            ' These pens copy the curve pens' width and dash pattern, so each legend key looks
            ' like its curve.
            penC0C180.Width = 10
            penC90C270.Width = 10
            penC90C270.DashPattern = New Single() {3.0F, 3.0F}

            ' Top band (0, 0, 3000, 250), left band (0, 0, 250, 3250) and right band (2750, 0,
            ' 250, 3250) frame the square from 250 to 2750.
            Dim BackgroundRegion_top As Rectangle = New Rectangle(0, 0, size_PictureWidth, point_DiagramCenter.Y - size_DiagramHalfHeight)
            Dim BackgroundRegion_left As Rectangle = New Rectangle(0, 0, point_DiagramCenter.X - size_DiagramHalfWidth, size_PictureHeight)
            ' The bottom band starts at y = 2500 − (−125 · 2) = 2750, with width 2500 and height
            ' 3250 − 2500 + 125 = 875. Together with the side bands it covers everything below the
            ' square.
            Dim BackgroundRegion_bottom As Rectangle = New Rectangle(point_DiagramCenter.X - size_DiagramHalfWidth, size_DiagramHeight - (point_DiagramShift.Y * 2), size_DiagramWidth, size_PictureHeight - size_DiagramHeight - point_DiagramShift.Y)
            Dim BackgroundRegion_right As Rectangle = New Rectangle(size_PictureWidth - (size_PictureWidth - size_DiagramWidth) / 2, 0, point_DiagramCenter.X - size_DiagramHalfWidth, size_PictureHeight)

            ' Filling after the curves is what clips them. Spokes, rings and enlarged curves
            ' beyond the square are painted over with the picture background.
            gr.FillRectangle(New SolidBrush(Set_BackgroundColor), BackgroundRegion_top)
            gr.FillRectangle(New SolidBrush(Set_BackgroundColor), BackgroundRegion_left)
            gr.FillRectangle(New SolidBrush(Set_BackgroundColor), BackgroundRegion_bottom)
            gr.FillRectangle(New SolidBrush(Set_BackgroundColor), BackgroundRegion_right)

            'Zeichne Werte 

            If Set_ShowAngles Then
                ' Each label sits where its spoke leaves the square. The 15° spoke meets the
                ' bottom edge at about x = 1835 (label at 1800). The 75° spoke meets the right
                ' edge at y = 1500 + 1250 · tan 15° ≈ 1835 (label at 1825). The 45° spokes hit the
                ' corners.
                gr.DrawString("180 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(1440, 150))
                gr.DrawString("0 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(1460, 2775))
                gr.DrawString("90 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(100, 1475))
                gr.DrawString("90 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(2800, 1475))

                gr.DrawString("15 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(1100, 2775))
                gr.DrawString("15 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(1800, 2775))
                gr.DrawString("30 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(710, 2775))
                gr.DrawString("30 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(2190, 2775))
                gr.DrawString("45 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(100, 2775))
                gr.DrawString("45 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(2775, 2775))

                ' The upper labels mirror the lower ones: 165° pairs with 15°, 150° with 30°, 135°
                ' with the upper corners, and 120° and 105° on the side edges.
                gr.DrawString("165 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(1100, 150))
                gr.DrawString("165 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(1800, 150))
                gr.DrawString("150 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(710, 150))
                gr.DrawString("150 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(2190, 150))
                gr.DrawString("135 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(70, 150))
                gr.DrawString("135 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(2775, 150))
                gr.DrawString("120 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(70, 725))
                gr.DrawString("120 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(2800, 725))
                gr.DrawString("105 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(70, 1130))
                gr.DrawString("105 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(2800, 1130))

                gr.DrawString("75 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(100, 1825))
                gr.DrawString("75 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(2800, 1825))
                gr.DrawString("60 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(100, 2225))
                gr.DrawString("60 °", Set_AnglesFontFamily, New SolidBrush(Set_AnglesColor), New PointF(2800, 2225))

            End If

            ' A 1 px frame along the four edges of the square, drawn over the margin fill so the
            ' diagram boundary stays visible.
            gr.DrawLine(diagramBorderPen, point_DiagramCenter.X - size_DiagramHalfWidth, point_DiagramCenter.Y - size_DiagramHalfHeight, point_DiagramCenter.X - size_DiagramHalfWidth, point_DiagramCenter.Y + size_DiagramHalfHeight)
            gr.DrawLine(diagramBorderPen, point_DiagramCenter.X - size_DiagramHalfWidth, point_DiagramCenter.Y - size_DiagramHalfHeight, point_DiagramCenter.X + size_DiagramHalfWidth, point_DiagramCenter.Y - size_DiagramHalfHeight)
            gr.DrawLine(diagramBorderPen, point_DiagramCenter.X + size_DiagramHalfWidth, point_DiagramCenter.Y - size_DiagramHalfHeight, point_DiagramCenter.X + size_DiagramHalfWidth, point_DiagramCenter.Y + size_DiagramHalfHeight)
            gr.DrawLine(diagramBorderPen, point_DiagramCenter.X - size_DiagramHalfWidth, point_DiagramCenter.Y + size_DiagramHalfHeight, point_DiagramCenter.X + size_DiagramHalfWidth, point_DiagramCenter.Y + size_DiagramHalfHeight)

            ' The unit note goes in the top-right corner inside the square: x = 2700 − text width
            ' and y = 350 − text height. It is measured with the values font and drawn with the
            ' unit font.
            If Set_ShowUnit Then
                stringSize = TextRenderer.MeasureText(Trim(informationString), Set_ValuesFontFamily)
                posOnGraphic_X = (point_DiagramCenter.X + size_DiagramHalfWidth - stringSize.Width - 50)
                posOnGraphic_Y = (point_DiagramCenter.Y - size_DiagramHalfHeight - stringSize.Height + 100)
                gr.FillRectangle(New SolidBrush(Set_UnitInformation_BackgroundColor), Convert.ToSingle(posOnGraphic_X + sizeOfBackgroundOverlap_X), Convert.ToSingle(posOnGraphic_Y + sizeOfBackgroundOverlap_Y), stringSize.Width + 2 * Math.Abs(sizeOfBackgroundOverlap_X), stringSize.Height + 2 * Math.Abs(sizeOfBackgroundOverlap_Y))
                gr.DrawString((Trim(informationString)).ToString, Set_UnitInformationFontFamily, New SolidBrush(Set_UnitInformation_Color), posOnGraphic_X, posOnGraphic_Y)
            End If


            If showTotalFlux Then
                ' The flux note is placed 250 px right of the centre, 300 px above the picture
                ' bottom, at (1750, 2950). The maximum-intensity note sits 100 px below it.
                gr.DrawString("Total flux: " + Math.Round(TotalFlux, 0).ToString + " lm", Set_InformationsFontFamily, New SolidBrush(Set_InformationsColor), New PointF(point_DiagramCenter.X + 250, size_PictureHeight - 300))
            End If

            If showMBCP Then
                ' MBCP is in the raw units of O_IntDistr, so multiplying by CandelaMultiplier
                ' gives the printed peak in cd, rounded to a whole number.
                gr.DrawString("Maximum intensity: " + Math.Round(MBCP * CandelaMultiplier, 0).ToString + " cd", Set_InformationsFontFamily, New SolidBrush(Set_InformationsColor), New PointF(point_DiagramCenter.X + 250, size_PictureHeight - 200))
            End If
            If Set_ShowInformationOfPlanes Then

                If isAnimated Then
                    ' Joins the two rows' angles into one legend entry. With angles 30 and 210 it
                    ' reads "C30-210". The key line drawn at x 950–1300 uses the rotation pen,
                    ' since both halves share it.
                    informationString = "C" + HorizontalAngles(Plane1_for_Rotation).ToString + "-" + HorizontalAngles(Plane2_for_Rotation).ToString
                    gr.DrawString(informationString, Set_InformationsFontFamily, New SolidBrush(Set_InformationsColor), New PointF(500, size_PictureHeight - 300))
                    gr.DrawLine(penRotation, 950, size_PictureHeight - 275, 1300, size_PictureHeight - 275)
                    ' The second plane is drawn left of the axis, so its label goes into the
                    ' bottom-left corner of the square at x = 300, 50 px above the bottom edge.
                    informationString = "C" + HorizontalAngles(Plane2_for_Rotation).ToString
                    stringSize = TextRenderer.MeasureText(Trim(informationString), Set_UnitInformationFontFamily)
                    posOnGraphic_X = (point_DiagramCenter.X - size_DiagramHalfWidth + 50)
                    posOnGraphic_Y = (point_DiagramCenter.Y + size_DiagramHalfHeight - stringSize.Height - 50)

                    gr.FillRectangle(New SolidBrush(Set_UnitInformation_BackgroundColor), Convert.ToSingle(posOnGraphic_X + sizeOfBackgroundOverlap_X), Convert.ToSingle(posOnGraphic_Y + sizeOfBackgroundOverlap_Y), stringSize.Width + 2 * Math.Abs(sizeOfBackgroundOverlap_X), stringSize.Height + 2 * Math.Abs(sizeOfBackgroundOverlap_Y))
                    gr.DrawString((Trim(informationString)).ToString, Set_UnitInformationFontFamily, New SolidBrush(Set_UnitInformation_Color), posOnGraphic_X, posOnGraphic_Y)

                    ' The first plane is drawn right of the axis, so its label goes into the
                    ' bottom-right corner, right-aligned 50 px inside the edge.
                    informationString = "C" + HorizontalAngles(Plane1_for_Rotation).ToString
                    stringSize = TextRenderer.MeasureText(Trim(informationString), Set_ValuesFontFamily)
                    posOnGraphic_X = (point_DiagramCenter.X + size_DiagramHalfWidth - stringSize.Width - 50)
                    posOnGraphic_Y = (point_DiagramCenter.Y + size_DiagramHalfHeight - stringSize.Height - 50)

                    gr.FillRectangle(New SolidBrush(Set_UnitInformation_BackgroundColor), Convert.ToSingle(posOnGraphic_X + sizeOfBackgroundOverlap_X), Convert.ToSingle(posOnGraphic_Y + sizeOfBackgroundOverlap_Y), stringSize.Width + 2 * Math.Abs(sizeOfBackgroundOverlap_X), stringSize.Height + 2 * Math.Abs(sizeOfBackgroundOverlap_Y))
                    gr.DrawString((Trim(informationString)).ToString, Set_UnitInformationFontFamily, New SolidBrush(Set_UnitInformation_Color), posOnGraphic_X, posOnGraphic_Y)

                Else

                    gr.DrawString("C0-180", Set_InformationsFontFamily, New SolidBrush(Set_InformationsColor), New PointF(500, size_PictureHeight - 300))
                    gr.DrawLine(penC0C180, 950, size_PictureHeight - 275, 1300, size_PictureHeight - 275)
                    gr.DrawString("C90-270", Set_InformationsFontFamily, New SolidBrush(Set_InformationsColor), New PointF(500, size_PictureHeight - 200))
                    gr.DrawLine(penC90C270, 950, size_PictureHeight - 175, 1300, size_PictureHeight - 175)
                End If
            End If


        End Sub

        ''' <summary>
        ''' Returns the top ring value in display units. The Integer is returned as Object, because
        ''' the function declares no type, and drawDiagramBackground converts it back.
        ''' </summary>
        Public Function GetMaxValueOnTheDiagram()
            Dim maxValue As Integer = 0
            ' Any string other than the two handled cases leaves maxValue at 0, and every ring
            ' label then shows 0.
            Select Case TypeOfIntValuesOnDiagram
                Case "cd"
                    ' CInt rounds half to even, so the ring labels derive from a rounded peak.
                    ' MBCP 812.4 gives 812, and ring 1 then reads round(812 / 6) = 135 at a
                    ' multiplier and Magnification of 1.
                    maxValue = CInt(MBCP)
                Case "cd/klm"
                    ' Converts the peak to cd per 1000 lm. MBCP 800 with TotalFlux 2000 gives 400.
                    ' The rings keep their radii and only their labels change. A TotalFlux of 0
                    ' makes the quotient infinite and CInt throw, which createPolarDiagram catches
                    ' before the rest of the drawing.
                    maxValue = CInt(MBCP * 1000 / TotalFlux)
            End Select
            Return maxValue
        End Function

    End Class

End Class
