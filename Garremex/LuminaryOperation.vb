''' <summary>
''' Names for the luminaire classifications that the main form compares with the shared integer
''' codes of libcore.GlobalVariables.
''' </summary>
Public NotInheritable Class LuminaryOperation

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Vertical (gamma) range of the original file, as the codes of GlobalVariables.Original_VType:
    ''' 0 = V0–90 (light below the horizontal only), 1 = V0–180, 2 = V90–180 (light above it only).
    ''' The zonal lumens tables drop the rows of the half that the symmetrization filled with zeros:
    ''' those above 90° for FOURQUATRANTS and those below 90° for UPPER_QUATRANTS. LOWER_QUATRANTS
    ''' is not produced by the file readers.
    ''' </summary>
    Public Enum LuminaryTypesAroundAxis As Integer
        FOURQUATRANTS = 0
        TWOQUANTRANTS = 1
        UPPER_QUATRANTS = 2
        LOWER_QUATRANTS = 3
    End Enum

End Class
