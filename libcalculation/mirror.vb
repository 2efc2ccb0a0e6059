''' <summary>
''' Every function reads the Shared O_IntDistr, which is common to all callers, so set it
''' immediately before each call. Each returns a new table of the same shape as Object and leaves
''' O_IntDistr unchanged.
''' </summary>
Public Class Mirror

    Public Shared Property O_IntDistr As Double(,) = New Double(,) {}       'Original intensity distribution data, independent variables: H_angle, V_angle, dependent variable: intensity of light[candela]

    'Only accepted angle range: 0 - 180
    Public Shared Function down_to_upper()

        Dim ub0 As Integer = O_IntDistr.GetUpperBound(0)

        Dim ub1 As Integer = O_IntDistr.GetUpperBound(1)

        Dim M_IntDistr(ub0, ub1) As Double

        For i = 0 To ub0

            ' The midpoint uses CInt, which rounds half to even (2.5 to 2, 3.5 to 4). Example with
            ' ub1 = 4: columns 0 to 2 are kept, and columns 4 and 3 receive copies of columns 0
            ' and 1.
            For j = 0 To CInt(ub1 / 2)

                M_IntDistr(i, j) = O_IntDistr(i, j)

                M_IntDistr(i, ub1 - j) = O_IntDistr(i, j)
            Next
        Next

        Return M_IntDistr

    End Function

    Public Shared Function upper_to_down()

        Dim ub0 As Integer = O_IntDistr.GetUpperBound(0)

        Dim ub1 As Integer = O_IntDistr.GetUpperBound(1)

        Dim M_IntDistr(ub0, ub1) As Double

        For i = 0 To ub0

            ' This is the same reflection in the other direction: columns from the midpoint to ub1
            ' are kept and copied onto ub1 - j.
            For j = CInt(ub1 / 2) To ub1

                M_IntDistr(i, j) = O_IntDistr(i, j)

                M_IntDistr(i, ub1 - j) = O_IntDistr(i, j)
            Next
        Next

        Return M_IntDistr

    End Function


    Public Shared Function C0_180_into_C180_360()

        'In this calculation, it is always assumed that azimuth angles are start at 0

        Dim ub0 As Integer = O_IntDistr.GetUpperBound(0)

        Dim ub1 As Integer = O_IntDistr.GetUpperBound(1)

        Dim M_IntDistr(ub0, ub1) As Double

        ' Rows are reflected about the middle row. Example with ub0 = 24: rows 0 to 12 are kept,
        ' row 24 gets row 0, and row 13 gets row 11.
        For i = 0 To CInt(ub0 / 2)

            For j = 0 To ub1

                M_IntDistr(i, j) = O_IntDistr(i, j)

                M_IntDistr(ub0 - i, j) = O_IntDistr(i, j)
            Next
        Next

        Return M_IntDistr

    End Function

    Public Shared Function C180_360_into_C0_180()

        'In this calculation, it is always assumed that azimuth angles are start at 0

        Dim ub0 As Integer = O_IntDistr.GetUpperBound(0)

        Dim ub1 As Integer = O_IntDistr.GetUpperBound(1)

        Dim M_IntDistr(ub0, ub1) As Double

        For i = CInt(ub0 / 2) To ub0

            For j = 0 To ub1

                M_IntDistr(i, j) = O_IntDistr(i, j)

                M_IntDistr(ub0 - i, j) = O_IntDistr(i, j)
            Next
        Next

        Return M_IntDistr

    End Function

    Public Shared Function C90_270_into_C270_90()

        'In this calculation, it is always assumed that azimuth angles are start at 0

        Dim ub0 As Integer = O_IntDistr.GetUpperBound(0)

        Dim ub1 As Integer = O_IntDistr.GetUpperBound(1)

        'Get initial 1/4 & end 3/4 indexes

        Dim idx1byfour As Integer = CInt(0.25 * ub0)

        Dim idx3byfour As Integer = CInt(0.75 * ub0)

        Dim M_IntDistr(ub0, ub1) As Double

        ' Example with ub0 = 24: rows 6 to 18 are kept. Rows 7 to 11 go to rows 5 down to 1, row
        ' 12 goes to both row 0 and row 24, and rows 13 to 17 go to rows 23 down to 19.
        For i = idx1byfour To idx3byfour

            For j = 0 To ub1

                M_IntDistr(i, j) = O_IntDistr(i, j)

                Select Case i

                    Case Is < CInt(ub0 / 2)

                        M_IntDistr(CInt(ub0 / 2 - i), j) = O_IntDistr(i, j)

                    Case Is = CInt(ub0 / 2)

                        M_IntDistr(0, j) = O_IntDistr(i, j)
                        M_IntDistr(ub0, j) = O_IntDistr(i, j)

                    Case Is > CInt(ub0 / 2)

                        M_IntDistr(CInt(1.5 * ub0 - i), j) = O_IntDistr(i, j)

                End Select

            Next
        Next

        Return M_IntDistr

    End Function

    Public Shared Function C270_90_into_C90_270()

        'In this calculation, it is always assumed that azimuth angles are start at 0

        Dim ub0 As Integer = O_IntDistr.GetUpperBound(0)

        Dim ub1 As Integer = O_IntDistr.GetUpperBound(1)

        Dim M_IntDistr(ub0, ub1) As Double

        ' Example with ub0 = 24: rows 0 to 6 are copied to rows 12 down to 6, and rows 18 to 24 to
        ' rows 18 down to 12. Row 12 is written by both loops and ends with row 24's values.
        For i = 0 To CInt(0.25 * ub0)

            For j = 0 To ub1

                M_IntDistr(i, j) = O_IntDistr(i, j)

                M_IntDistr(CInt(ub0 / 2 - i), j) = O_IntDistr(i, j)

            Next
        Next

        For i = CInt(0.75 * ub0) To ub0

            For j = 0 To ub1

                M_IntDistr(i, j) = O_IntDistr(i, j)

                M_IntDistr(CInt(1.5 * ub0 - i), j) = O_IntDistr(i, j)

            Next
        Next

        Return M_IntDistr

    End Function


End Class
