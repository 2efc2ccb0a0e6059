Imports Xunit

Public Class FilesTests
End Class
