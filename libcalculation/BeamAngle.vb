Imports System.Linq
Imports libcalculation.CoreFunctions
Imports libcalculation.LineFitting
''' <summary>
''' Keeps one original intensity distribution in shared fields, and the nested Centroid, Axis and
''' Calculations classes read those fields directly instead of taking them as arguments. Callers
''' must therefore set O_HorizontalAngles, O_VerticalAngles, O_IntDistr and, for the centroid,
''' O_maxInt before using any nested class. Every instance in the process works on the same
''' distribution. O_IntDistr is indexed (horizontal index j, vertical index i), so its upper bounds
''' must be the two angle array lengths minus one.
''' </summary>
Public Class BeamAngle
    Implements IDisposable

#Region "Global declarations, properties"
    ''' <summary>
    ''' Single shared interpolator, used by Axis for the linear outline search and by Calculations
    ''' for the cubic spline and linear steps; the nested classes reach it through the enclosing
    ''' class's shared scope.
    ''' </summary>
    Shared Interpolation As New CoreFunctions.Interpolations()
#Region "Variables of Original intensity distribution"
    ''' <summary>
    ''' All angles are in degrees, and the nested code converts to radians only where trigonometry
    ''' is needed. The bracketing searches in Calculations stop at the first angle at or above the
    ''' target, so they only bracket correctly on ascending arrays.
    ''' </summary>
    Private Shared _O_HorizontalAngles As Double() = {}
    Private Shared _O_VerticalAngles As Double() = {}
    Private Shared _O_IntDistr As Double(,) = {}
    ''' <summary>
    ''' Nothing in this class derives this value from O_IntDistr. The Centroid threshold is 0.5
    ''' times whatever is stored here, so leaving it at 0 makes every non-negative point count
    ''' toward the centroid.
    ''' </summary>
    Private Shared _O_maxInt As Double = 0
    ''' <summary>
    ''' Maximum intensity of the Original intensity distribution
    ''' </summary>
    ''' <returns></returns>
    Public Shared Property O_maxInt As Double
        Get
            Return _O_maxInt
        End Get
        Set(value As Double)
            _O_maxInt = value
        End Set
    End Property
    ''' <summary>
    ''' Horizontal angles of the Original intensity distribution
    ''' </summary>
    ''' <returns></returns>
    Public Shared Property O_HorizontalAngles As Double()
        Get
            Return _O_HorizontalAngles
        End Get
        Set(value As Double())
            ' Stores the caller's array reference, so later changes to that array are seen by
            ' every nested calculator without setting the property again.
            _O_HorizontalAngles = value
        End Set
    End Property
    ''' <summary>
    ''' Vertical angles of the Original intensity distribution
    ''' </summary>
    ''' <returns></returns>
    Public Shared Property O_VerticalAngles As Double()
        Get
            Return _O_VerticalAngles
        End Get
        Set(value As Double())
            _O_VerticalAngles = value
        End Set
    End Property
    ''' <summary>
    ''' Intensities of the Original intensity distribution
    ''' </summary>
    ''' <returns></returns>
    Public Shared Property O_IntDistr As Double(,)
        Get
            Return _O_IntDistr
        End Get
        Set(value As Double(,))
            ' Rows follow O_HorizontalAngles and columns follow O_VerticalAngles. Calculations
            ' also hands this same array to LumenCalculator for the full-grid part of the flux.
            _O_IntDistr = value
        End Set
    End Property
#End Region

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean 'Resources IDisposable

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The class holds no disposable members, so disposing only records that Dispose has run.
        If Not Me.disposedValue Then
            If disposing Then
            End If
            Me.disposedValue = True
        End If
    End Sub
    ' Ez a kód hozzáadódik, hogy a Visual Basic jól megvalósíthassa a Dispose alakzatot.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Ne változtasson ezen a kódon. A tisztázó kód a fenti Dispose( disposing As Boolean ) kódba kerüljön.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region "Centroid calculations"
    ''' <summary>
    ''' Finds the direction of the beam's centroid axis. Every grid point at or above half of
    ''' O_maxInt contributes a vector along its measuring direction, weighted by intensity times the
    ''' solid angle of its grid cell. The summed vector is then turned back into a C angle and a
    ''' gamma angle. getCentroidAxis is the only entry point, and it runs the fill, sum and convert
    ''' steps in that order.
    ''' </summary>
    Public Class Centroid
        Implements IDisposable

        Private _T_HorizontalAngles As Double() = {}
        Private _T_VerticalAngles As Double() = {}
        Private _T_IntDistr As Double(,) = {}
        ''' <summary>
        ''' Per-point weighted components, sized to the original grid. Points below the half-maximum
        ''' threshold keep 0, so the sums skip them without a separate test.
        ''' </summary>
        Private _x_ji As Double(,) = {}
        Private _y_ji As Double(,) = {}
        Private _z_ji As Double(,) = {}

#Region "Horizontal and vertical angles and intensities of the translated intensity distribution"
        Public Property T_HorizontalAngles As Double()
            Get
                Return _T_HorizontalAngles
            End Get
            Set(value As Double())
                _T_HorizontalAngles = value
            End Set
        End Property

        Public Property T_VerticalAngles As Double()
            Get
                Return _T_VerticalAngles
            End Get
            Set(value As Double())
                _T_VerticalAngles = value
            End Set
        End Property

        Public Property T_IntDistr As Double(,)
            Get
                Return _T_IntDistr
            End Get
            Set(value As Double(,))
                _T_IntDistr = value
            End Set
        End Property
#End Region
#Region "Decartes x,y,z coordinates of the translated intensity distribution messpoints"
        Private Property x_ji As Double(,)
            Get
                Return _x_ji
            End Get
            Set(value As Double(,))
                _x_ji = value
            End Set
        End Property

        Private Property y_ji As Double(,)
            Get
                Return _y_ji
            End Get
            Set(value As Double(,))
                _y_ji = value
            End Set
        End Property

        Private Property z_ji As Double(,)
            Get
                Return _z_ji
            End Get
            Set(value As Double(,))
                _z_ji = value
            End Set
        End Property
#End Region

