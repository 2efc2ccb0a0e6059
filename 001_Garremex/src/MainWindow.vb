Imports libmanager

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Variables - window sizing"
    ''' <summary>
    ''' The value is a width of 6 units for the border zone, and it is fixed at compile time.
    ''' </summary>
    Const BorderWidth As Integer = 6

    ''' <summary>
    ''' &amp;HA1 is the Win32 message for a left-button press in a window's non-client area. Sending
    ''' it with one of the hit-test codes below as wParam makes Windows behave as if that part of
    ''' the frame was pressed. HTCAPTION starts a move, and the edge and corner codes start a resize
    ''' from that side.
    ''' </summary>
    Const WM_NCLBUTTONDOWN = &HA1
    ''' <summary>
    ''' Code 16 stands for the bottom-left corner.
    ''' </summary>
    Const HTBOTTOMLEFT = 16
    ''' <summary>
    ''' Code 2 stands for the title bar. Passed with WM_NCLBUTTONDOWN, it lets the window be
    ''' dragged.
    ''' </summary>
    Const HTCAPTION = 2

    ''' <summary>
    ''' ReleaseCapture frees the mouse capture held by a window of the calling thread. It has to run
    ''' before WM_NCLBUTTONDOWN is sent, so that Windows' own move or size loop can take over the
    ''' mouse.
    ''' </summary>
    Declare Function ReleaseCapture Lib "user32.dll" () As Boolean
    ''' <summary>
    ''' SendMessage is synchronous and returns only after the target window has processed the
    ''' message. For a move or size request, that means it returns after the user lets go of the
    ''' button.
    ''' </summary>
    Declare Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Integer
#End Region

End Class
