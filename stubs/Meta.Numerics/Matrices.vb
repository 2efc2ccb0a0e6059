' Stand-in for the Meta.Numerics package, which NuGet does not serve: the dense matrix
' arithmetic that libcalculation's LineFitting calls (product, sum, difference, transpose,
' inverse), and nothing else.
Namespace Meta.Numerics.Matrices

    Public Class RectangularMatrix
        Protected ReadOnly values As Double(,)

        Public Sub New(rowCount As Integer, columnCount As Integer)
            values = New Double(rowCount - 1, columnCount - 1) {}
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return values.GetLength(0)
            End Get
        End Property

        Public ReadOnly Property ColumnCount As Integer
            Get
                Return values.GetLength(1)
            End Get
        End Property

        ''' <summary>
        ''' An index outside the matrix fails here with the array's IndexOutOfRangeException,
        ''' whereas Meta.Numerics checks the row and column itself and throws
        ''' ArgumentOutOfRangeException.
        ''' </summary>
        Default Public Property Item(r As Integer, c As Integer) As Double
            Get
                Return values(r, c)
            End Get
            Set(value As Double)
                values(r, c) = value
            End Set
        End Property

        Public Function ToArray() As Double(,)
            Return CType(values.Clone(), Double(,))
        End Function

        Public Function Transpose() As RectangularMatrix
            Dim t As RectangularMatrix = Create(ColumnCount, RowCount)
            For r As Integer = 0 To RowCount - 1
                For c As Integer = 0 To ColumnCount - 1
                    t(c, r) = values(r, c)
                Next
            Next
            Return t
        End Function

        ' A product, sum or difference that comes out square is a SquareMatrix, so that it can
        ' be assigned to one and inverted.
        Protected Shared Function Create(rows As Integer, cols As Integer) As RectangularMatrix
            If rows = cols Then Return New SquareMatrix(rows)
            Return New RectangularMatrix(rows, cols)
        End Function

        Public Shared Operator *(a As RectangularMatrix, b As RectangularMatrix) As RectangularMatrix
            If a.ColumnCount <> b.RowCount Then Throw New DimensionMismatchException()
            Dim p As RectangularMatrix = Create(a.RowCount, b.ColumnCount)
            For r As Integer = 0 To a.RowCount - 1
                For c As Integer = 0 To b.ColumnCount - 1
                    Dim s As Double = 0
                    For k As Integer = 0 To a.ColumnCount - 1
                        s += a(r, k) * b(k, c)
                    Next
                    p(r, c) = s
                Next
            Next
            Return p
        End Operator

        Public Shared Operator +(a As RectangularMatrix, b As RectangularMatrix) As RectangularMatrix
            Return Combine(a, b, 1)
        End Operator

        Public Shared Operator -(a As RectangularMatrix, b As RectangularMatrix) As RectangularMatrix
            Return Combine(a, b, -1)
        End Operator

        Private Shared Function Combine(a As RectangularMatrix, b As RectangularMatrix, sign As Integer) As RectangularMatrix
            If a.RowCount <> b.RowCount OrElse a.ColumnCount <> b.ColumnCount Then Throw New DimensionMismatchException()
            Dim s As RectangularMatrix = Create(a.RowCount, a.ColumnCount)
            For r As Integer = 0 To a.RowCount - 1
                For c As Integer = 0 To a.ColumnCount - 1
                    s(r, c) = a(r, c) + sign * b(r, c)
                Next
            Next
            Return s
        End Function

        Public Overrides Function ToString() As String
            Dim sb As New System.Text.StringBuilder()
            For r As Integer = 0 To RowCount - 1
                For c As Integer = 0 To ColumnCount - 1
                    If c > 0 Then sb.Append(" ")
                    sb.Append(values(r, c).ToString())
                Next
                sb.AppendLine()
            Next
            Return sb.ToString()
        End Function
    End Class

    Public Class SquareMatrix
        Inherits RectangularMatrix

        Public Sub New(dimension As Integer)
            MyBase.New(dimension, dimension)
        End Sub

        ' Gauss-Jordan elimination with partial pivoting; a singular matrix throws.
        Public Function Inverse() As SquareMatrix
            Dim n As Integer = RowCount
            Dim a As Double(,) = ToArray()
            Dim inv As New SquareMatrix(n)
            For i As Integer = 0 To n - 1
                inv(i, i) = 1
            Next
            For col As Integer = 0 To n - 1
                Dim pivot As Integer = col
                For r As Integer = col + 1 To n - 1
                    If Math.Abs(a(r, col)) > Math.Abs(a(pivot, col)) Then pivot = r
                Next
                If Math.Abs(a(pivot, col)) < 1.0E-300 OrElse Double.IsNaN(a(pivot, col)) Then
                    Throw New DivideByZeroException("The matrix is singular.")
                End If
                If pivot <> col Then
                    For c As Integer = 0 To n - 1
                        Dim t As Double = a(col, c) : a(col, c) = a(pivot, c) : a(pivot, c) = t
                        t = inv(col, c) : inv(col, c) = inv(pivot, c) : inv(pivot, c) = t
                    Next
                End If
                Dim d As Double = a(col, col)
                For c As Integer = 0 To n - 1
                    a(col, c) /= d
                    inv(col, c) /= d
                Next
                For r As Integer = 0 To n - 1
                    If r <> col AndAlso a(r, col) <> 0 Then
                        Dim f As Double = a(r, col)
                        For c As Integer = 0 To n - 1
                            a(r, c) -= f * a(col, c)
                            inv(r, c) -= f * inv(col, c)
                        Next
                    End If
                Next
            Next
            Return inv
        End Function
    End Class

    Public Class DimensionMismatchException
        Inherits InvalidOperationException
        Public Sub New()
            MyBase.New("The matrix dimensions do not match.")
        End Sub
    End Class

End Namespace