#Region "Public functions"
        ''' <summary>
        ''' Calculates C and G of the Centroid axis && deletes the properties of the translated intensity distribution
        ''' </summary>
        ''' <returns>[C_centroid,g_centroid] Dimensions: [0-360 °, 0-180 °]</returns>
        Public Function getCentroidAxis()
            ' Must run first, because the three sum functions only iterate over the arrays this
            ' call fills.
            get_x_y_z_j_i()
            Dim x_tot As Double = get_x_tot()
            Dim y_tot As Double = get_y_tot()
            Dim z_tot As Double = get_z_tot()
            'Calculating C_centroid
            Dim C_centroid As Double = get_C_centroid(x_tot, y_tot)  '[ 0-360 ° ]
            'Calculating g_centroid
            Dim g_centroid As Double = get_g_centroid(x_tot, y_tot, z_tot) '[ 0-180 ° ]
            ' get_g_centroid returns a negative angle when z_tot is negative, and adding 180 moves
            ' it into the 90-180 range. For example x_tot = 0, y_tot = 1, z_tot = -1 gives Atan(1
            ' / -1) = -45, then 135. If all three sums are 0, the division gives NaN, the test is
            ' false and NaN is returned.
            If g_centroid < 0 Then g_centroid += 180
            'Delete properties of the translated intensity distribution
            T_HorizontalAngles = {}
            T_VerticalAngles = {}
            T_IntDistr = {}
            x_ji = {}
            y_ji = {}
            ' The result is a Double array returned through the function's implicit Object return
            ' type, so callers cast it to read C_centroid at index 0 and g_centroid at index 1.
            z_ji = {}
            'Return
            getCentroidAxis = {C_centroid, g_centroid}
        End Function

#End Region

