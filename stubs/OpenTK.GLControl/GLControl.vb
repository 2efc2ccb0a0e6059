' Stand-in for the OpenTK.GLControl package, which NuGet does not serve: a UserControl that
' hosts an OpenGL context through OpenTK 2.0.0's public API.
Imports System.Reflection
Imports OpenTK.Graphics
Imports OpenTK.Platform

Namespace OpenTK
    ''' <summary>
    ''' A UserControl that creates an OpenGL context on its own window when its handle is created,
    ''' leaves it current on the creating thread and disposes it when the handle is destroyed.
    ''' Load and Paint are raised as by any UserControl; the Paint handler draws with GL and ends
    ''' with SwapBuffers.
    ''' </summary>
    Public Class GLControl
        Inherits UserControl

#Region "Fields"
        ''' <summary>The context on this control's window; Nothing while there is no handle.</summary>
        Private _context As GraphicsContext
        ''' <summary>Window description given to OpenTK for this control's handle.</summary>
        Private _windowInfo As IWindowInfo
        ''' <summary>Requested vertical sync, kept until the context exists.</summary>
        Private _vsync As Boolean
#End Region

        ''' <summary>
        ''' GL draws the whole client area, so Windows Forms must not paint the background over it.
        ''' </summary>
        Public Sub New()
            SetStyle(ControlStyles.Opaque Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
            DoubleBuffered = False
        End Sub

#Region "Properties"
        ''' <summary>The OpenGL context of this control, or Nothing before the handle exists.</summary>
        Public ReadOnly Property Context As IGraphicsContext
            Get
                Return _context
            End Get
        End Property

        ''' <summary>Whether SwapBuffers waits for the vertical retrace (swap interval 1) or not (0).</summary>
        Public Property VSync As Boolean
            Get
                Return _vsync
            End Get
            Set(value As Boolean)
                _vsync = value
                If _context IsNot Nothing Then
                    _context.MakeCurrent(_windowInfo)
                    _context.SwapInterval = If(value, 1, 0)
                End If
            End Set
        End Property
#End Region

#Region "Methods"
        ''' <summary>Makes the context current on the calling thread.</summary>
        Public Sub MakeCurrent()
            _context.MakeCurrent(_windowInfo)
        End Sub

        ''' <summary>Shows the back buffer drawn since the last swap.</summary>
        Public Sub SwapBuffers()
            _context.SwapBuffers()
        End Sub

        ''' <summary>
        ''' Creates the context on the new window: OpenTK is initialised with its native backend,
        ''' the window is described with the X11 display, screen and root window of Mono's
        ''' Windows Forms driver (or with the HWND on Windows), and the GL entry points are loaded.
        ''' </summary>
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            Toolkit.Init(New ToolkitOptions With {.Backend = PlatformBackend.PreferNative})
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                _windowInfo = Utilities.CreateWindowsWindowInfo(Handle)
            Else
                Dim xplatui As Type = Type.GetType("System.Windows.Forms.XplatUIX11, System.Windows.Forms")
                Dim flags As BindingFlags = BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public
                Dim display As IntPtr = CType(xplatui.GetField("DisplayHandle", flags).GetValue(Nothing), IntPtr)
                Dim screen As Integer = CInt(xplatui.GetField("ScreenNo", flags).GetValue(Nothing))
                Dim rootWindow As IntPtr = CType(xplatui.GetField("RootWindow", flags).GetValue(Nothing), IntPtr)
                _windowInfo = Utilities.CreateX11WindowInfo(display, screen, Handle, rootWindow, IntPtr.Zero)
            End If
            _context = New GraphicsContext(GraphicsMode.Default, _windowInfo)
            _context.MakeCurrent(_windowInfo)
            _context.LoadAll()
            _context.SwapInterval = If(_vsync, 1, 0)
            MyBase.OnHandleCreated(e)
        End Sub

        ''' <summary>Disposes the context before its window goes away.</summary>
        Protected Overrides Sub OnHandleDestroyed(e As EventArgs)
            If _context IsNot Nothing Then
                _context.Dispose()
                _context = Nothing
            End If
            If _windowInfo IsNot Nothing Then
                _windowInfo.Dispose()
                _windowInfo = Nothing
            End If
            MyBase.OnHandleDestroyed(e)
        End Sub
#End Region
    End Class
End Namespace
