''' <summary>
''' Rotates each point of XYZ about the Z axis into a new three-column table. Z is unchanged and the
''' source table is not modified.
''' </summary>
Public Class Tilt
    Implements IDisposable

#Region "Class properties"

    Private _XYZ As DataTable = New DataTable

    Private _tiltAngle As Double = 0

    Property XYZ As DataTable
        Get
            Return _XYZ
        End Get
        Set(value As DataTable)
            _XYZ = value
        End Set
    End Property

    Property tiltAngle As Double
        Get
            Return _tiltAngle
        End Get
        Set(value As Double)
            ' The setter stores the negated angle, and the getter returns that negated value.
            _tiltAngle = value * -1
        End Set
    End Property

#End Region

#Region "Class Methods"

    Function getTiltedXYZ()

        Dim m_xyz As New DataTable

        Dim mx As Double = 0

        Dim my As Double = 0

        Dim mz As Double = 0

        Dim tiltAngleRadian As Double = Me.tiltAngle * Math.PI / 180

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


            ' Here -y * -1 reduces to +y, so for the set angle a, x' = x cos a - y sin a and y' =
            ' x sin a + y cos a. Example: a = 90 turns (1, 0, z) into (0, 1, z), up to rounding.
            mx = x * Math.Cos(tiltAngleRadian) - y * -1 * Math.Sin(tiltAngleRadian)

            my = x * -1 * Math.Sin(tiltAngleRadian) + y * Math.Cos(tiltAngleRadian)

            mz = z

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
