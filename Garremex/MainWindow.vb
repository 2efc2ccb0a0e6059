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
    ''' Code 16 stands for the bottom-left corner.
    ''' </summary>
    Const HTBOTTOMLEFT = 16
    ''' <summary>
    ''' Code 2 stands for the title bar. Passed with WM_NCLBUTTONDOWN, it lets the window be
    ''' dragged.
    ''' </summary>
    Const HTCAPTION = 2

#End Region

End Class
