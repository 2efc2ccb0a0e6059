''' <summary>
''' Merges a downlight and an uplight table on the same angle grid into T_IntDistr. The caller sets
''' the six O_ properties and calls getMergedIntDistr; on False, errorMessageIndex tells which step
''' stopped it.
''' </summary>
Public Class Merge
    Implements IDisposable

#Region "Class properties"
    Private _O_DownlightHorizontalAngles() As Double = {}      'Independent variable I
    Private _O_DownlightVerticalAngles() As Double = {}        'Independent variable II

    Private _O_DownlightIntDistr(,) As Double = New Double(,) {}       'Dependent variable

    Private _O_UplightHorizontalAngles() As Double = {}      'Independent variable I
    Private _O_UplightVerticalAngles() As Double = {}        'Independent variable II

    Private _O_UplightIntDistr(,) As Double = New Double(,) {}       'Dependent variable

    Private _T_HorizontalAngles() As Double = {}      'Independent variable I
    Private _T_VerticalAngles() As Double = {}        'Independent variable II

    Private _T_IntDistr(,) As Double = New Double(,) {}       'Dependent variable



    Private _CorrectionFactorBaseLine As Integer = 0                    '0 = min, 1 = max, 2 = average
    Private _DownlightCorrectionFactor As Double = 1.0
    Private _UplightCorrectionFactor As Double = 1.0

    ''' <summary>
    ''' A value of -1 means no step has failed. The field is written only on failure and never
    ''' reset, so a code from an earlier call remains until a later failure replaces it.
    ''' </summary>
    Private _errorMessageIndex As Integer = -1

    Property O_DownlightHorizontalAngles As Double()
        Get
            Return _O_DownlightHorizontalAngles
        End Get
        Set(value As Double())
            _O_DownlightHorizontalAngles = value
        End Set
    End Property

    Property O_DownlightVerticalAngles As Double()
        Get
            Return _O_DownlightVerticalAngles
        End Get
        Set(value As Double())
            _O_DownlightVerticalAngles = value
        End Set
    End Property

    Property O_DownlightIntDistr As Double(,)
        Get
            Return _O_DownlightIntDistr
        End Get
        Set(value As Double(,))
            _O_DownlightIntDistr = value
        End Set
    End Property

    Property O_UplightHorizontalAngles As Double()
        Get
            Return _O_UplightHorizontalAngles
        End Get
        Set(value As Double())
            _O_UplightHorizontalAngles = value
        End Set
    End Property

    Property O_UplightVerticalAngles As Double()
        Get
            Return _O_UplightVerticalAngles
        End Get
        Set(value As Double())
            _O_UplightVerticalAngles = value
        End Set
    End Property

    Property O_UplightIntDistr As Double(,)
        Get
            Return _O_UplightIntDistr
        End Get
        Set(value As Double(,))
            _O_UplightIntDistr = value
        End Set
    End Property

    Property T_HorizontalAngles As Double()
        Get
            Return _T_HorizontalAngles
        End Get
        Set(value As Double())
            _T_HorizontalAngles = value
        End Set
    End Property

    Property T_VerticalAngles As Double()
        Get
            Return _T_VerticalAngles
        End Get
        Set(value As Double())
            _T_VerticalAngles = value
        End Set
    End Property

    Property T_IntDistr As Double(,)
        Get
            Return _T_IntDistr
        End Get
        Set(value As Double(,))
            _T_IntDistr = value
        End Set
    End Property

    Private Property CorrectionFactorBaseLine As Integer
        Get
            Return _CorrectionFactorBaseLine
        End Get
        Set(value As Integer)
            _CorrectionFactorBaseLine = value
        End Set
    End Property

    Private Property DownlightCorrectionFactor As Double
        Get
            Return _DownlightCorrectionFactor
        End Get
        Set(value As Double)
            _DownlightCorrectionFactor = value
        End Set
    End Property

    Private Property UplightCorrectionFactor As Double
        Get
            Return _UplightCorrectionFactor
        End Get
        Set(value As Double)
            _UplightCorrectionFactor = value
        End Set
    End Property

    Property errorMessageIndex As Integer
        Get
            Return _errorMessageIndex
        End Get
        Set(value As Integer)
            _errorMessageIndex = value
        End Set
    End Property


#End Region

#Region "Class Methods"

    ''' <summary>
    ''' Runs the steps in a fixed order, and each one sets its own code before returning False: 1
    ''' horizontal, 2 vertical, 3 or 4 correction factors, 6 and 7 transformed angles, 5 merge. The
    ''' first failure ends the chain, so later steps only see angle sets that passed the checks. The
    ''' result is a Boolean returned as Object.
    ''' </summary>
    Function getMergedIntDistr()

        If Not checkHorizontalAngles() Then Return False
        If Not checkVerticalAngles() Then Return False
        If Not setCorrectionFactors() Then Return False
        If Not setTransformedHorizontalAngles() Then Return False
        If Not setTransformedVerticalAngles() Then Return False
        If Not mergeIntDistr() Then Return False

        Return True

    End Function

    Private Function checkHorizontalAngles()
        ' The comparison sorts both arrays in place, so afterwards O_DownlightHorizontalAngles and
        ' O_UplightHorizontalAngles are left in ascending order.
        If isArraysContainSameElements(Me.O_DownlightHorizontalAngles, O_UplightHorizontalAngles) Then
            Return True
        Else
            Me.errorMessageIndex = 1
            Return False
        End If
    End Function

    Private Function checkVerticalAngles()
        If isArraysContainSameElements(Me.O_DownlightVerticalAngles, O_UplightVerticalAngles) Then
            Return True
        Else
            Me.errorMessageIndex = 2
            Return False
        End If
    End Function


    Private Function setCorrectionFactors()
        ' AndAlso skips the uplight factor when the downlight one fails, so errorMessageIndex then
        ' reads 3, not 4.
        Return setDownlightIntDistrCorrectionFactor() AndAlso setUplightIntDistrCorrectionFactor()
    End Function


    Private Function setTransformedHorizontalAngles()
        Try
            ' This shares the downlight array reference rather than copying it, so the merged
            ' angles are those already sorted by checkHorizontalAngles.
            Me.T_HorizontalAngles = Me.O_DownlightHorizontalAngles
        Catch ex As Exception
            Me.errorMessageIndex = 6
            Return False
        End Try
        Return True
    End Function

    Private Function setTransformedVerticalAngles()
        Try
            Me.T_VerticalAngles = Me.O_DownlightVerticalAngles
        Catch ex As Exception
            Me.errorMessageIndex = 7
            Return False
        End Try
        Return True
    End Function


    Private Function mergeIntDistr()

        Dim m_IntDistr(,) As Double = New Double(,) {}

        Try
            ' The table is sized from the downlight grid. Both source tables are read at the same
            ' (i, j), so each needs at least that many rows and columns; an out-of-range read is
            ' caught and reported as code 5.
            ReDim m_IntDistr(Me.T_HorizontalAngles.Length - 1, Me.T_VerticalAngles.Length - 1)

            For i = 0 To Me.T_HorizontalAngles.Length - 1
                For j = 0 To Me.T_VerticalAngles.Length - 1
                    ' Columns at vertical angles up to and including 90 take scaled downlight
                    ' values, and those above 90 take scaled uplight values. Example: with angles
                    ' {0, 90, 180}, columns 0 and 1 come from the downlight table and column 2
                    ' from the uplight table.
                    If Me.T_VerticalAngles(j) <= 90 Then m_IntDistr(i, j) = Me.O_DownlightIntDistr(i, j) * Me.DownlightCorrectionFactor
                    If Me.T_VerticalAngles(j) > 90 Then m_IntDistr(i, j) = Me.O_UplightIntDistr(i, j) * Me.UplightCorrectionFactor
                Next
            Next

            Me.T_IntDistr = m_IntDistr

        Catch ex As Exception
            Me.errorMessageIndex = 5
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns True only when both arrays hold the same values with the same counts after sorting,
    ''' compared by exact floating-point equality, so {0, 0, 90} and {0, 90, 90} differ. A Nothing
    ''' argument throws at .Length, outside any Try here.
    ''' </summary>
    Private Function isArraysContainSameElements(arr1 As Double(), arr2 As Double()) As Object

        Dim ub1 As Integer = arr1.Length - 1

        Dim ub2 As Integer = arr2.Length - 1

        ' Sorting happens before the length check, so the caller's arrays are reordered even when
        ' the result is False.
        Array.Sort(arr1)

        Array.Sort(arr2)

        If ub1 <> ub2 Then Return False


        For i = 0 To arr1.Length - 1

            If arr1(i) <> arr2(i) Then Return False

        Next

        Return True

    End Function

    Private Function setDownlightIntDistrCorrectionFactor()

        ' Note, 3rd, 4th are cases where two intensity distribution do not match with the number of V and H angles
        ' 1st and 2nd are cases where thet match with the V and H angles
        'here, we err it

        Me.errorMessageIndex = 3

        Return False

    End Function

    Private Function setUplightIntDistrCorrectionFactor()

        ' Note, 3rd, 4th are cases where two intensity distribution do not match with the number of V and H angles
        ' 1st and 2nd are cases where thet match with the V and H angles
        'here, we err it

        Me.errorMessageIndex = 4

        Return False

    End Function


#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Nothing held here needs release: Dispose only marks the object disposed, and repeat
        ' calls do nothing.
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
