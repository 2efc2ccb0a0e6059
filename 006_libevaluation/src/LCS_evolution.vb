Public Class LCS_evolution
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNormPanel_Hover As Color
    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color
End Class
