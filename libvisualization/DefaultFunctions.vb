Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' Groups small drawing and screen helpers. Draws turns a circle's centre and radius into the
''' bounding rectangle that GDI+ ellipse calls take. Helpers compares the desktop resolution
''' reported by GetDeviceCaps with the primary screen bounds to get display scale factors.
''' </summary>
Friend Class DefaultFunctions

    Public Class Calculations

    End Class

    Public Class Draws

        ''' <summary>
        ''' The rectangle reaches radius past center on every side, so center (10, 10) with radius 5
        ''' gives Rectangle(5, 5, 10, 10).
        ''' </summary>
        Public Shared Function DrawCircle(ByRef center As Point, radius As Integer)
            Dim rect = New Rectangle(center.X - radius, center.Y - radius, radius * 2, radius * 2)
            Return rect
        End Function


    End Class

    Public Class Helpers

        ''' <summary>
        ''' libgdiplus (Mono) records nothing into a metafile stream and leaves the file empty. Then
        ''' draw runs again on bitmap, which is written as PNG into the stream; Image.FromFile tells
        ''' the format from the content. A stream that holds the metafile is left as it is.
        ''' </summary>
        Public Shared Sub savePngWhereMetafileIsEmpty(stream As IO.Stream, bitmap As Bitmap, draw As Action(Of Graphics))
            If stream.Length > 0 Then Return
            Using g As Graphics = Graphics.FromImage(bitmap)
                draw(g)
            End Using
            bitmap.Save(stream, Imaging.ImageFormat.Png)
        End Sub

        ''' <summary>
        ''' Reads a capability of a device context; the two constants below are the index values
        ''' passed to it.
        ''' </summary>
        Private Declare Function GetDeviceCaps Lib "gdi32.dll" (ByVal hdc As IntPtr, ByVal nIndex As Integer) As Integer
        Private Const DESKTOPVERTRES = 117
        Private Const DESKTOPHORZRES = 118

        ''' <summary>
        ''' Determine current screen scale factors
        ''' </summary>
        Public Shared Function getScaleX() As Single
            ' Mono has no gdi32 GetDeviceCaps; there the display is not scaled.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then Return 1
            Dim g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            Dim desktop As IntPtr = g.GetHdc
            Dim physicalScreenSize As New Size(GetDeviceCaps(desktop, DESKTOPHORZRES), GetDeviceCaps(desktop, DESKTOPVERTRES))
            g.ReleaseHdc(desktop)
            g.Dispose()
            ' Ratio of the DESKTOPHORZRES width to the width Screen reports, rounded to two
            ' decimals: 1920 over 1536 gives 1.25.
            Dim ScaleX As Single = Math.Round(physicalScreenSize.Width / Screen.PrimaryScreen.Bounds.Width, 2)
            Return ScaleX
        End Function

        Public Shared Function getScaleY() As Single
            ' Mono has no gdi32 GetDeviceCaps; there the display is not scaled.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then Return 1
            Dim g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            Dim desktop As IntPtr = g.GetHdc
            Dim physicalScreenSize As New Size(GetDeviceCaps(desktop, DESKTOPHORZRES), GetDeviceCaps(desktop, DESKTOPVERTRES))
            g.ReleaseHdc(desktop)
            g.Dispose()
            ' Same ratio using the heights instead, e.g. 1080 over 864 gives 1.25.
            Dim ScaleY As Single = Math.Round(physicalScreenSize.Height / Screen.PrimaryScreen.Bounds.Height, 2)
            Return ScaleY
        End Function

    End Class

End Class
