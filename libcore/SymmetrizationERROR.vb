''' <summary>
''' Form with no members of its own; InitializeComponent lays out its error grid.
''' </summary>
Public Class SymmetrizationERROR

End Class
