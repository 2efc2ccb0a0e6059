''' <summary>
''' Adds no behaviour of its own; the designer half lays out caption labels beside value labels
''' preset to "mm".
''' </summary>
Public Class LDT_Dimensions_CTRL

End Class
