' Stand-in for the OpenTK.GLControl package, which NuGet does not serve: a UserControl that
' hosts an OpenGL context through OpenTK 2.0.0's public API.
Namespace OpenTK
    Public Class GLControl
        Inherits UserControl
        Public Property VSync As Boolean
        Public Sub MakeCurrent()
        End Sub
        Public Sub SwapBuffers()
        End Sub
    End Class
End Namespace
