Partial Public Class LampManager_FORM_LDT
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Property ABS_TOTALFLUX As Double
    Public Property Is_Photometry_Relative As Boolean
    Public Property LampInformations As String(,)
    Public Property ControlPanel_BackgroundColor_ClosePanel_Hover As Color
    Public Property ControlPanel_BackgroundColor_MinMaxNorm_Hover As Color
    Public Property ControlPanel_ClosePanel_Icon As String = ""
    Public Property ControlPanel_MinimizePanel_Icon As String = ""
    Public Property WindowForm_BorderColor As Color
    Public Property WindowForm_HeaderColor As Color
End Class