#Region "Private functions"
        ''' <summary>
        ''' Calculates for every measured point the coordinates of the Centroid axis [1/cd * 1/m2]
        ''' </summary>
        Private Sub get_x_y_z_j_i()
            'Number of measured points - 1 in both measuring angles
            Dim n As Integer = BeamAngle.O_HorizontalAngles.Length - 1  'horizantal
            ' n and k are upper indices, not counts: a grid with 25 C planes and 19 gamma angles
            ' gives n = 24 and k = 18.
            Dim k As Integer = BeamAngle.O_VerticalAngles.Length - 1    'vertical
            'Local variables
            Dim C_j As Double = 0       'j-th horizantal point angle
            Dim g_i As Double = 0       'i-th vertical point angle
            Dim I_ji As Double = 0      'intensity of the i-th, j-th point
            Dim omega_ji As Double = 0  '[srad] Irradiation angle of the measured point
            'Referencing variables
            Dim x_ji_ As Double(,) = New Double(n, k) {}
            Dim y_ji_ As Double(,) = New Double(n, k) {}
            Dim z_ji_ As Double(,) = New Double(n, k) {}

            ' Every grid point is visited. The direction vector is (sin g * sin C, sin g * cos C,
            ' cos g), so C = 0 points along y, C = 90 along x, and gamma = 0 along z. For example
            ' a point at C = 90, gamma = 90 with I = 1000 and omega = 0.001 adds about 1 to x and
            ' nearly nothing to y or z.
            For j = 0 To n  'j coordinate
                ' The threshold test uses >= against 0.5 * O_maxInt, so with O_maxInt = 1000 a
                ' point of exactly 500 cd is still included.
                For i = 0 To k 'i coordinate
                    'Transform angles to radians
                    C_j = BeamAngle.O_HorizontalAngles(j) / 180 * Math.PI
                    g_i = BeamAngle.O_VerticalAngles(i) / 180 * Math.PI
                    'Intensiy of point
                    I_ji = BeamAngle.O_IntDistr(j, i)
                    'Call omega_ji calculator
                    omega_ji = get_omega_j_i(j, i)
                    'If intensity of point > 0.5*maxIntensity then
                    If BeamAngle.O_IntDistr(j, i) >= 0.5 * BeamAngle.O_maxInt Then
                        'Calculate x_ji
                        x_ji_(j, i) = Math.Sin(g_i) * Math.Sin(C_j) * I_ji * omega_ji 'Unit: [1/cd]
                        'Calculate y_ji
                        y_ji_(j, i) = Math.Sin(g_i) * Math.Cos(C_j) * I_ji * omega_ji 'Unit: [1/cd]
                        'Calculate z_ji
                        z_ji_(j, i) = Math.Cos(g_i) * I_ji * omega_ji      'Unit: [1/cd]
                    End If
                Next i
            Next j

            ' The member arrays are replaced only after the whole grid is done, so the sum
            ' functions always see a completely filled grid.
            x_ji = x_ji_        'Unit: [1/cd * 1/m2]
            y_ji = y_ji_        'Unit: [1/cd * 1/m2]
            z_ji = z_ji_        'Unit: [1/cd * 1/m2]
        End Sub
        ''' <summary>
        ''' Calculates Omega ji of the measured point
        ''' </summary>
        ''' <param name="j">horizantal point</param>
        ''' <param name="i">vertical point</param>
        ''' <returns>Irradiation angle in [srad]</returns>
        Private Function get_omega_j_i(ByVal j As Integer, ByVal i As Integer)
            'Number of measured points - 1 in both measuring angles, starting from 0
            Dim n As Integer = BeamAngle.O_HorizontalAngles.Length - 1  'horizantal
            ' Computes the solid angle of the cell around point (j, i). The vertical step takes
            ' the spherical band between the midpoints to the neighbouring gamma angles, 2*pi*(cos
            ' lower - cos upper), divided by n. The horizontal step keeps the fraction of 2*pi
            ' spanned between the midpoints to the neighbouring C planes. At least two angles are
            ' needed in each direction, otherwise the neighbour index i + 1 or j + 1 is out of
            ' range.
            Dim k As Integer = BeamAngle.O_VerticalAngles.Length - 1    'vertical
            'Seed variables
            Dim C_j_min1 As Double = 0  'j-1-th horizantal point [rad]
            Dim C_j As Double = 0       'j-th horizantal point [rad]
            Dim C_j_1 As Double = 0     'j+1-th horizantal point [rad]
            Dim g_i_min1 As Double = 0  'i-1-th vertical point [rad]
            Dim g_i As Double = 0       'i-th vertical point [rad]
            Dim g_i_1 As Double = 0     'i+1-th vertical point [rad]
            'Vertical irradiation angle of the measured point
            Dim OMEGAv_i As Double = 0  'i-th vertical point [srad]
            Dim OMEGAh_j As Double = 0  'j-th horizantal point [srad]

            'Calculate Omega ji
            'For "i" = 0
            If i = 0 Then
                'Vertical angles
                g_i = BeamAngle.O_VerticalAngles(i) / 180 * Math.PI '[rad]
                ' The first gamma row uses its own angle as one edge, so it gets only a half cell.
                ' With gamma 0 and 5 degrees, the band is cos 0 - cos 2.5, about 0.000952, before
                ' scaling by 2*pi / n.
                g_i_1 = BeamAngle.O_VerticalAngles(i + 1) / 180 * Math.PI  '[rad]
                'Vertical irradiation angle
                OMEGAv_i = 2 * Math.PI / n * (Math.Cos(g_i) - Math.Cos((g_i + g_i_1) / 2)) '[srad]
            End If
            'For 0 < "i" < k
            If i > 0 And i < k Then
                'Vertical angles
                g_i_min1 = BeamAngle.O_VerticalAngles(i - 1) / 180 * Math.PI '[rad]
                g_i = BeamAngle.O_VerticalAngles(i) / 180 * Math.PI '[rad]
                ' Inner rows span from the midpoint with the previous angle to the midpoint with
                ' the next; with 5, 10 and 15 degrees that is 7.5 to 12.5 degrees.
                g_i_1 = BeamAngle.O_VerticalAngles(i + 1) / 180 * Math.PI  '[rad]
                'Vertical irradiation angle
                OMEGAv_i = 2 * Math.PI / n * (Math.Cos((g_i + g_i_min1) / 2) - Math.Cos((g_i + g_i_1) / 2)) '[srad]
            End If
            'For "i" = k
            If i = k Then
                'Vertical angles
                g_i_min1 = BeamAngle.O_VerticalAngles(i - 1) / 180 * Math.PI '[rad]
                ' The last gamma row is again a half cell, ending at its own angle.
                g_i = BeamAngle.O_VerticalAngles(i) / 180 * Math.PI '[rad]
                'Vertical irradiation angle
                OMEGAv_i = 2 * Math.PI / n * (Math.Cos((g_i + g_i_min1) / 2) - Math.Cos(g_i)) '[srad]
            End If
            ' For "i" > k
            If i > k Then
                ' Shows a modal message box and continues, with OMEGAv_i still 0 for this case.
                MsgBox("'i' nem lehet nagyobb, mint 'k'. OMEGA_ji kalkuláció.")
            End If

            'For "j" = 0
            If j = 0 Then
                'Horizantal angles
                C_j = BeamAngle.O_HorizontalAngles(j) / 180 * Math.PI '[rad]
                ' The first C plane covers only the half step towards the next plane, so for 0 and
                ' 15 degrees it spans 7.5 degrees, converted to radians.
                C_j_1 = BeamAngle.O_HorizontalAngles(j + 1) / 180 * Math.PI  '[rad]
                'Horizantal irradiation angle
                OMEGAh_j = OMEGAv_i / (2 * Math.PI) * (((C_j_1 + C_j) / 2) - C_j) '[srad]
            End If
            ' For 0 < "j" < n
            If j > 0 And j < n Then
                'Horizantal angles
                C_j_min1 = BeamAngle.O_HorizontalAngles(j - 1) / 180 * Math.PI '[rad]
                C_j = BeamAngle.O_HorizontalAngles(j) / 180 * Math.PI '[rad]
                ' An inner plane covers midpoint to midpoint. With 0, 15 and 30 degrees that is 15
                ' degrees (0.2618 rad), so OMEGAh_j = OMEGAv_i / (2*pi) * 0.2618.
                C_j_1 = BeamAngle.O_HorizontalAngles(j + 1) / 180 * Math.PI  '[rad]
                'Horizantal irradiation angle
                OMEGAh_j = OMEGAv_i / (2 * Math.PI) * (((C_j_1 + C_j) / 2) - ((C_j_min1 + C_j) / 2)) '[srad]
            End If
            ' For "j" = n
            If j = n Then
                'Horizantal angles
                C_j_min1 = BeamAngle.O_HorizontalAngles(j - 1) / 180 * Math.PI '[rad]
                ' The last plane is a half cell too. When the C planes run from 0 to 360, the two
                ' half cells at the ends together span one full step.
                C_j = BeamAngle.O_HorizontalAngles(j) / 180 * Math.PI '[rad]
                'Horizantal irradiation angle
                OMEGAh_j = OMEGAv_i / (2 * Math.PI) * (C_j - ((C_j_min1 + C_j) / 2)) '[srad]
            End If
            ' For "j" > n
            If j > n Then
                ' Same modal message for a horizontal index past n; OMEGAh_j then stays 0.
                MsgBox("'j' nem lehet nagyobb, mint 'n'. OMEGA_ji kalkuláció.")
            End If

            ' This value already includes the vertical band through OMEGAv_i, so it is the whole
            ' cell solid angle, returned through the implicit Object return type.
            get_omega_j_i = OMEGAh_j    '[srad]
        End Function
        ''' <summary>
        ''' Sums the x_ji coordinates of the Centroid axis
        ''' </summary>
        ''' <returns>x_tot [1/cd]</returns>
        Private Function get_x_tot()
            Dim x_tot As Double = 0
            'For every point
            For row = 0 To x_ji.GetUpperBound(0)
                For column = 0 To x_ji.GetUpperBound(1)
                    x_tot = x_tot + x_ji(row, column)   '[1/cd]
                Next
            Next
            Return x_tot
        End Function
        ''' <summary>
        ''' Sums the y_ji coordinates of the Centroid axis
        ''' </summary>
        ''' <returns>y_tot [1/cd]</returns>
        Private Function get_y_tot()
            Dim y_tot As Double = 0
            'For every point
            For row = 0 To y_ji.GetUpperBound(0)
                For column = 0 To y_ji.GetUpperBound(1)
                    y_tot = y_tot + y_ji(row, column)    '[1/cd]
                Next
            Next
            Return y_tot
        End Function
        ''' <summary>
        ''' Sums the z_ji coordinates of the Centroid axis
        ''' </summary>
        ''' <returns>z_tot [1/cd]</returns>
        Private Function get_z_tot()
            Dim z_tot As Double = 0
            'For every point
            For row = 0 To z_ji.GetUpperBound(0)
                For column = 0 To z_ji.GetUpperBound(1)
                    z_tot = z_tot + z_ji(row, column)   '[1/cd]
                Next
            Next
            Return z_tot
        End Function
        ''' <summary>
        ''' Calculates C_centroid
        ''' </summary>
        ''' <param name="x_tot">[1/cd]</param>
        ''' <param name="y_tot">[1/cd]</param>
        ''' <returns>[° !]</returns>
        Private Function get_C_centroid(ByVal x_tot As Double, ByVal y_tot As Double)
            Const PI As Double = Math.PI
            ' Math.Atan only returns -90 to 90 degrees and loses the signs of the two sums, so the
            ' tests below restore the quadrant. x = 1, y = 1 stays 45; x = 1, y = -1 gives -45 +
            ' 180 = 135; x = -1, y = -1 gives 45 + 180 = 225; x = -1, y = 1 gives -45 + 360 = 315.
            ' With y_tot = 0 and x_tot > 0, the division gives +Infinity and the result is 90.
            Dim C_centroid_value As Double = Math.Atan(x_tot / y_tot) * 180 / PI   '[°]     /1/.PDF page4/

            'If x_tot < 0 and y_tot < 0
            If (x_tot < 0 And y_tot < 0) Then C_centroid_value += 180
            'If x_tot < 0 and y_tot > 0
            If (x_tot < 0 And y_tot > 0) Then C_centroid_value += 360
            'If x_tot > 0 and y_tot < 0
            If (x_tot > 0 And y_tot < 0) Then C_centroid_value += 180

            Return C_centroid_value '[°]  0-360 °
        End Function
        ''' <summary>
        ''' Calculates angle of the centroid axis
        ''' </summary>
        ''' <param name="x_tot">[1/cd]</param>
        ''' <param name="y_tot">[1/cd]</param>
        ''' <param name="z_tot">[1/cd]</param>
        ''' <returns>[°], hamarabbi negativ, negativat kell hozzáadni 180-hoz</returns>
        Private Function get_g_centroid(ByVal x_tot As Double, ByVal y_tot As Double, ByVal z_tot As Double)
            ' Angle between the summed vector and the z axis, from its horizontal length over
            ' z_tot. It is 0 to 90 when z_tot is positive and negative when z_tot is negative,
            ' which getCentroidAxis moves up by 180. For x_tot = 3, y_tot = 4, z_tot = 5 it is
            ' Atan(5 / 5) = 45 degrees.
            Dim g_centroid_value As Double = Math.Atan(Math.Sqrt((x_tot ^ 2 + y_tot ^ 2)) / z_tot) * 180 / Math.PI '[°]
            Return g_centroid_value '[°]
        End Function

