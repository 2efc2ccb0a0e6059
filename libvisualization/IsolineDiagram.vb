Imports libcalculation.CoreFunctions
Imports System.Windows.Forms
Imports System.Drawing
Imports System
Imports System.Drawing.Color
Imports System.Drawing.Bitmap
Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text


''' <summary>
''' Builds an illuminance iso-line diagram for a fitting at mounting height MH from an intensity
''' table indexed by horizontal (C) and vertical (gamma) angles. get_X_data and get_Y_data lay an
''' N-point grid over plus and minus rangeOfMH mounting heights. get_Z_data turns every grid point
''' into C and gamma with getPlaneC and getPlaneG, interpolates the table and applies the
''' inverse-square and cosine laws. conrec then walks the grid cells and emits one line segment per
''' contour crossing. Segments and the aiming-point cross are mapped from ground units to pixels of
''' the curveWidth by curveHeight plot area and drawn on the shared gr, which must be assigned and
''' rangeOfMH set before any of this runs.
''' </summary>
Public Class IsolineDiagram

    ''' <summary>
    ''' Its Linear call is used twice per grid point in get_Z_data, first along C between two table
    ''' columns, then along gamma between those two results.
    ''' </summary>
    Dim Interpolation As New Interpolations

#Region "Properties_to_be_changed"

    Public Property O_HorizontalAngles As Double() = {}

    Public Property O_VerticalAngles As Double() = {}

    ''' <summary>
    ''' Indexed (horizontal angle index, vertical angle index) to match O_HorizontalAngles and
    ''' O_VerticalAngles; the bracket search in get_Z_data relies on both angle arrays rising in
    ''' order.
    ''' </summary>
    Public Property O_IntDistr As Double(,) = {}

    ''' <summary>
    ''' Applied to every table value as it is read, before any interpolation.
    ''' </summary>
    Public Property O_CandelaMultiplier As Double = 1

    Private _rangeOfMH As Integer = 5
    Public Property rangeOfMH As Integer
        Get
            Return _rangeOfMH
        End Get
        Set(value As Integer)
            ' rangeX and rangeY are assigned only here, so this setter must run before the grid or
            ' drawing methods use them; a value of 5 makes both axes span -5·MH to +5·MH.
            _rangeOfMH = value
            rangeX = {-value, value}
            rangeY = {-value, value}
        End Set
    End Property

    Private Property rangeX As Double()
    Private Property rangeY As Double()

    Public Property contourLines As Double() = {}

    Public Property MH As Double = 0

    ''' <summary>
    ''' Indexed by the contour level index k inside conrec, so it needs at least nc entries.
    ''' </summary>
    Public Property contourLineColors As Color() = {}

    Public Property unitOfMH As String = "m"

    Public Property saveFilePath As String = ""

    Public Property showPositionOfMBCP As Boolean = True

    Public Property showHouseAndStreetSide As Boolean = True

    Public Property showCalculationBasedOn As Boolean = True

    Public Property anglePositionOfMBCP As Double()

    Public Property bgColor As Color = Color.White
    Public Property bgDiagramColor As Color = Color.White
    Public Property fontStyle As Font = New Font("Arial", 12)
    Public Property fontColor As Color = Color.Black
    Public Property diagramFrameColor As Color = Color.Black
    Public Property mainLineColor As Color = Color.Gray
    Public Property subLineColor As Color = Color.Gray
    Public Property MBCPColor As Color = Color.Red

#End Region

    ''' <summary>
    ''' Pixel size of the plot area; the full ground range on each axis is scaled onto it by the two
    ''' drawing methods.
    ''' </summary>
    Dim curveWidth As Integer = 800
    Dim curveHeight As Integer = 800
    ''' <summary>
    ''' Grid points per axis, so get_Z_data evaluates 100 × 100 = 10000 points and conrec sees 99 ×
    ''' 99 cells.
    ''' </summary>
    Dim N As Integer = 100

    ''' <summary>
    ''' Leaves 300 pixels of extra width and 150 of extra height around the plot area.
    ''' </summary>
    Dim img_size_width As Integer = curveWidth + 300
    Dim img_size_height As Integer = curveHeight + 150

    ''' <summary>
    ''' drawIsolineCurves and drawCrossAtSpecifiedPosition draw onto this, so it must hold a
    ''' Graphics before conrec or the cross runs.
    ''' </summary>
    Dim gr As Graphics
    ''' <summary>
    ''' Pixel offsets of the plot area's left and top edges inside the image.
    ''' </summary>
    Dim x_shift As Integer = 70
    Dim y_shift = 50

    ''' <summary>
    ''' Keeps the last factor chosen by getConversionFactor, so a unit other than m or ft reuses the
    ''' previous one.
    ''' </summary>
    Dim conversionFactor As Double = 1


    ''' <summary>
    ''' Spreads N points evenly from rangeX(0) to rangeX(1) and scales them by MH into ground units;
    ''' with rangeOfMH 5 and MH 10 the points run from -50 to 50 in steps of 100/99, about 1.01.
    ''' </summary>
    Private Function get_X_data()
        Dim h As Double = 0
        Dim X(N - 1) As Double
        For i = 0 To N - 1
            h = rangeX(0) + (rangeX(1) - rangeX(0)) * i / (N - 1)
            X(i) = (h) * MH
        Next
        Return X
    End Function

    ''' <summary>
    ''' Same spacing as get_X_data but over rangeY.
    ''' </summary>
    Private Function get_Y_data()
        Dim h As Double = 0
        Dim Y(N - 1) As Double
        For i = 0 To N - 1
            h = rangeY(0) + (rangeY(1) - rangeY(0)) * i / (N - 1)
            Y(i) = (h) * MH
        Next
        Return Y
    End Function

    ''' <summary>
    ''' Returns illuminance Z(i, j) for every pair of X(i) and Y(j) by bilinear interpolation of the
    ''' intensity table at the point's C and gamma.
    ''' </summary>
    Private Function get_Z_data(ByVal X As Double(), ByVal Y As Double())
        Dim Z(X.Length - 1, Y.Length - 1) As Double
        Dim x_value As Double = 0
        Dim y_value As Double = 0
        Dim intDistr_X As Double = 0
        Dim intDistr_Y As Double = 0
        Dim intDistr_Z As Double = 0

        Dim horAngle_1 As Double
        Dim horAngle_2 As Double
        Dim horAnglePos_x1 As Double
        Dim horAnglePos_x2 As Double

        Dim verAngle_1 As Double
        Dim verAngle_2 As Double
        Dim verAnglePos_y1 As Double
        Dim verAnglePos_y2 As Double

        Dim x_1_value As Double
        Dim x_2_value As Double
        Dim y_1_value As Double
        Dim y_2_value As Double

        Dim value_1_C As Double
        Dim value_2_C As Double
        Dim value_1_G As Double

        Dim value As Double = 0
        For i = 0 To X.Length - 1
            For j = 0 To Y.Length - 1
                x_value = X(i)
                y_value = Y(j)
                ' C is the point's azimuth around the fitting and gamma its angle from straight
                ' down, both in degrees.
                intDistr_X = getPlaneC(x_value, y_value)
                intDistr_Y = getPlaneG(x_value, y_value)

                'get minimum horizontal angle value to use to interpolate C
                For k = 0 To O_HorizontalAngles.Length - 1
                    ' The first angle strictly above the point's angle closes the bracket and the
                    ' previous one opens it, so an angle equal to a table entry uses that entry as
                    ' the lower bound.
                    If O_HorizontalAngles(k) > intDistr_X Then
                        horAngle_1 = O_HorizontalAngles(k - 1)
                        horAngle_2 = O_HorizontalAngles(k)
                        horAnglePos_x1 = k - 1
                        horAnglePos_x2 = k
                        Exit For
                    End If
                Next

                'get minimum vertical angle value to use to interpolate G
                For k = 0 To O_VerticalAngles.Length - 1
                    If O_VerticalAngles(k) > intDistr_Y Then
                        verAngle_1 = O_VerticalAngles(k - 1)
                        verAngle_2 = O_VerticalAngles(k)
                        verAnglePos_y1 = k - 1
                        verAnglePos_y2 = k
                        Exit For
                    End If
                Next

                x_1_value = horAngle_1
                x_2_value = horAngle_2
                ' Lower gamma row: intensity at the point's C, interpolated between the two
                ' bracketing columns.
                y_1_value = O_IntDistr(horAnglePos_x1, verAnglePos_y1) * O_CandelaMultiplier
                y_2_value = O_IntDistr(horAnglePos_x2, verAnglePos_y1) * O_CandelaMultiplier
                value_1_C = Interpolation.Linear(intDistr_X, x_1_value, y_1_value, x_2_value, y_2_value)

                x_1_value = horAngle_1
                x_2_value = horAngle_2
                ' The same C interpolation on the upper gamma row.
                y_1_value = O_IntDistr(horAnglePos_x1, verAnglePos_y2) * O_CandelaMultiplier
                y_2_value = O_IntDistr(horAnglePos_x2, verAnglePos_y2) * O_CandelaMultiplier
                value_2_C = Interpolation.Linear(intDistr_X, x_1_value, y_1_value, x_2_value, y_2_value)
                ' Interpolating along gamma between the two row results completes the bilinear
                ' step.
                value_1_G = Interpolation.Linear(intDistr_Y, verAngle_1, value_1_C, verAngle_2, value_2_C)
                ' Illuminance on the ground is intensity over the squared distance to the fitting
                ' times cos gamma; directly below a 1000 cd fitting at MH 10 this gives 1000 / (0
                ' + 0 + 100) · cos 0 = 10.
                value = value_1_G / (x_value ^ 2 + y_value ^ 2 + MH ^ 2) * Math.Cos(intDistr_Y / 180 * Math.PI)
                Z(i, j) = value
            Next
        Next
        Return Z
    End Function

    ''' <summary>
    ''' Entry point of the roadway isolux dialog. MH goes to metres through getConversionFactor, so
    ''' the grid values and the contourLines levels are in lux. The diagram is recorded into a
    ''' metafile at saveFilePath the same way PolarDiagram.createPolarDiagram does it, or as PNG
    ''' where the metafile stays empty (Mono).
    ''' </summary>
    Public Sub getIsolineDiagram()
        getConversionFactor()
        Dim X As Double() = get_X_data()
        Dim Y As Double() = get_Y_data()
        Dim Z As Double(,) = get_Z_data(X, Y)

        IO.File.Create(saveFilePath).Dispose()
        Dim stream As New IO.FileStream(saveFilePath, IO.FileMode.Open, IO.FileAccess.ReadWrite)
        ' The bitmap supplies the reference device context for the metafile.
        Dim bitmap As New Bitmap(img_size_width, img_size_height)
        gr = Graphics.FromImage(bitmap)
        Dim hdc As IntPtr = gr.GetHdc()
        Dim bounds As New RectangleF(0, 0, img_size_width, img_size_height)
        Dim metafile As New Imaging.Metafile(stream, hdc, bounds, Imaging.MetafileFrameUnit.Pixel)
        gr.ReleaseHdc(hdc)
        gr.Dispose()

        gr = Graphics.FromImage(metafile)
        drawIsolineDiagram(X, Y, Z)
        gr.Dispose()
        metafile.Dispose()

        DefaultFunctions.Helpers.savePngWhereMetafileIsEmpty(stream, bitmap, Sub(g)
                                                                                 gr = g
                                                                                 drawIsolineDiagram(X, Y, Z)
                                                                             End Sub)
        stream.Close()
        bitmap.Dispose()
    End Sub

    ''' <summary>
    ''' Draws onto gr in order: backgrounds, grid lines every half MH (sub) and every MH (main),
    ''' the contour lines over all N - 1 cells per axis, the MBCP cross, the frame and the texts.
    ''' </summary>
    Private Sub drawIsolineDiagram(ByVal X As Double(), ByVal Y As Double(), ByVal Z As Double(,))
        gr.PageUnit = GraphicsUnit.Pixel
        gr.Clear(bgColor)
        Using diagramBrush As New SolidBrush(bgDiagramColor)
            gr.FillRectangle(diagramBrush, x_shift, y_shift, curveWidth, curveHeight)
        End Using

        Dim steps As Integer = CInt(2 * (rangeX(1) - rangeX(0)))
        For Each lineColor As Color In {subLineColor, mainLineColor}
            For i = 0 To steps
                ' Odd steps are the half-MH sub lines, even steps the whole-MH main lines, drawn
                ' second so they lie on top.
                If (i Mod 2 = 0) <> (lineColor = mainLineColor) Then Continue For
                Dim xPixel As Single = CSng(x_shift + i / steps * curveWidth)
                Dim yPixel As Single = CSng(y_shift + i / steps * curveHeight)
                Using gridPen As New Pen(lineColor, 1)
                    gr.DrawLine(gridPen, xPixel, y_shift, xPixel, y_shift + curveHeight)
                    gr.DrawLine(gridPen, x_shift, yPixel, x_shift + curveWidth, yPixel)
                End Using
            Next
        Next

        conrec(Z, X, Y, contourLines.Length, contourLines, 0, N - 1, 0, N - 1)

        If showPositionOfMBCP And anglePositionOfMBCP IsNot Nothing Then
            drawCrossAtSpecifiedPosition(anglePositionOfMBCP(0), anglePositionOfMBCP(1))
        End If

        Using framePen As New Pen(diagramFrameColor, 1)
            gr.DrawRectangle(framePen, x_shift, y_shift, curveWidth, curveHeight)
        End Using
        drawInformations()
    End Sub

    ''' <summary>
    ''' Maps one segment from ground units to pixels by taking each end's fraction of the full axis
    ''' span and scaling it to the plot size. With rangeOfMH 5 and MH 10, x = 0 is (0 + 50) / 10 /
    ''' 10 = 0.5 of 800, drawn at 70 + 400 = 470.
    ''' </summary>
    Private Sub drawIsolineCurves(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal k As Color)
        Dim xLocalStart As Double = 0
        Dim xLocalEnd As Double = 0
        Dim yLocalStart As Double = 0
        Dim yLocalEnd As Double = 0

        Dim minX As Double = rangeX(0) * MH
        Dim minY As Double = rangeY(0) * MH

        xLocalStart = x_shift + ((x1 - minX) / (rangeX(1) - rangeX(0)) / MH) * curveWidth
        xLocalEnd = x_shift + ((x2 - minX) / (rangeX(1) - rangeX(0)) / MH) * curveWidth
        ' The fraction is subtracted from the bottom edge because image rows grow downward, so
        ' larger ground y is drawn higher.
        yLocalStart = y_shift + curveHeight - ((y1 - minY) / (rangeY(1) - rangeY(0)) / MH) * curveHeight
        yLocalEnd = y_shift + curveHeight - ((y2 - minY) / (rangeY(1) - rangeY(0)) / MH) * curveHeight
        Using linePen As New Pen(k, 1)
            gr.DrawLine(linePen, CSng(xLocalStart), CSng(yLocalStart), CSng(xLocalEnd), CSng(yLocalEnd))
        End Using

    End Sub

    ''' <summary>
    ''' Marks the ground point hit by the ray at angles C and gamma with a cross in MBCPColor.
    ''' </summary>
    Private Sub drawCrossAtSpecifiedPosition(ByVal C As Double, ByVal gamma As Double)
        ' At 90° or more the ray never meets the ground (tan is infinite or negative), so nothing
        ' is drawn.
        If gamma >= 90 Then
            Return
        End If
        'convert to radian
        Dim c_radian As Double = C / 180 * Math.PI
        Dim g_radian As Double = gamma / 180 * Math.PI

        Dim minX As Double = rangeX(0) * MH
        Dim minY As Double = rangeY(0) * MH
        ' Ground distance from the foot of the fitting is MH·tan gamma, split by C so that C 0
        ' points toward negative y and C 90 toward positive x; MH 10, gamma 45, C 90 gives xp 10
        ' and yp about 0.
        Dim xp As Double = MH * Math.Tan(g_radian) * Math.Sin(c_radian)
        Dim yp As Double = -1 * MH * Math.Tan(g_radian) * Math.Cos(c_radian)
        Dim xLocal As Double = x_shift + ((xp - minX) / (rangeX(1) - rangeX(0)) / MH) * curveWidth
        Dim yLocal As Object = y_shift + curveHeight - ((yp - minY) / (rangeY(1) - rangeY(0)) / MH) * curveHeight

        ' Two 20-pixel strokes centred on the point form the cross.
        Using crossPen As New Pen(MBCPColor, 1)
            gr.DrawLine(crossPen, CSng(xLocal), CSng(yLocal - 10), CSng(xLocal), CSng(yLocal + 10))
            gr.DrawLine(crossPen, CSng(xLocal - 10), CSng(yLocal), CSng(xLocal + 10), CSng(yLocal))
        End Using

    End Sub

    ''' <summary>
    ''' Writes the axis values in multiples of MH, the house side above and the street side below
    ''' the plot (C 180 points up and C 0 down, as in drawCrossAtSpecifiedPosition), and in the
    ''' right margin the mounting height in unitOfMH and the legend of the levels in lux.
    ''' </summary>
    Private Sub drawInformations()
        Dim brush As New SolidBrush(fontColor)
        Dim text As String
        Dim textSize As SizeF
        For value As Integer = CInt(rangeX(0)) To CInt(rangeX(1))
            text = value.ToString()
            textSize = gr.MeasureString(text, fontStyle)
            Dim xPixel As Single = CSng(x_shift + (value - rangeX(0)) / (rangeX(1) - rangeX(0)) * curveWidth)
            Dim yPixel As Single = CSng(y_shift + curveHeight - (value - rangeY(0)) / (rangeY(1) - rangeY(0)) * curveHeight)
            gr.DrawString(text, fontStyle, brush, xPixel - textSize.Width / 2, y_shift + curveHeight + 5)
            gr.DrawString(text, fontStyle, brush, x_shift - textSize.Width - 5, yPixel - textSize.Height / 2)
        Next

        If showHouseAndStreetSide Then
            textSize = gr.MeasureString("House side", fontStyle)
            gr.DrawString("House side", fontStyle, brush, x_shift + (curveWidth - textSize.Width) / 2, y_shift - textSize.Height - 5)
            textSize = gr.MeasureString("Street side", fontStyle)
            gr.DrawString("Street side", fontStyle, brush, x_shift + (curveWidth - textSize.Width) / 2, y_shift + curveHeight + textSize.Height + 15)
        End If

        Dim xLegend As Single = x_shift + curveWidth + 30
        Dim yLegend As Single = y_shift
        Dim lineHeight As Single = gr.MeasureString("0", fontStyle).Height + 5
        If showCalculationBasedOn Then
            gr.DrawString("Calculation based on", fontStyle, brush, xLegend, yLegend)
            yLegend += lineHeight
            gr.DrawString("MH = " & Math.Round(MH * conversionFactor, 2).ToString() & " " & unitOfMH, fontStyle, brush, xLegend, yLegend)
            yLegend += 2 * lineHeight
        End If
        gr.DrawString("Isolines [lx]", fontStyle, brush, xLegend, yLegend)
        For k = 0 To contourLines.Length - 1
            yLegend += lineHeight
            Using legendPen As New Pen(contourLineColors(k), 2)
                gr.DrawLine(legendPen, xLegend, yLegend + lineHeight / 2, xLegend + 30, yLegend + lineHeight / 2)
            End Using
            gr.DrawString(contourLines(k).ToString(), fontStyle, brush, xLegend + 40, yLegend)
        Next
        brush.Dispose()
    End Sub


    ''' <summary>
    ''' Traces contour levels over grid cells: each cell that a level crosses is split into four
    ''' triangles around its centre, and each triangle contributes at most one straight segment,
    ''' drawn at once through drawIsolineCurves.
    ''' </summary>
    Public Sub conrec(ByVal Z As Double(,), ByVal X As Double(), ByVal Y As Double(), ByVal nc As Integer, ByVal contour As Double(), ByVal ilb As Integer, ByVal iub As Integer, ByVal jlb As Integer, ByVal jub As Integer)

        Dim m1, m2, m3, case_value As Integer
        Dim x1 As Double = 0
        Dim x2 As Double = 0
        Dim y1 As Double = 0
        Dim y2 As Double = 0
        Dim i, j, k, m As Integer
        Dim dmin As Double = 0
        Dim dmax As Double = 0
        Dim temp1 As Double
        Dim temp2 As Double
        Dim h(5) As Double
        Dim sh(5) As Integer
        Dim xh(5) As Double
        Dim yh(5) As Double
        ' Cells whose highest corner reaches this value are skipped entirely.
        Dim dmin1 As Double = 1.0E+37

        ' Corner offsets for vertices 1 to 4: (i, j), (i+1, j), (i+1, j+1), (i, j+1).
        Dim ima(4) As Integer
        Dim jma(4) As Integer
        ima(0) = 0
        ima(1) = 1
        ima(2) = 1
        ima(3) = 0
        jma(0) = 0
        jma(1) = 0
        jma(2) = 1
        jma(3) = 1
        ' Keyed by each triangle vertex's sign plus one (below 0, on the level 1, above 2) for m1,
        ' the centre and m3; the value picks one of nine segment shapes, and 0 means nothing is
        ' drawn.
        Dim castab(3, 3, 3) As Integer
        castab(0, 0, 0) = 0
        castab(0, 0, 1) = 0
        castab(0, 0, 2) = 8
        castab(0, 1, 0) = 0
        castab(0, 1, 1) = 2
        castab(0, 1, 2) = 5
        castab(0, 2, 0) = 7
        castab(0, 2, 1) = 6
        castab(0, 2, 2) = 9
        castab(1, 0, 0) = 0
        castab(1, 0, 1) = 3
        castab(1, 0, 2) = 4
        castab(1, 1, 0) = 1
        castab(1, 1, 1) = 3
        castab(1, 1, 2) = 1
        castab(1, 2, 0) = 4
        castab(1, 2, 1) = 3
        castab(1, 2, 2) = 0
        castab(2, 0, 0) = 9
        castab(2, 0, 1) = 6
        castab(2, 0, 2) = 7
        castab(2, 1, 0) = 5
        castab(2, 1, 1) = 2
        castab(2, 1, 2) = 0
        castab(2, 2, 0) = 8
        castab(2, 2, 1) = 0
        castab(2, 2, 2) = 0

        If nc <> 0 Then
            ' Rows run from jub-1 down to jlb and columns from ilb to iub-1 because each cell also
            ' reads i+1 and j+1, so Z, X and Y need entries up to iub and jub; nc 0 draws nothing.
            For j = (jub - 1) To jlb Step -1
                For i = ilb To iub - 1
                    temp1 = Math.Min(Z(i, j), Z(i, j + 1))
                    temp2 = Math.Min(Z(i + 1, j), Z(i + 1, j + 1))
                    dmin = Math.Min(temp1, temp2)
                    temp1 = Math.Max(Z(i, j), Z(i, j + 1))
                    temp2 = Math.Max(Z(i + 1, j), Z(i + 1, j + 1))
                    dmax = Math.Max(temp1, temp2)
                    ' Cells entirely below contour(0) or above contour(nc-1) are skipped, which
                    ' assumes contour rises in order.
                    If dmax >= contour(0) And dmin <= contour(nc - 1) And dmax < dmin1 Then
                        For k = 0 To nc - 1
                            ' A level equal to the cell's highest value is not traced, because the
                            ' upper test is strict.
                            If contour(k) >= dmin And contour(k) < dmax Then
                                ' Runs downward so the four corner heights exist before index 0
                                ' averages them into the centre value.
                                For m = 4 To 0 Step -1
                                    If m > 0 Then
                                        h(m) = Z(i + ima(m - 1), j + jma(m - 1)) - contour(k)
                                        xh(m) = X(i + ima(m - 1))
                                        yh(m) = Y(j + jma(m - 1))
                                    Else
                                        h(0) = 0.25 * (h(1) + h(2) + h(3) + h(4))
                                        xh(0) = 0.5 * (X(i) + X(i + 1))
                                        yh(0) = 0.5 * (Y(j) + Y(j + 1))
                                    End If
                                    ' Signs are stored as -1, 0 and 1 so that adding 1 gives a
                                    ' castab index.
                                    If h(m) > 0.0 Then
                                        sh(m) = 1
                                    Else
                                        If h(m) < 0.0 Then
                                            sh(m) = -1
                                        Else
                                            sh(m) = 0
                                        End If
                                    End If
                                Next
                                'Note: at this stage the relative heights of the corners and the
                                'centre are in the h array, and the corresponding coordinates are
                                'in the xh and yh arrays. The centre of the box is indexed by 0
                                'and the 4 corners by 1 to 4 as shown below.
                                'Each triangle is then indexed by the parameter m, and the 3
                                'vertices of each triangle are indexed by parameters m1,m2,and
                                'm3.
                                'It is assumed that the centre of the box is always vertex 2
                                'though this is important only when all 3 vertices lie exactly on
                                'the same contour level, in which case only the side of the box
                                'is drawn.
                                'vertex 4 +-------------------+ vertex 3
                                '+ - - - +
                                '| \ / |
                                '|   \ m-3 /   |
                                '|   \     /   |
                                '|     \   /     |
                                '|       \ /  2  |
                                '|       /\    |
                                '|     /   \     |
                                '|   /     \   |
                                '|   /   m=2   \   |
                                '| /       \ |
                                '+ - - - +
                                'vertex 1 +-------------------+ vertex 2
                                'Scan each triangle in the box
                                For m = 1 To 4
                                    ' Triangle m joins corner m, the centre and the next corner,
                                    ' wrapping from 4 back to 1.
                                    m1 = m
                                    m2 = 0
                                    If (m <> 4) Then
                                        m3 = m + 1
                                    Else
                                        m3 = 1
                                    End If
                                    ' Example: m1 above with the centre and m3 below gives
                                    ' castab(2, 0, 0) = 9, a segment between the crossings on the
                                    ' m1–m3 and m1–m2 edges.
                                    case_value = castab(sh(m1) + 1, sh(m2) + 1, sh(m3) + 1)
                                    If case_value <> 0 Then
                                        Select Case case_value
                                            ' Cases 1 to 3 draw a triangle edge whose two ends
                                            ' both lie on the level.
                                            Case 1
                                                x1 = xh(m1)
                                                y1 = yh(m1)
                                                x2 = xh(m2)
                                                y2 = yh(m2)
                                            Case 2
                                                x1 = xh(m2)
                                                y1 = yh(m2)
                                                x2 = xh(m3)
                                                y2 = yh(m3)
                                            Case 3
                                                x1 = xh(m3)
                                                y1 = yh(m3)
                                                x2 = xh(m1)
                                                y2 = yh(m1)
                                            ' Cases 4 to 6 start at the vertex on the level and
                                            ' end where the opposite edge crosses it, at the zero
                                            ' of linearly interpolated h: h -1 at x 0 and h 3 at x
                                            ' 4 gives (3·0 − (−1)·4) / (3 + 1) = 1.
                                            Case 4
                                                x1 = xh(m1)
                                                y1 = yh(m1)
                                                x2 = ((h(m3) * xh(m2)) - (h(m2) * xh(m3))) / (h(m3) - h(m2))
                                                y2 = ((h(m3) * yh(m2)) - (h(m2) * yh(m3))) / (h(m3) - h(m2))
                                            Case 5
                                                x1 = xh(m2)
                                                y1 = yh(m2)
                                                x2 = ((h(m1) * xh(m3)) - (h(m3) * xh(m1))) / (h(m1) - h(m3))
                                                y2 = ((h(m1) * yh(m3)) - (h(m3) * yh(m1))) / (h(m1) - h(m3))
                                            Case 6
                                                x1 = xh(m3)
                                                y1 = yh(m3)
                                                x2 = ((h(m2) * xh(m1)) - (h(m1) * xh(m2))) / (h(m2) - h(m1))
                                                y2 = ((h(m2) * yh(m1)) - (h(m1) * yh(m2))) / (h(m2) - h(m1))
                                            ' Cases 7 to 9 join the crossings on the two edges
                                            ' that meet at the one vertex lying alone on its side
                                            ' of the level.
                                            Case 7
                                                x1 = ((h(m2) * xh(m1)) - (h(m1) * xh(m2))) / (h(m2) - h(m1))
                                                y1 = ((h(m2) * yh(m1)) - (h(m1) * yh(m2))) / (h(m2) - h(m1))
                                                x2 = ((h(m3) * xh(m2)) - (h(m2) * xh(m3))) / (h(m3) - h(m2))
                                                y2 = ((h(m3) * yh(m2)) - (h(m2) * yh(m3))) / (h(m3) - h(m2))
                                            Case 8
                                                x1 = ((h(m3) * xh(m2)) - (h(m2) * xh(m3))) / (h(m3) - h(m2))
                                                y1 = ((h(m3) * yh(m2)) - (h(m2) * yh(m3))) / (h(m3) - h(m2))
                                                x2 = ((h(m1) * xh(m3)) - (h(m3) * xh(m1))) / (h(m1) - h(m3))
                                                y2 = ((h(m1) * yh(m3)) - (h(m3) * yh(m1))) / (h(m1) - h(m3))
                                            Case 9
                                                x1 = ((h(m1) * xh(m3)) - (h(m3) * xh(m1))) / (h(m1) - h(m3))
                                                y1 = ((h(m1) * yh(m3)) - (h(m3) * yh(m1))) / (h(m1) - h(m3))
                                                x2 = ((h(m2) * xh(m1)) - (h(m1) * xh(m2))) / (h(m2) - h(m1))
                                                y2 = ((h(m2) * yh(m1)) - (h(m1) * yh(m2))) / (h(m2) - h(m1))
                                        End Select
                                        ' Each segment is drawn straight away in level k's colour;
                                        ' no polylines are assembled.
                                        drawIsolineCurves(x1, y1, x2, y2, contourLineColors(k))
                                    End If
                                Next
                            End If
                        Next
                    End If
                Next
            Next
        End If

        Return
    End Sub

    ''' <summary>
    ''' Chooses a factor from unitOfMH and divides MH by it, e.g. 32.808399 ft becomes 10; MH is
    ''' divided again on every call.
    ''' </summary>
    Public Sub getConversionFactor()
        If unitOfMH = "m" Then
            conversionFactor = 1
        End If

        If unitOfMH = "ft" Then
            conversionFactor = 3.2808399
        End If
        'modify MH based on conversion factor
        MH = MH / conversionFactor
    End Sub

    ''' <summary>
    ''' Turns a ground point into its C angle in degrees, with the fitting's foot at the origin.
    ''' </summary>
    Private Function getPlaneC(ByVal x As Double, ByVal y As Double)
        Dim c As Double = 0
        ' Axis cases are handled apart so x / y never divides by zero; (1, −1) gives 45, (1, 1)
        ' 135, (−1, 1) 225 and (−1, −1) 315.
        If (x < 0 And y > 0) Then c = 180 - Math.Atan(x / y) * 180 / Math.PI
        If (x < 0 And y = 0) Then c = 270
        If (x < 0 And y < 0) Then c = 360 - Math.Atan(x / y) * 180 / Math.PI
        If (x = 0 And y > 0) Then c = 180
        If (x = 0 And y = 0) Then c = 0
        If (x = 0 And y < 0) Then c = 0
        If (x > 0 And y > 0) Then c = 180 - Math.Atan(x / y) * 180 / Math.PI
        If (x > 0 And y = 0) Then c = 90
        If (x > 0 And y < 0) Then c = -1 * Math.Atan(x / y) * 180 / Math.PI
        Return c
    End Function

    ''' <summary>
    ''' Gamma is the angle from straight down, atan of horizontal distance over MH: a point 10 away
    ''' from a fitting at MH 10 gives 45°, and the origin gives 0.
    ''' </summary>
    Private Function getPlaneG(ByVal x As Double, ByVal y As Double)
        Dim g As Double = Math.Atan(Math.Sqrt(x ^ 2 + y ^ 2) / MH) * 180 / Math.PI
        Return g
    End Function

End Class
