''' <summary>
''' Adds no behaviour of its own; the designer half lays out the luminous shape name, its picture
''' and three caption/value label rows, which the main form fills for the loaded IES file.
''' </summary>
Public Class IES_Dimensions_CTRL

End Class
