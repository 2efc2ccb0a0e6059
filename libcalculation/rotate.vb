''' <summary>
''' Rotates each point of XYZ about the Y axis into a new three-column table. Y is unchanged and the
''' source table is not modified.
''' </summary>
Public Class Rotate
    Implements IDisposable

#Region "Class properties"

    Private _XYZ As DataTable = New DataTable

    Private _rotateAngle As Double = 0

    Property XYZ As DataTable
        Get
            Return _XYZ
        End Get
        Set(value As DataTable)
            _XYZ = value
        End Set
    End Property

    Property rotateAngle As Double
        Get
            Return _rotateAngle
        End Get
        Set(value As Double)
            ' The setter stores the negated angle, and the getter returns that negated value.
            _rotateAngle = value * -1
        End Set
    End Property

#End Region

#Region "Class Methods"

    Function getRotatedXYZ()

        Dim m_xyz As New DataTable

        Dim mx As Double = 0

        Dim my As Double = 0

        Dim mz As Double = 0

        Dim RotateAngleRadian As Double = Me.rotateAngle * Math.PI / 180

        Dim x As Double = 0
        Dim y As Double = 0
        Dim z As Double = 0

        m_xyz.Columns.Add("X", GetType(Double))
        m_xyz.Columns.Add("Y", GetType(Double))
        m_xyz.Columns.Add("Z", GetType(Double))

        For i = 0 To Me.XYZ.Rows.Count - 1

            ' Columns are read by position, so the first three columns of XYZ must hold values
            ' convertible to Double.
            x = Me.XYZ.Rows.Item(i).Item(0)
            y = Me.XYZ.Rows.Item(i).Item(1)
            z = Me.XYZ.Rows.Item(i).Item(2)


            ' With the negation undone, x' = x cos a - z sin a and z' = x sin a + z cos a for the
            ' set angle a. Example: a = 90 turns (1, y, 0) into (0, y, 1), up to rounding.
            mx = x * Math.Cos(RotateAngleRadian) + z * Math.Sin(RotateAngleRadian)

            my = y

            mz = x * -1 * Math.Sin(RotateAngleRadian) + z * Math.Cos(RotateAngleRadian)

            m_xyz.Rows.Add(mx, my, mz)

        Next

        Return m_xyz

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
