''' <summary>
''' Produces mirrored copies of an intensity table: getFlippedIntDistrByC reflects rows about a
''' chosen horizontal index, and getFlippedIntDistrByG reverses the vertical order. The three public
''' fields must be set first or a NullReferenceException follows. Each result is a new array; the
''' source table is only read.
''' </summary>
Public Class Flip
    Implements IDisposable

    Public O_HorizontalAngles As Double()
    Public O_VerticalAngles As Double()

    Public O_IntDistr As Double(,)

    Public Function getFlippedIntDistrByC(indexOfC As Integer)

        ' create the matrix of new light distribution
        Dim flippedIntesity As Double(,) = New Double(O_HorizontalAngles.Length - 1, O_VerticalAngles.Length - 1) {}

        ' check the start and the end of horizantal/vertical angles
        Dim startOfHorizontal As Integer = 0
        Dim endOfHorizontal As Integer = O_HorizontalAngles.Length - 1

        Dim startOfVertical As Integer = 0
        Dim endOfVertical As Integer = O_VerticalAngles.Length - 1

        ' calculate all indexes of repeated points of horizontal angles.
        Dim symmetryIndexes As Double() = getSymmetryIndexMapOfH(indexOfC)


        'traverse the matrix of new light distribution
        For hIndex As Integer = startOfHorizontal To endOfHorizontal
            For vIndex As Integer = startOfVertical To endOfVertical
                ' Row hIndex of the result copies source row symmetryIndexes(hIndex). The Double
                ' index converts implicitly to Integer and only ever holds whole numbers.
                flippedIntesity(hIndex, vIndex) = O_IntDistr(symmetryIndexes(hIndex), vIndex)
            Next
        Next

        Return flippedIntesity
    End Function


    Public Function getFlippedIntDistrByG()

        ' create the matrix of new light distribution
        Dim flippedIntesity As Double(,) = New Double(O_HorizontalAngles.Length - 1, O_VerticalAngles.Length - 1) {}

        ' check the start and the end of horizantal/vertical angles
        Dim startOfHorizontal As Integer = 0
        Dim endOfHorizontal As Integer = O_HorizontalAngles.Length - 1

        Dim startOfVertical As Integer = 0
        Dim endOfVertical As Integer = O_VerticalAngles.Length - 1

        'traverse the matrix of new light distribution
        For hIndex As Integer = startOfHorizontal To endOfHorizontal
            For vIndex As Integer = startOfVertical To endOfVertical
                ' Column v takes source column endOfVertical − v. With angles 0, 45, 90, 135, 180,
                ' the result's 0° column holds the source's 180° values; the angle arrays
                ' themselves are not reversed.
                flippedIntesity(hIndex, vIndex) = O_IntDistr(hIndex, endOfVertical - vIndex)
            Next
        Next

        Return flippedIntesity
    End Function

    Private Function getSymmetryIndexMapOfH(symmetryPlaneIndex As Integer)
        Dim centure As Integer = symmetryPlaneIndex
        Dim verticalLengh As Integer = O_HorizontalAngles.Length - 1

        ' indexes of repeated points of horizontal angles.
        Dim symmetryIndexes As Double() = New Double(O_HorizontalAngles.Length - 1) {}
        Dim repeatedPointIndex As Integer = 0

        For index As Integer = 0 To O_HorizontalAngles.Length - 1

            ' calculate the missing degree location of where a varibles that has been removed
            repeatedPointIndex = centure * 2 - index

            ' define four cases of flipped index of missing variables
            Select Case index
                Case centure
                    symmetryIndexes(index) = centure
                ' Indices below the centre wrap around the end of the angle list when
                ' 2·centre − index passes the last row. With five angles and centre 3, index 0
                ' maps to 6 and wraps to 2.
                Case Is < centure
                    If repeatedPointIndex <= verticalLengh Then
                        symmetryIndexes(index) = repeatedPointIndex
                    Else
                        symmetryIndexes(index) = repeatedPointIndex - verticalLengh
                    End If
                Case Is > centure
                    If repeatedPointIndex >= 0 Then
                        symmetryIndexes(index) = repeatedPointIndex
                    Else
                        symmetryIndexes(index) = verticalLengh + repeatedPointIndex
                    End If
            End Select
        Next

        Return symmetryIndexes
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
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