#End Region

#Region " IDisposable Support "
        ''' <summary>
        ''' Nothing is released here. The flag is set on every call, so repeated Dispose calls do
        ''' nothing further.
        ''' </summary>
        Private disposedValue As Boolean 'Resources IDisposable

        ' IDisposable
        Protected Overridable Overloads Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub
        ' Ez a kód hozzáadódik, hogy a Visual Basic jól megvalósíthassa a Dispose alakzatot.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Ne változtasson ezen a kódon. A tisztázó kód a fenti Dispose( disposing As Boolean ) kódba kerüljön.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region
#Region "Axis calculations"
    ''' <summary>
    ''' Turns the beam outline into ellipse data. getAxisBelowPercent finds, on each C plane, the
    ''' gamma angle where the intensity falls to a given percentage. getAxisComplexTable treats such
    ''' an {angle, value} table as polar points and either reports a circle or passes the Cartesian
    ''' points to LineFitting.EllipseFitting.Compute.
    ''' </summary>
    Public Class Axis
        Implements IDisposable

#Region "Axis Calculations"
        ''' <summary>
        ''' Calculates centre and two axis data of the measured ellipse
        ''' </summary>
        ''' <param name="axis_table">{angle[0-360 °], intensity[cd]}</param>
        ''' <returns> Ellipse Centre X, ellipse centre Y, semi-major axis (long axis), semi-minor axis (short axis), ellipse rotation [0-360 °]</returns>
        Public Function getAxisComplexTable(ByVal axis_table As Double(,))

            'Determining the shape of the measured axis table
            '   Axis long-short different intensities => ellipse
            '   Axis long-short equal intensities => circle
            Dim shape_of_the_measured_axis_table As String = "ellipse" '"circle", "ellipse"
            'Atamák
            Dim hossz As Double() = New Double(axis_table.GetUpperBound(0)) {}
            ' Collects column 1, the radius of each polar point, so that its spread decides
            ' between circle and ellipse.
            For row = 0 To axis_table.GetUpperBound(0)
                hossz(row) = axis_table(row, 1)
            Next
            ' Max and Min come from System.Linq and throw InvalidOperationException when the table
            ' has no rows. Only a spread of exactly 0 counts as a circle: radii 20, 20 and 20.01
            ' already go to the fitter.
            Dim elteres As Double = hossz.Max - hossz.Min
            'Tipus eldöntése
            If elteres <= 0 Then shape_of_the_measured_axis_table = "circle"
            ' In the ellipse case each row becomes x = r * cos(angle), y = r * sin(angle), rounded
            ' to 6 decimals. For example, 20 at 90 degrees gives x = 0 instead of about 1.2e-15
            ' before fitting.
            If elteres > 0 Then shape_of_the_measured_axis_table = "ellipse"
            'Shape of the axis table
            Dim result_list_from_shape As Double() = New Double(4) {}

            'Shape circle function
            If shape_of_the_measured_axis_table = "circle" Then
                ' A circle needs no fit: centre at the origin, both semi-axes equal to the first
                ' radius and rotation 0, in the five-slot layout described above. Radii all 20
                ' give {0, 0, 20, 20, 0}.
                result_list_from_shape = {0, 0, axis_table(0, 1), axis_table(0, 1), 0}
            End If

            'Shape ellipse function
            If shape_of_the_measured_axis_table = "ellipse" Then
                'Creating new empty table for the ellipse coordinates
                Dim ellipse_table As Double(,) = New Double(axis_table.GetUpperBound(0), 1) {}
                'Polar to Cartesian axis table (x_i, y_i)
                For row = 0 To axis_table.GetUpperBound(0)
                    'x_coordinate = radius * cos(angle)
                    ellipse_table(row, 0) = Math.Round(axis_table(row, 1) * Math.Cos(axis_table(row, 0) / 180 * Math.PI), 6)
                    'y_coordinate = radius * sin(angle)
                    ellipse_table(row, 1) = Math.Round(axis_table(row, 1) * Math.Sin(axis_table(row, 0) / 180 * Math.PI), 6)
                Next
                'Fitted ellipse variables
                result_list_from_shape = CType(LineFitting.EllipseFitting.Compute(ellipse_table), Double())
            End If

            ' Returned through the implicit Object return type, so callers cast it back to
            ' Double().
            getAxisComplexTable = result_list_from_shape
        End Function
        ''' <summary>
        ''' Calculates axis data below a specified percent
        ''' </summary>
        ''' <param name="percent">Percentage from the maxIntensity of the original intensity distribution </param>
        ''' <returns>Axis table with angles and intensities {angle[0-360 °], intensity[cd]}</returns>
        Public Function getAxisBelowPercent(ByVal percent As Double)
            'Create percent_table with the intensities of the percent
            Dim percent_table As Double(,) = New Double(BeamAngle.O_HorizontalAngles.Length - 1, 1) {}
            'Lower point variables
            Dim angle_minus As Double = 0
            ' The lower and higher points bracket the crossing on one C plane and are reset to 0
            ' after each plane.
            Dim r_minus As Double = 0
            'Higher point variables
            Dim angle_plus As Double = 0
            ' The target intensity is percent of O_IntDistr(0, 0), the value at the first C plane
            ' and first gamma angle. With 2000 cd there and percent = 50, the target is 1000 cd.
            Dim r_plus As Double = 0
            'X_new_int intensity
            Dim X_new_int As Double = O_IntDistr(0, 0) * percent / 100
            'Interpolálás 50%-hoz 
            For j = 0 To BeamAngle.O_HorizontalAngles.Length - 1
                ' Scans each plane from the largest gamma angle inward. Every point at or below
                ' the target overwrites the lower point, and the first point above it ends the
                ' scan. The pair is therefore the outermost crossing, with the lower point one
                ' gamma step further out.
                For i = BeamAngle.O_VerticalAngles.Length - 1 To 0 Step -1
                    'Lower than the percent
                    If O_IntDistr(j, i) <= X_new_int Then
                        r_minus = O_IntDistr(j, i)
                        angle_minus = O_VerticalAngles(i)
                    End If
                    'Higher than the percent
                    If O_IntDistr(j, i) > X_new_int Then
                        r_plus = O_IntDistr(j, i)
                        angle_plus = O_VerticalAngles(i)
                        ' If no point on the plane is above the target, the scan runs down to
                        ' gamma index 0 and the higher point stays at 0 cd and 0 degrees. If the
                        ' outermost point is already above the target, the lower point stays at 0.
                        Exit For    'Exits for cycle
                    End If
                Next
                'Saving the Percent Intensity and linear interpolation between the two vertical points
                percent_table(j, 0) = O_HorizontalAngles(j)
                'Interpolálás (X_new, X_upper, Y_upper, X_lower, Y_lower)
                percent_table(j, 1) = Interpolation.Linear(X_new_int, r_plus, angle_plus, r_minus, angle_minus)
                ' Interpolation uses intensity as x and gamma as y, giving the gamma angle of the
                ' crossing. With 600 cd at 10 degrees and 400 cd at 15 degrees, a 500 cd target
                ' lands at 12.5 degrees, rounded here to 2 decimals.
                percent_table(j, 1) = Math.Round(percent_table(j, 1), 2)
                'CleanUp percent interpolation variables
                r_plus = 0
                angle_plus = 0
                r_minus = 0
                angle_minus = 0
            Next
            ' Rows follow O_HorizontalAngles, with column 0 holding the C angle and column 1 the
            ' crossing gamma angle. This is the same {angle, value} shape that getAxisComplexTable
            ' converts as polar points.
            getAxisBelowPercent = percent_table
        End Function

