''' <summary>
''' Resamples a candela table from an original angle grid (O_ members) onto a target grid (T_
''' members), and separately rescales a table by a flux ratio. Instance fields carry state between
''' calls. The expected order is: set O_HorizontalAngles, O_VerticalAngles, O_IntDistr, HSTEP and
''' VSTEP, then call getHorizontalAngles and getVerticalAngles, then getIntDistr.
''' </summary>
Public Class DistributionConverter
    Implements IDisposable

    Private DistributionFunctions As New CoreFunctions.DistributionFunctions
    Private Interpolation As New CoreFunctions.Interpolations

    'inputs
    Private _O_HorizontalAngles() As Double = {}
    Private _O_VerticalAngles() As Double = {} ' (0 to 180 degree) V0-gamma 180 (nadir), 90 (midpoint), 0 (zenith)
    ''' <summary>
    ''' Indexed (horizontal angle, vertical angle), with lengths matching O_HorizontalAngles and
    ''' O_VerticalAngles.
    ''' </summary>
    Private _O_IntDistr(,) As Double = New Double(-1, -1) {} 'candela value
    Private _T_HorizontalAngles() As Double = {}
    Private _T_VerticalAngles() As Double = {}
    Private _T_IntDistr(,) As Double = New Double(-1, -1) {} 'candela value
    ''' <summary>
    ''' Target spacing in degrees; it must be nonzero before getHorizontalAngles divides 360 by it.
    ''' </summary>
    Private _HSTEP As Double = 0
    Private _VSTEP As Double = 0

    'outputs

    Public Property O_HorizontalAngles() As Double()
        Set(value As Double())
            _O_HorizontalAngles = value
        End Set
        Get
            Return _O_HorizontalAngles
        End Get
    End Property

    Public Property O_VerticalAngles() As Double()
        Set(value As Double())
            _O_VerticalAngles = value
        End Set
        Get
            Return _O_VerticalAngles
        End Get
    End Property

    Public Property O_IntDistr() As Double(,)
        Set(value As Double(,))
            _O_IntDistr = value
        End Set
        Get
            Return _O_IntDistr
        End Get
    End Property

    Public Property T_IntDistr() As Double(,)
        Set(value As Double(,))
            _T_IntDistr = value
        End Set
        Get
            Return _T_IntDistr
        End Get
    End Property
    Public Property HSTEP As Double
        Set(value As Double)
            _HSTEP = value
        End Set
        Get
            Return _HSTEP
        End Get
    End Property

    Public Property T_HorizontalAngles() As Double()
        Set(value As Double())
            _T_HorizontalAngles = value
        End Set
        Get
            Return _T_HorizontalAngles
        End Get
    End Property

    Public Property T_VerticalAngles() As Double()
        Set(value As Double())
            _T_VerticalAngles = value
        End Set
        Get
            Return _T_VerticalAngles
        End Get
    End Property

    Public Property VSTEP As Double
        Set(value As Double)
            _VSTEP = value
        End Set
        Get
            Return _VSTEP
        End Get
    End Property

    Public Function getHorizontalAngles()

        ' The Integer conversion rounds 360/HSTEP, so the spacing actually used is 360 divided by
        ' that count. HSTEP 7 gives 51 steps of about 7.06 degrees. The array holds count+1
        ' entries, from 0 to 360 inclusive.
        Dim noofAnglesIncrement As Integer = 360 / HSTEP
        Dim horizontalAngles(noofAnglesIncrement) As Double
        For idxnoofAnglesIncrement = 0 To noofAnglesIncrement
            horizontalAngles(idxnoofAnglesIncrement) = (360 / (noofAnglesIncrement)) * idxnoofAnglesIncrement
        Next
        ' Stores the grid as the target that getIntDistr reads, as well as returning it.
        T_HorizontalAngles = horizontalAngles

        Return horizontalAngles
    End Function

    Public Function getVerticalAngles()
        ' Same rounding as the horizontal grid, over 0 to 180; VSTEP 2.5 gives 72 steps and 73
        ' angles.
        Dim noofAnglesIncrement As Integer = 180 / VSTEP
        Dim verticalAngles(noofAnglesIncrement) As Double
        For idxnoofAnglesIncrement = 0 To noofAnglesIncrement
            verticalAngles(idxnoofAnglesIncrement) = (180 / (noofAnglesIncrement)) * idxnoofAnglesIncrement
        Next
        T_VerticalAngles = verticalAngles
        Return verticalAngles
    End Function

    Public Function getIntDistr()
        ' Intermediate table of target horizontal angles by original vertical angles, filled in
        ' the first pass and read in the second.
        Dim tempintensityarray(T_HorizontalAngles.Length - 1, O_VerticalAngles.Length - 1) As Double

        ' ReDim without Preserve clears any earlier result to zeros before refilling.
        ReDim _T_IntDistr(T_HorizontalAngles.Length - 1, T_VerticalAngles.Length - 1)

        Dim A, B, C, hx As Double
        Dim y1, y2, y3 As Object
        Dim pY As Object
        Dim idxold_haxngles As Integer

        'Marginal Cases; O_verticle!
        Try
            ' First pass, run for each original vertical angle. A target horizontal angle that
            ' exists in O_HorizontalAngles copies the original value; any other is
            ' spline-interpolated through the three original angles whose indices
            ' getNearestHAnglePairsIndexOf returns.
            For idxAX = 0 To O_VerticalAngles.Length - 1 'linesize
                For idxAY = 0 To T_HorizontalAngles.Length - 1
                    hx = T_HorizontalAngles(idxAY)
                    If DistributionFunctions.isTableAngleExists(O_HorizontalAngles, hx) Then
                        idxold_haxngles = DistributionFunctions.getTableAngleIndexOf(O_HorizontalAngles, hx)
                        ' Values are rounded to two decimals in each pass.
                        tempintensityarray(idxAY, idxAX) = Math.Round(O_IntDistr(idxold_haxngles, idxAX), 2)
                    Else
                        pY = DistributionFunctions.getNearestHAnglePairsIndexOf(O_HorizontalAngles, hx, 3)
                        y1 = O_HorizontalAngles(pY(0))
                        C = O_IntDistr(pY(0), idxAX)
                        y2 = O_HorizontalAngles(pY(1))
                        B = O_IntDistr(pY(1), idxAX)
                        y3 = O_HorizontalAngles(pY(2))
                        A = O_IntDistr(pY(2), idxAX)
                        'Interpolate H angles 
                        tempintensityarray(idxAY, idxAX) = Interpolation.CubicSpline(hx, y1, C, y2, B, y3, A)
                        tempintensityarray(idxAY, idxAX) = Math.Round(tempintensityarray(idxAY, idxAX), 2)
                    End If
                Next
            Next
        Catch ex As Exception
            ' An exception ends this pass early, is shown in a message box and is then passed on to
            ' the caller, so no partly filled table is returned.
            MsgBox(ex.Message)
            Throw
        End Try
        'Interpolation
        Dim v As Double = 0
        Dim idxvangles As Integer = 0
        Dim pV() As Integer

        Try
            ' Second pass works along the vertical axis of the intermediate table the same way, so
            ' horizontal interpolation always happens before vertical.
            For idxAY = 0 To T_HorizontalAngles.Length - 1
                For idxAZ = 0 To T_VerticalAngles.Length - 1
                    v = T_VerticalAngles(idxAZ)
                    If DistributionFunctions.isTableAngleExists(O_VerticalAngles, v) Then
                        idxvangles = DistributionFunctions.getTableAngleIndexOf(O_VerticalAngles, v)
                        T_IntDistr(idxAY, idxAZ) = Math.Round(tempintensityarray(idxAY, idxvangles), 2)
                    Else
                        pV = DistributionFunctions.getNearestVAnglePairsIndexOf(O_VerticalAngles, v, 3)
                        y1 = O_VerticalAngles(pV(0))
                        C = tempintensityarray(idxAY, pV(0))
                        y2 = O_VerticalAngles(pV(1))
                        B = tempintensityarray(idxAY, pV(1))
                        y3 = O_VerticalAngles(pV(2))
                        A = tempintensityarray(idxAY, pV(2))
                        T_IntDistr(idxAY, idxAZ) = Interpolation.CubicSpline(v, y1, C, y2, B, y3, A)
                        T_IntDistr(idxAY, idxAZ) = Math.Round(T_IntDistr(idxAY, idxAZ), 2)
                    End If

                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
            Throw
        End Try

        ' Returns the same array held by T_IntDistr, not a copy.
        Return _T_IntDistr

    End Function

    ''' <summary>
    ''' Builds a new array the size of O_IntDistr and multiplies every value by O_TotalFlux /
    ''' T_TotalFlux, rounded to two decimals; the input array is left unchanged. Example:
    ''' O_TotalFlux 2000 and T_TotalFlux 1000 give a ratio of 2, so 150 cd becomes 300 cd. A
    ''' T_TotalFlux of zero gives non-finite values.
    ''' </summary>
    Public Function convertTotalFluxToValue(ByVal O_TotalFlux As Double, T_TotalFlux As Double, ByVal O_IntDistr(,) As Double)
        Dim A_IntDistr(O_IntDistr.GetUpperBound(0), O_IntDistr.GetUpperBound(1)) As Double
        Dim fluxratio As Double = O_TotalFlux / T_TotalFlux

        For i = 0 To A_IntDistr.GetUpperBound(0)
            For j = 0 To A_IntDistr.GetUpperBound(1)
                A_IntDistr(i, j) = Math.Round(O_IntDistr(i, j) * fluxratio, 2)
            Next

        Next

        Return A_IntDistr
    End Function
#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The flag makes repeated Dispose calls do nothing; there are no resources to release.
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
