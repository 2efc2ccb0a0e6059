Imports System.Linq
Imports System.Windows.Forms

''' <summary>
''' Holds an intensity table and an angle window and integrates the table over that window. Callers
''' set the two angle arrays, O_IntDistr and the four window properties, then call getPartialFlux;
''' getTotalFlux covers the whole sphere instead.
''' </summary>
Public Class LumenCalculator
    Implements IDisposable

    ''' <summary>
    ''' Scale applied to every averaged intensity in getPartialFlux, so a table in relative units
    ''' can be turned into candela; the default of 1 leaves values unchanged.
    ''' </summary>
    Private _O_CandelaMultiplier As Double = 1

    Public Property O_CandelaMultiplier As Double
        Get
            Return _O_CandelaMultiplier
        End Get
        Set(value As Double)
            _O_CandelaMultiplier = value
        End Set
    End Property

    ''' <summary>
    ''' Element i labels row i of O_IntDistr. The setter does not sort this array, so the
    ''' Array.IndexOf lookups in getPartialFlux depend on the order the caller supplies.
    ''' </summary>
    Private _O_HorizontalAngles As Double() = New Double(-1) {}

    Public Property O_HorizontalAngles As Double()
        Get
            Return _O_HorizontalAngles
        End Get
        Set(value As Double())
            _O_HorizontalAngles = value
        End Set
    End Property


    Private _O_VerticalAngles As Double() = New Double(-1) {}

    Public Property O_VerticalAngles As Double()
        Get
            Return _O_VerticalAngles
        End Get
        Set(value As Double())
            _O_VerticalAngles = value
            ' The angles are kept in the order given; getPartialFlux sorts a copy and follows
            ' each angle back to its own column of O_IntDistr.
        End Set
    End Property


    ''' <summary>
    ''' Indexed (horizontal index, vertical index); it must cover every index getPartialFlux
    ''' reaches, including the +1 neighbour of the last cell in each direction.
    ''' </summary>
    Private _O_IntDistr As Double(,) = New Double(-1, -1) {}

    Public Property O_IntDistr As Double(,)
        Get
            Return _O_IntDistr
        End Get
        Set(value As Double(,))
            _O_IntDistr = value
        End Set
    End Property


    ''' <summary>
    ''' The four window bounds are matched against the angle arrays by exact equality, so each must
    ''' equal a listed angle (90, not 89.99) or getPartialFlux rejects the request.
    ''' </summary>
    Private _startHorizontalAngle As Double = 0

    Public Property startHorizontalAngle As Double
        Get
            Return _startHorizontalAngle
        End Get
        Set(value As Double)
            _startHorizontalAngle = value
        End Set
    End Property


    Private _endHorizontalAngle As Double = 360

    Public Property endHorizontalAngle As Double
        Get
            Return _endHorizontalAngle
        End Get
        Set(value As Double)
            _endHorizontalAngle = value
        End Set
    End Property


    Private _startVerticalAngle As Double = 0

    Public Property startVerticalAngle As Double
        Get
            Return _startVerticalAngle
        End Get
        Set(value As Double)
            _startVerticalAngle = value
        End Set
    End Property


    Private _endVerticalAngle As Double = 180

    Public Property endVerticalAngle As Double
        Get
            Return _endVerticalAngle
        End Get
        Set(value As Double)
            _endVerticalAngle = value
        End Set
    End Property

    ''' <summary>
    ''' Overwrites the four window properties before integrating, so any window set earlier is lost
    ''' and later getPartialFlux calls also cover the full sphere. The table must list 0 and 360
    ''' horizontally and 0 and 180 vertically, or the result is 0.
    ''' </summary>
    Public Function getTotalFlux() As Double
        startHorizontalAngle = 0
        endHorizontalAngle = 360
        startVerticalAngle = 0
        endVerticalAngle = 180

        Return getPartialFlux()
    End Function

    ' This function calculates Lumen within a solid angle range(from start A to end A, start B to end B).
    Public Function getPartialFlux() As Double
        ' A missing bound shows a message box and returns 0, so a rejected window cannot be told
        ' from a dark one by the value alone.
        If Not checkNecessaryInputData() Then
            Return 0
        End If

        ' Define the index of start and end of vertical and horizontal angle
        Dim horizontalIndexStart As Integer = Array.IndexOf(O_HorizontalAngles, startHorizontalAngle)
        ' Uses the first match in the horizontal array; if the end index is not above the start
        ' index, the loops run zero times and the flux is 0.
        Dim horizontalIndexEnd As Integer = Array.IndexOf(O_HorizontalAngles, endHorizontalAngle)

        Dim sortedVerticalAngles As Double() = CType(O_VerticalAngles.Clone(), Double())
        Dim verticalColumns As Integer() = Enumerable.Range(0, sortedVerticalAngles.Length).ToArray()
        Array.Sort(sortedVerticalAngles, verticalColumns)

        Dim verticalIndexStart As Integer = Array.IndexOf(sortedVerticalAngles, startVerticalAngle)
        Dim verticalIndexEnd As Integer = Array.IndexOf(sortedVerticalAngles, endVerticalAngle)

        Dim fluxFth As Double = 0

        ' the orign variables that record the start of angle B and orign cos(degreeA1)-cos(degreeA2)
        Dim startOfDegreeA As Double = 0
        Dim endOfDegreeA As Double = 0
        Dim diffOfSinOfdegreeA As Double = 0

        Dim diffOfDegreeB As Double = 0

        ' calculate every small part of integral for all light distribution
        For hIndex As Integer = horizontalIndexStart To horizontalIndexEnd - 1
            ' Each cell spans two neighbouring angles in each direction, so the last index of each
            ' range only ever serves as an upper corner.
            For vIndex As Integer = verticalIndexStart To verticalIndexEnd - 1

                startOfDegreeA = toRadians(sortedVerticalAngles(vIndex))
                endOfDegreeA = toRadians(sortedVerticalAngles(vIndex + 1))
                ' The integral of sin over the vertical step equals cos(start) − cos(end), which
                ' stays positive while angles rise within 0–180.
                diffOfSinOfdegreeA = Math.Cos(startOfDegreeA) - Math.Cos(endOfDegreeA)

                diffOfDegreeB = toRadians(O_HorizontalAngles(hIndex + 1) - O_HorizontalAngles(hIndex))

                ' Use the avarage of values of four point to get the light distribution in the small part of integral
                Dim intensities As Double = (O_IntDistr(hIndex, verticalColumns(vIndex)) + O_IntDistr(hIndex + 1, verticalColumns(vIndex)) + O_IntDistr(hIndex, verticalColumns(vIndex + 1)) + O_IntDistr(hIndex + 1, verticalColumns(vIndex + 1))) / 4 * O_CandelaMultiplier

                ' Example: one cell from 0 to 90 vertically and 0 to 360 horizontally at 100 cd
                ' gives 100 × 2π × (1 − 0) ≈ 628.3 lm.
                Dim tempFlux As Double = intensities * diffOfDegreeB * diffOfSinOfdegreeA

                fluxFth += tempFlux

            Next
        Next

        Return fluxFth
    End Function

    ' integral (N*A/pi*cos_a * da * sin_a * db)  
    '(N/(4*pi)*(cos_a1 - cos_a2)*(b2-b1) # only one space between points
    Public Function getFlux() 'this function doesn't be used yet

        ' define dedicate variable
        Dim diffOfSinOfdegreeA As Double = 0
        Dim intensityAveFth As Double = 0

        'the orign variables that record the start of angle B and orign cos(degreeA1)-cos(degreeA2)
        Dim startOfDegreeA As Double = 0
        Dim endOfDegreeA As Double = 0
        Dim diffOfDegreeB As Double = 0
        Dim fluxFth As Double = 0

        ' record parameters of A and B
        startOfDegreeA = toRadians(O_VerticalAngles(0))
        endOfDegreeA = toRadians(O_VerticalAngles(1))
        diffOfSinOfdegreeA = Math.Cos(startOfDegreeA) - Math.Cos(endOfDegreeA)

        diffOfDegreeB = toRadians(O_HorizontalAngles(1) - O_HorizontalAngles(0))

        ' calculate light distribution light distribution
        intensityAveFth = (O_IntDistr(0, 0) + O_IntDistr(0, 1) + O_IntDistr(1, 0) + O_IntDistr(1, 1)) / 4
        ' Evaluates only the cell between angle indices 0 and 1 and applies no
        ' O_CandelaMultiplier; fewer than two angles in either array raises
        ' IndexOutOfRangeException.
        fluxFth += intensityAveFth * diffOfDegreeB * diffOfSinOfdegreeA

        Return fluxFth
    End Function


    ''' <summary>
    ''' Checks run in a fixed order (start then end horizontal, start then end vertical) and stop at
    ''' the first failure, so only one message is shown.
    ''' </summary>
    Private Function checkNecessaryInputData()
        'Check if the bigger horizontal/vertical numbers has inputted
        If Not isHorizontalAngleExist(startHorizontalAngle) Then
            MsgBox("The start of horizontal angle does not exist.")
            Return False
        End If

        If Not isHorizontalAngleExist(endHorizontalAngle) Then
            MsgBox("The end of horizontal angle does not exist.")
            Return False
        End If

        If Not isVerticalAngleExist(startVerticalAngle) Then
            MsgBox("The start of vertical angle does not exist.")
            Return False
        End If

        If Not isVerticalAngleExist(endVerticalAngle) Then
            MsgBox("The end of vertical angle does not exist.")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Returns an untyped Object holding degree × π / 180; for example, 90 gives about 1.5708.
    ''' </summary>
    Public Function toRadians(degree As Double)
        Dim piValue As Double = 3.141592653589793
        Return degree / 180 * piValue
    End Function

    Public Function isVerticalAngleExist(angle As Double)
        ' Contains compares Doubles exactly, with no tolerance.
        If O_VerticalAngles.Contains(angle) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function isHorizontalAngleExist(angle As Double)
        If O_HorizontalAngles.Contains(angle) Then
            Return True
        Else
            Return False
        End If
    End Function


#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing is released here; the flag only makes a second call do nothing, and no other
        ' member reads it.
        If Not Me.disposedValue Then
            If disposing Then
            End If
            Me.disposedValue = True
        End If
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