#End Region

#Region "IDisposable Support"
        Private disposedValue As Boolean 'Resources IDisposable

        ' IDisposable
        Protected Overridable Overloads Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub
        ' Ez a kód hozzáadódik, hogy a Visual Basic jól megvalósíthassa a Dispose alakzatot.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Ne változtasson ezen a kódon. A tisztázó kód a fenti Dispose( disposing As Boolean ) kódba kerüljön.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region
#Region "Calculations"
    ''' <summary>
    ''' Point and flux results from the shared distribution: the centre beam intensity at any (C,
    ''' gamma) by interpolation, the flux inside an outline given as gamma angles per C plane, and
    ''' the declared beam angle text from the two full axes.
    ''' </summary>
    Public Class Calculations
        Implements IDisposable
#Region "Centre beam intensity calculation"
        ''' <summary>
        ''' One LumenCalculator per instance. Its input arrays and angle limits are overwritten for
        ''' every pair of C planes in getLuminousFlux.
        ''' </summary>
        Dim LumenCalculator As New LumenCalculator
        ''' <summary>
        ''' Calculates the centre beam intensity - C, g entered values should be in 0 - 360 °
        ''' </summary>
        Public Function getCentreBeamIntensity(ByVal C As Double, ByVal g As Double)
            'Neighbouring points references
            Dim C_min1, C_j, C_1, g_min1, g_i As Integer
            'Determine C val references under ori_axis.horizantal
            Dim n As Integer = BeamAngle.O_HorizontalAngles.Length - 1
            ' Finds the first C plane at or above C and takes it with the two planes before it as
            ' the three spline points; indices 0 and 1 both use planes 0, 1 and 2. With planes 0,
            ' 15, 30 and 45, C = 20 picks 0, 15, 30 and C = 40 picks 15, 30, 45. At least three
            ' planes are needed, and if C exceeds every plane the indices keep their default of 0.
            For j = 0 To n
                If BeamAngle.O_HorizontalAngles(j) >= C Then
                    'Cases
                    Select Case j
                        Case 0, 1
                            'First [0] or second [1]
                            C_min1 = 0
                            C_j = 1
                            C_1 = 2
                        Case Is >= 2
                            'From [2] to the last [n]
                            C_min1 = j - 2
                            C_j = j - 1
                            C_1 = j
                    End Select
                    Exit For
                End If
            Next
            'Determine g val references under ori_axis.vertical
            Dim k As Integer = BeamAngle.O_VerticalAngles.Length - 1
            ' The vertical pair is the first gamma at or above g and the one before it, or indices
            ' 0 and 1 when g is at or below the first angle. With 0, 5 and 10 degrees, g = 7 picks
            ' 5 and 10.
            For i = 0 To k
                If BeamAngle.O_VerticalAngles(i) >= g Then
                    'Cases
                    Select Case i
                        Case 0
                            'First
                            g_min1 = 0
                            g_i = 1
                        Case Else
                            'From [1] to the last [k]
                            g_min1 = i - 1
                            g_i = i
                    End Select
                    Exit For
                End If
            Next
            'Interpolálás
            Dim I_C_g_min1 As Double = Interpolation.CubicSpline(C, BeamAngle.O_HorizontalAngles(C_min1), BeamAngle.O_IntDistr(C_min1, g_min1), BeamAngle.O_HorizontalAngles(C_j), BeamAngle.O_IntDistr(C_j, g_min1), BeamAngle.O_HorizontalAngles(C_1), BeamAngle.O_IntDistr(C_1, g_min1))
            ' A cubic spline along C is evaluated on both bracketing gamma rows, and the two
            ' results are then joined linearly along gamma to give the intensity at (C, g).
            Dim I_C_g_i As Double = Interpolation.CubicSpline(C, BeamAngle.O_HorizontalAngles(C_min1), BeamAngle.O_IntDistr(C_min1, g_i), BeamAngle.O_HorizontalAngles(C_j), BeamAngle.O_IntDistr(C_j, g_i), BeamAngle.O_HorizontalAngles(C_1), BeamAngle.O_IntDistr(C_1, g_i))
            ' Linear step in gamma between the two spline results: for g = 7 between 5 and 10, the
            ' 10 degree row gets weight 0.4.
            Dim I_c_g As Double = Interpolation.Linear(g, BeamAngle.O_VerticalAngles(g_min1), I_C_g_min1, BeamAngle.O_VerticalAngles(g_i), I_C_g_i)

            'Clean up
            C_min1 = 0
            C_j = 0
            C_1 = 0
            g_min1 = 0
            g_i = 0
            I_C_g_min1 = 0
            I_C_g_i = 0

            getCentreBeamIntensity = I_c_g
        End Function
#End Region

#Region "Lumen calculation"

        ''' <summary>
        ''' Both public lumen functions pass the table straight to getLuminousFlux, so the two
        ''' differ only by the outline table the caller supplies.
        ''' </summary>
        Public Function getBeamLumens(ByVal V_angle_table As Double(,))

            getBeamLumens = getLuminousFlux(V_angle_table)
        End Function

        Public Function getFieldLumens(ByVal V_angle_table As Double(,))

            getFieldLumens = getLuminousFlux(V_angle_table)
        End Function
        ''' <summary>
        ''' Calculates the luminous flux in the beam
        ''' </summary>
        ''' <param name="beam_angle_table"> Beam_angle_vertical parameter table
        ''' {angle[°], percent_of_max_intensity 0.1 - 0.001}
        ''' </param>
        ''' <returns></returns>
        Private Function getLuminousFlux(ByVal beam_angle_table As Double(,))
            'beam table variables
            Dim angle_left_lower As Double = 0
            Dim angle_left_higher As Double = 0
            Dim left_lower_intensity As Double = 0
            Dim left_higher_intensity As Double = 0
            Dim right_lower_intensity As Double = 0
            Dim right_higher_intensity As Double = 0
            Dim flux_part3 As Double = 0
            Dim flux_part1 As Double = 0
            Dim flux_part2 As Double = 0
            Dim partial_flux As Double = 0
            Dim total_flux As Double = 0
            Dim left_side_angle_surr_pts_table As Double(,) = {}
            Dim right_side_angle_surr_pts_table As Double(,) = {}
            Dim GetFluxEndAngle As Double = 0

            'Main table
            Dim partial_table As New DataTable
            Dim partial_table_row As Integer = 0

            'Create partial_table
            partial_table.Columns.Add("beam_angle", GetType(String))
            partial_table.Columns.Add("H", GetType(String))
            partial_table.Columns.Add("V_flux_part1", GetType(String))
            partial_table.Columns.Add("flux_part1", GetType(Double))
            partial_table.Columns.Add("V_flux_part2", GetType(String))
            partial_table.Columns.Add("flux_part2", GetType(Double))
            partial_table.Columns.Add("V_flux_part3", GetType(String))
            partial_table.Columns.Add("flux_part3", GetType(Double))

            'Main cycle: Calculates all the horizontal angles of the main table
            For row = 1 To BeamAngle.O_HorizontalAngles.Length - 1
                'Adds new row to the partial_table
                partial_table.Rows.Add()
                partial_table_row = partial_table.Rows.Count - 1

                'LumenCalculator input: original intensity distribution
                LumenCalculator.O_HorizontalAngles = BeamAngle.O_HorizontalAngles
                LumenCalculator.O_VerticalAngles = BeamAngle.O_VerticalAngles
                LumenCalculator.O_IntDistr = BeamAngle.O_IntDistr

                'Beam angles of the two neighbouring horizontal planes
                angle_left_lower = beam_angle_table(row - 1, 1)
                ' Outline angles on plane row - 1 and plane row. The loop starts at 1, so each
                ' pass handles the sector between two neighbouring planes, and a table with fewer
                ' rows than there are planes runs out of range.
                angle_left_higher = beam_angle_table(row, 1)

                'Nearest vertical angle pairs around the beam angles
                left_side_angle_surr_pts_table = getNearestAnglePairs(BeamAngle.O_VerticalAngles, angle_left_lower)
                ' Example with gamma grid 0, 5, 10, 15 and outline angles 12.5 and 14: both give
                ' the pair {2, 10} and {3, 15}. Part 3 therefore ends at 10 degrees, part 1 runs
                ' from 10 to 12.5, and part 2 covers 12.5 to 14.
                right_side_angle_surr_pts_table = getNearestAnglePairs(BeamAngle.O_VerticalAngles, angle_left_higher)
                ' Takes the lower grid angle of each pair and keeps the smaller one, so the grid
                ' sector never reaches past either outline.
                GetFluxEndAngle = Math.Min(left_side_angle_surr_pts_table(0, 1), right_side_angle_surr_pts_table(0, 1))

                'LumenCalculator
                LumenCalculator.startHorizontalAngle = BeamAngle.O_HorizontalAngles(row - 1)
                ' The sector handed to getPartialFlux spans the two planes horizontally and 0 to
                ' GetFluxEndAngle vertically.
                LumenCalculator.endHorizontalAngle = BeamAngle.O_HorizontalAngles(row)
                LumenCalculator.startVerticalAngle = 0
                LumenCalculator.endVerticalAngle = GetFluxEndAngle

                partial_flux = LumenCalculator.getPartialFlux()
                ' The three parts are accumulated separately over all plane pairs and only added
                ' together after the loop.
                flux_part3 = flux_part3 + partial_flux

                'If left angle saving
                If angle_left_lower < angle_left_higher Then
                    'PART1: Intensities at the lower beam angle
                    'Calculation from z-1 to z
                    left_lower_intensity = Interpolation.Linear(angle_left_lower, left_side_angle_surr_pts_table(0, 1), BeamAngle.O_IntDistr(row - 1, CType(left_side_angle_surr_pts_table(0, 0), Integer)), left_side_angle_surr_pts_table(1, 1), BeamAngle.O_IntDistr(row - 1, CType(left_side_angle_surr_pts_table(1, 0), Integer)))
                    ' Both intensities at the outline angle come from linear interpolation in
                    ' gamma between the bracketing grid angles, once on plane row - 1 and once on
                    ' plane row.
                    left_higher_intensity = Interpolation.Linear(angle_left_lower, left_side_angle_surr_pts_table(0, 1), BeamAngle.O_IntDistr(row, CType(left_side_angle_surr_pts_table(0, 0), Integer)), left_side_angle_surr_pts_table(1, 1), BeamAngle.O_IntDistr(row, CType(left_side_angle_surr_pts_table(1, 0), Integer)))

                    'INPUT flux data determination
                    LumenCalculator.O_HorizontalAngles = {BeamAngle.O_HorizontalAngles(row - 1), BeamAngle.O_HorizontalAngles(row)}
                    ' Part 1 grid: the two planes horizontally and, vertically, the lower
                    ' bracketing grid angle up to the smaller outline angle.
                    LumenCalculator.O_VerticalAngles = {left_side_angle_surr_pts_table(0, 1), angle_left_lower}
                    LumenCalculator.O_IntDistr = {{BeamAngle.O_IntDistr(row - 1, CType(left_side_angle_surr_pts_table(0, 0), Integer)), left_lower_intensity},
                                                {BeamAngle.O_IntDistr(row, CType(left_side_angle_surr_pts_table(0, 0), Integer)), left_higher_intensity}}
                    partial_flux = LumenCalculator.getFlux()
                    flux_part1 = flux_part1 + partial_flux

                    'PART2: Intensity will be divided  by two
                    'Calculation from z-1 to z
                    right_lower_intensity = Interpolation.Linear(angle_left_higher, right_side_angle_surr_pts_table(0, 1), BeamAngle.O_IntDistr(row - 1, CType(right_side_angle_surr_pts_table(0, 0), Integer)), right_side_angle_surr_pts_table(1, 1), BeamAngle.O_IntDistr(row - 1, CType(right_side_angle_surr_pts_table(1, 0), Integer)))
                    right_higher_intensity = Interpolation.Linear(angle_left_higher, right_side_angle_surr_pts_table(0, 1), BeamAngle.O_IntDistr(row, CType(right_side_angle_surr_pts_table(0, 0), Integer)), right_side_angle_surr_pts_table(1, 1), BeamAngle.O_IntDistr(row, CType(right_side_angle_surr_pts_table(1, 0), Integer)))

                    'INPUT flux data determination
                    LumenCalculator.O_HorizontalAngles = {BeamAngle.O_HorizontalAngles(row - 1), BeamAngle.O_HorizontalAngles(row)}
                    ' The part 2 grid spans the two outline angles. Its flux is halved next,
                    ' treating the outline as a straight diagonal that cuts the cell into two
                    ' equal triangles.
                    LumenCalculator.O_VerticalAngles = {angle_left_lower, angle_left_higher}
                    LumenCalculator.O_IntDistr = {{left_lower_intensity, right_lower_intensity},
                                                 {left_higher_intensity, right_higher_intensity}}
                    partial_flux = LumenCalculator.getFlux / 2

                    flux_part2 = flux_part2 + partial_flux

                Else 'If right angle saving'

                    'PART1: If angle_left_lower >= angle_left_higher'
                    'Calculation from z-1 to z
                    left_lower_intensity = Interpolation.Linear(angle_left_higher, right_side_angle_surr_pts_table(0, 1), BeamAngle.O_IntDistr(row - 1, CType(right_side_angle_surr_pts_table(0, 0), Integer)), right_side_angle_surr_pts_table(1, 1), BeamAngle.O_IntDistr(row - 1, CType(right_side_angle_surr_pts_table(1, 0), Integer)))
                    ' When the outline angle on plane row is the smaller or equal one, the roles
                    ' swap. Part 1 ends at angle_left_higher and uses the pair bracketing it, and
                    ' part 2 runs from angle_left_higher up to angle_left_lower.
                    left_higher_intensity = Interpolation.Linear(angle_left_higher, right_side_angle_surr_pts_table(0, 1), BeamAngle.O_IntDistr(row, CType(right_side_angle_surr_pts_table(0, 0), Integer)), right_side_angle_surr_pts_table(1, 1), BeamAngle.O_IntDistr(row, CType(right_side_angle_surr_pts_table(1, 0), Integer)))

                    'INPUT flux data
                    LumenCalculator.O_HorizontalAngles = {BeamAngle.O_HorizontalAngles(row - 1), BeamAngle.O_HorizontalAngles(row)}
                    LumenCalculator.O_VerticalAngles = {right_side_angle_surr_pts_table(0, 1), angle_left_higher}
                    LumenCalculator.O_IntDistr = {{BeamAngle.O_IntDistr(row - 1, CType(right_side_angle_surr_pts_table(0, 0), Integer)), left_lower_intensity},
                                                {BeamAngle.O_IntDistr(row, CType(right_side_angle_surr_pts_table(0, 0), Integer)), left_higher_intensity}}

                    partial_flux = LumenCalculator.getFlux
                    flux_part1 = flux_part1 + partial_flux

                    'PART2: Intensity will be divided by two
                    'Calculation from z-1 to z
                    right_lower_intensity = Interpolation.Linear(angle_left_lower, left_side_angle_surr_pts_table(0, 1), BeamAngle.O_IntDistr(row - 1, CType(left_side_angle_surr_pts_table(0, 0), Integer)), left_side_angle_surr_pts_table(1, 1), BeamAngle.O_IntDistr(row - 1, CType(left_side_angle_surr_pts_table(1, 0), Integer)))
                    right_higher_intensity = Interpolation.Linear(angle_left_lower, left_side_angle_surr_pts_table(0, 1), BeamAngle.O_IntDistr(row, CType(left_side_angle_surr_pts_table(0, 0), Integer)), left_side_angle_surr_pts_table(1, 1), BeamAngle.O_IntDistr(row, CType(left_side_angle_surr_pts_table(1, 0), Integer)))
                    'INPUT flux data
                    LumenCalculator.O_HorizontalAngles = {BeamAngle.O_HorizontalAngles(row - 1), BeamAngle.O_HorizontalAngles(row)}
                    ' The vertical order is smaller angle first, matching the ascending order used
                    ' in the other branch.
                    LumenCalculator.O_VerticalAngles = {angle_left_higher, angle_left_lower}
                    LumenCalculator.O_IntDistr = {{left_lower_intensity, right_lower_intensity},
                                                 {left_higher_intensity, right_higher_intensity}}
                    partial_flux = LumenCalculator.getFlux / 2
                    flux_part2 = flux_part2 + partial_flux

                    'If angle_left_lower >= angle_left_higher
                End If

            Next

            ' Total over all plane pairs; with a single horizontal angle the loop never runs and
            ' the result is 0.
            total_flux = flux_part3 + flux_part1 + flux_part2
            getLuminousFlux = total_flux

        End Function
        ''' <summary>
        ''' Returns the nearest array index pair values to a datapoint in an array
        ''' </summary>
        ''' <param name="table"></param>
        ''' <param name="point1"></param>
        ''' <returns></returns>
        Private Function getNearestAnglePairs(ByVal table As Double(), ByVal point1 As Double)
            ' Returns {{index, angle}, {index, angle}} for the two neighbouring table entries
            ' around point1: the first entry at or above point1 and the one before it. With 0, 5,
            ' 10, 15, point1 = 12.5 gives {{2, 10}, {3, 15}} and point1 = 10 gives {{1, 5}, {2,
            ' 10}}. If no entry from index 1 on reaches point1, the 2 x 2 array stays all 0.
            Dim result_table As Double(,) = New Double(1, 1) {}
            For i As Integer = 1 To table.Length - 1
                If table(i) >= point1 Then
                    ' Indices are stored as Double in the same array as the angles, which is why
                    ' callers convert them back with CType(..., Integer).
                    result_table = {{(i - 1), table(i - 1)}, {i, (table(i))}}
                    Exit For
                End If
            Next
            Return result_table
        End Function

        ''' <summary>
        ''' Builds the declared beam angle text from full axis lengths in degrees, comparing
        ''' axis_length_difference as a percentage like the ((long / short) - 1) * 100 value Show
        ''' computes. Full axes 30 and 28 give 7.1, above 5, so both are reported as "30° x 28°".
        ''' Axes 30 and 29 give 3.4, so the mean is reported as "29.5°". A difference of exactly 5
        ''' still gives the mean.
        ''' </summary>
        Public Function getDeclaredAngle(ByVal axis_length_difference As Double, ByVal full_long_axis As Double, ByVal full_short_axis As Double)
            ' Declared As String, so the initial 0 becomes the text "0". ToString uses the current
            ' culture's decimal separator, and the result leaves through the implicit Object
            ' return type.
            Dim declared_angle As String = 0
            'Calculates the declared_angle
            If axis_length_difference > 5 Then
                'if axis difference > 5 % -> ERROR point
                declared_angle = Math.Round(full_long_axis, 1).ToString & "° x " & Math.Round(full_short_axis, 1).ToString & "°"
                'Show the full long-short axis values
            Else
                'else if axis difference <= 5 % -> AVERAGE point
                declared_angle = Math.Round((full_long_axis + full_short_axis) / 2, 1).ToString & "°"

            End If
            getDeclaredAngle = declared_angle
        End Function
#End Region


#Region "IDisposable Support"
        Private disposedValue As Boolean 'Resources IDisposable

        ' IDisposable
        Protected Overridable Overloads Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub
        ' Ez a kód hozzáadódik, hogy a Visual Basic jól megvalósíthassa a Dispose alakzatot.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Ne változtasson ezen a kódon. A tisztázó kód a fenti Dispose( disposing As Boolean ) kódba kerüljön.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class
#End Region
#Region "Show"
    ''' <summary>
    ''' Formats the five values of an ellipse fit, in the order centre X, centre Y, two semi-axes
    ''' and rotation, into one message box, deriving the full axes and their percentage difference.
    ''' </summary>
    Public Class Show
        Implements IDisposable

#Region "MsgBox"
        Public Sub showCalculatedValues(ByVal calculatedAngleTable As Double())
            Dim Center_x As Double = calculatedAngleTable(0)
            Dim center_y As Double = calculatedAngleTable(1)
            ' Max and Min pick the long and short semi-axes whatever order they arrive in at slots
            ' 2 and 3.
            Dim long_diagonal As Double = Math.Max(calculatedAngleTable(2), calculatedAngleTable(3))
            Dim short_diagonal As Double = Math.Min(calculatedAngleTable(2), calculatedAngleTable(3))
            Dim diagonal_angle As Double = calculatedAngleTable(4)
            Dim full_long_axis As Double = long_diagonal * 2
            Dim full_short_axis As Double = short_diagonal * 2
            ' Percentage by which the full long axis exceeds the full short one. Semi-axes 15 and
            ' 14 give full axes 30 and 28, and (30 / 28 - 1) * 100 = 7.1. A short axis of 0 with a
            ' positive long axis gives Infinity.
            Dim axis_difference As Double = ((full_long_axis / full_short_axis) - 1) * 100

            'Print fitted ellipse variables
            Dim fitted_diameters As String = String.Empty
            'Show ellipse
            fitted_diameters &= "Adj. ellipse centre X =   " & Math.Round(Center_x, 5).ToString & Chr(13) & Chr(10)
            fitted_diameters &= "Adj. ellipse centre Y =   " & Math.Round(center_y, 5).ToString & Chr(13) & Chr(10)
            ' Semi-axes are rounded to whole numbers here but to one decimal in the axis lines
            ' below.
            fitted_diameters &= "Adj. ellipse semi-major axis =   " & Math.Round(long_diagonal).ToString & Chr(13) & Chr(10)
            fitted_diameters &= "Adj. ellipse semi-minor axis =   " & Math.Round(short_diagonal).ToString & Chr(13) & Chr(10)
            fitted_diameters &= "Adj. ellipse rotation =   " & Math.Round(diagonal_angle, 1).ToString & Chr(13) & Chr(10)
            ' Chr(13) & Chr(10) is a carriage return plus line feed, so each value gets its own
            ' line and this adds blank lines before the axis summary.
            fitted_diameters &= Chr(13) & Chr(10) & Chr(13) & Chr(10)
            fitted_diameters &= "Ellipse long axis =   " & Math.Round(long_diagonal, 1).ToString & "° (Full: " & Math.Round(full_long_axis, 1).ToString & "°)" & Chr(13) & Chr(10)
            fitted_diameters &= "Ellipse short axis =   " & Math.Round(short_diagonal, 1).ToString & "° (Full: " & Math.Round(full_short_axis, 1).ToString & "°)" & Chr(13) & Chr(10)
            fitted_diameters &= "Axis length difference =   " & Math.Round(axis_difference, 1).ToString & " %" & Chr(13) & Chr(10)
            'Kiírja az ellipszis változókat
            MsgBox(fitted_diameters)
        End Sub
#End Region

#Region "IDisposable Support"
        Private disposedValue As Boolean 'Resources IDisposable

        ' IDisposable
        Protected Overridable Overloads Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub
        ' Ez a kód hozzáadódik, hogy a Visual Basic jól megvalósíthassa a Dispose alakzatot.
        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            ' Ne változtasson ezen a kódon. A tisztázó kód a fenti Dispose( disposing As Boolean ) kódba kerüljön.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region
    End Class
#End Region

End Class
