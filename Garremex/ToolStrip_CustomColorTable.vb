Imports libcore

''' <summary>
''' Supplies the colours a ToolStrip renderer uses for a selected button, so selection shows as a
''' flat fill without a border.
''' </summary>
Public Class ToolStrip_CustomColorTable
    Inherits ProfessionalColorTable

    Public Sub New()

    End Sub

    ' Border and background of selected item
    Public Overrides ReadOnly Property ButtonSelectedBorder() As Color
        Get
            ' Removes border
            Return Color.Transparent
        End Get
    End Property

    ' Gradient of selected item
    Public Overrides ReadOnly Property ButtonSelectedGradientBegin() As Color
        Get
            ' Removes gradient
            Return GlobalFunctions.ColorOperations.convertHexToRGB("#ccdde3")
        End Get
    End Property

    ''' <summary>
    ''' The end colour matches the begin colour, so the selected-button gradient renders as a single
    ''' flat fill.
    ''' </summary>
    Public Overrides ReadOnly Property ButtonSelectedGradientEnd() As Color
        Get
            ' Removes gradient
            Return GlobalFunctions.ColorOperations.convertHexToRGB("#ccdde3")
        End Get
    End Property

End Class
