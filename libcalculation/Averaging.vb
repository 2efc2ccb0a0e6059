''' <summary>
''' Averages the C planes of one full 0 to 360 table with a constant C step (the caller checks the
''' step). All members are Shared: set the three O_ inputs and AveragingMethod, then call
''' getAveragedIntDistr. The instance exists only for the caller's Using block.
''' </summary>
Public Class Averaging
    Implements IDisposable

    Public Shared Property O_HorizontalAngles As Double()
    Public Shared Property O_VerticalAngles As Double()
    Public Shared Property O_IntDistr As Double(,)
    ''' <summary>
    ''' Index of the method combo box: 0 = All (every plane gets the mean of all planes, a
    ''' rotationally symmetric result), 1 = Line (C and its mirror 360 - C about the C0-C180 plane),
    ''' 2 = Cross (C, 360 - C, 180 - C and 180 + C, symmetric to both C0-C180 and C90-C270).
    ''' </summary>
    Public Shared Property AveragingMethod As Integer

    ''' <summary>
    ''' Returns a new table of the same size; each plane holds the mean of the planes it is averaged
    ''' with. C360 is the same plane as C0 and is counted once.
    ''' </summary>
    Public Shared Function getAveragedIntDistr() As Double(,)
        Dim lookup As New CoreFunctions.DistributionFunctions
        Dim H() As Double = O_HorizontalAngles
        Dim result(H.Length - 1, O_VerticalAngles.Length - 1) As Double
        Dim planes() As Integer = Enumerable.Range(0, H.Length).Where(Function(j) H(j) < 360).ToArray()

        For i = 0 To H.Length - 1
            Dim c As Double = H(i)
            Dim mirrors() As Double = If(AveragingMethod = 1, {c, -c}, {c, -c, 180 - c, 180 + c})
            Dim members() As Integer = planes
            If AveragingMethod <> 0 Then
                members = mirrors.Select(Function(m) lookup.getTableAngleIndexOf(H, ((m Mod 360) + 360) Mod 360)).Where(Function(j) j >= 0).Distinct().ToArray()
            End If
            For v = 0 To O_VerticalAngles.Length - 1
                result(i, v) = members.Average(Function(j) O_IntDistr(j, v))
            Next
        Next

        Return result
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class
