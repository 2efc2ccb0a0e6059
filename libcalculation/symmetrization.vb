''' <summary>
''' Builds a table symmetric about one horizontal slice by combining each slice with its mirror
''' slice according to symmetryMethod. Set the angle arrays, O_IntDistr and both settings before
''' calling getSymmetrizedIntDistr.
''' </summary>
Public Class Symmetrization
    Implements IDisposable

#Region "Class properties"

    Private _O_HorizontalAngles() As Double = {}      'Independent variable I
    Private _O_VerticalAngles() As Double = {}        'Independent variable II

    Private _O_IntDistr(,) As Double = New Double(,) {}       'Dependent variable

    Private _T_IntDistr(,) As Double = New Double(,) {}       'Dependent variable

    Private _symmetryPlaneIndex As Integer = 0                          'Symmetry plane index is determined by the bringing out angle value[degree]
    'e.g if a slice with horizontal angle 45 is considered as a symmetry plane and O_HorizontalAngles is {0,15,30,45,60,75,90}, _symmetryPlaneIndex is 3

    Private _symmetryMethod As Integer = 0                              '0 = average, 1 = min, 2 = max

    Property O_HorizontalAngles As Double()
        Get
            Return _O_HorizontalAngles
        End Get
        Set(value As Double())
            _O_HorizontalAngles = value
        End Set
    End Property

    Property O_VerticalAngles As Double()
        Get
            Return _O_VerticalAngles
        End Get
        Set(value As Double())
            _O_VerticalAngles = value
        End Set
    End Property

    Property O_IntDistr As Double(,)
        Get
            Return _O_IntDistr
        End Get
        Set(value As Double(,))
            _O_IntDistr = value
        End Set
    End Property

    Private Property T_IntDistr As Double(,)
        Get
            Return _T_IntDistr
        End Get
        Set(value As Double(,))
            _T_IntDistr = value
        End Set
    End Property

    Property symmetryPlaneIndex As Integer
        Get
            Return _symmetryPlaneIndex
        End Get
        Set(value As Integer)
            _symmetryPlaneIndex = value
        End Set
    End Property

    Property symmetryMethod As Integer
        Get
            Return _symmetryMethod
        End Get
        Set(value As Integer)
            _symmetryMethod = value
        End Set
    End Property

#End Region

#Region "Class methods"

    Function getSymmetrizedIntDistr()

        ' A new result table is allocated on each call, so tables returned earlier are not
        ' overwritten.
        ReDim Me.T_IntDistr(O_HorizontalAngles.Length - 1, O_VerticalAngles.Length - 1)

        Dim H_indexMap() As Double = get_H_indexMap()

        Dim H_symmetryIndexMap() As Double = get_H_symmetryIndexMap()

        Dim firstValue As Double = 0

        Dim secondValue As Double = 0

        ' The last slice is left out of the pairing and is then copied from slice 0, so the first
        ' and last slices of the result are always identical.
        For i = 0 To O_HorizontalAngles.Length - 2

            For j = 0 To O_VerticalAngles.Length - 1

                firstValue = Me.O_IntDistr(H_indexMap(i), j)

                secondValue = Me.O_IntDistr(H_symmetryIndexMap(i), j)

                'Call the symmetry method

                T_IntDistr(i, j) = getSymmetryByMethod(firstValue, secondValue)

            Next

        Next

        For i = 0 To O_VerticalAngles.Length - 1
            T_IntDistr(O_HorizontalAngles.Length - 1, i) = T_IntDistr(0, i)
        Next

        Return T_IntDistr

    End Function

    ''' <summary>
    ''' symmetryMethod values other than 0, 1 or 2 fall through every case and give 0.
    ''' </summary>
    Private Function getSymmetryByMethod(ByVal value1 As Double, value2 As Double)

        Dim value As Double = 0

        Select Case Me.symmetryMethod

            Case 0
                value = (value1 + value2) / 2
            Case 1
                value = Math.Min(value1, value2)
            Case 2
                value = Math.Max(value1, value2)

        End Select


        Return value

    End Function

    Private Function get_H_indexMap()

        ' This is an identity map of indexes 0 to count - 2, stored as Double and used directly as
        ' row indexes.
        Dim hIndexMap() As Double = New Double(Me.O_HorizontalAngles.Length - 2) {}

        For i = 0 To Me.O_HorizontalAngles.Length - 2
            hIndexMap(i) = i
        Next

        Return hIndexMap

    End Function

    ''' <summary>
    ''' Maps slice i to 2p - i, where p is symmetryPlaneIndex, and wraps negative results by adding
    ''' ub + 1, the number of slices excluding the last. Example: angles 0, 15, ..., 360 give 25
    ''' slices and ub = 23. With p = 3, slice 0 maps to 6, slice 6 to 0, and slice 10 to 6 - 10 + 24
    ''' = 20, so 150° pairs with 300°.
    ''' </summary>
    Private Function get_H_symmetryIndexMap()

        'Note that, the upper limit index of HorizontalAngles array
        Dim idx_symmetryPlane As Integer = Me.symmetryPlaneIndex

        Dim ub As Integer = Me.O_HorizontalAngles.Length - 2

        Dim symmetryAngles() As Double = New Double(Me.O_HorizontalAngles.Length - 2) {}

        For i = 0 To Me.O_HorizontalAngles.Length - 2

            Select Case i

                ' The first two cases use the same formula; results above ub or below zero are wrapped.
                Case Is < idx_symmetryPlane * 2
                    symmetryAngles(i) = (idx_symmetryPlane * 2 - i) Mod (ub + 1)

                Case Is = idx_symmetryPlane * 2
                    symmetryAngles(i) = idx_symmetryPlane * 2 - i

                Case Is > idx_symmetryPlane * 2

                    symmetryAngles(i) = idx_symmetryPlane * 2 - i + ub + 1

            End Select

        Next

        Return symmetryAngles

    End Function

#End Region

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
