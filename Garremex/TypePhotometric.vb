''' <summary>
''' Photometric type codes of GlobalVariables.TypeOfPhotometric, as the IES file stores them and
''' LDT files always set to 1. The tables label the planes and angles by it: 1 gives C and γ, 2
''' gives H and V, 3 gives X and Y.
''' </summary>
Public Enum TypePhotometric As Integer
    GONIOMETER = 1
    TYPE_B = 2
    TYPE_C = 3
End Enum
