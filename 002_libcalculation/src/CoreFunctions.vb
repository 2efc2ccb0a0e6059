''' <summary>
''' Interpolation helpers and lookups in one intensity distribution, shared by the calculation,
''' conversion and evaluation code.
''' </summary>
Public Class CoreFunctions

    Public Class Interpolations
        Public Function Linear(x As Double, x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Double
            Throw New NotImplementedException()
        End Function
        Public Function CubicSpline(x As Double, x1 As Double, y1 As Double, x2 As Double, y2 As Double, x3 As Double, y3 As Double) As Double
            Throw New NotImplementedException()
        End Function
    End Class

    Public Class DistributionFunctions
        Implements IDisposable
        Public Property O_HorizontalAngles As Double()
        Public Property O_VerticalAngles As Double()
        Public Property O_IntDistr As Double(,)
        Public Property A_base As Double
        Public Property A_side As Double
        Public Property A_end As Double
        Public Function isTableAngleExists(angles As Double(), angle As Double) As Boolean
            Throw New NotImplementedException()
        End Function
        Public Function getTableAngleIndexOf(angles As Double(), angle As Double) As Integer
            Throw New NotImplementedException()
        End Function
        Public Function getNearestHAnglePairsIndexOf(angles As Double(), angle As Double, count As Integer) As Integer()
            Throw New NotImplementedException()
        End Function
        Public Function getNearestVAnglePairsIndexOf(angles As Double(), angle As Double, count As Integer) As Integer()
            Throw New NotImplementedException()
        End Function
        Public Function getIntensityAt(C As Double, G As Double) As Double
            Throw New NotImplementedException()
        End Function
        Public Function get_A(C As Double, G As Double) As Double
            Throw New NotImplementedException()
        End Function
        Public Function get_max_int_at_V(V As Double) As Double
            Throw New NotImplementedException()
        End Function
        Public Function get_max_int_above_V(V As Double, n As Integer) As Double
            Throw New NotImplementedException()
        End Function
        Public Function get_max_int_between_V(V1 As Double, V2 As Double) As Double
            Throw New NotImplementedException()
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Class
