Imports System.IO
Imports Xunit

Public Class IsolineDiagramTests

    <Fact>
    Public Sub UniformFittingGivesIsoluxFileWithContours()
        Dim C(24) As Double
        For i = 0 To 24
            C(i) = i * 15
        Next
        Dim G(36) As Double
        For j = 0 To 36
            G(j) = j * 5
        Next
        Dim table(24, 36) As Double
        For i = 0 To 24
            For j = 0 To 36
                table(i, j) = 1000
            Next
        Next
        Dim target As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & "_roadway_isolux.wmf")

        ' 1000 cd at MH 10 m gives 10 lx below the fitting, so the 1 and 5 lx levels are rings.
        Dim diagram As New libvisualization.IsolineDiagram With {
            .O_HorizontalAngles = C, .O_VerticalAngles = G, .O_IntDistr = table,
            .MH = 10, .unitOfMH = "m", .rangeOfMH = 5,
            .contourLines = {1, 5}, .contourLineColors = {Color.Blue, Color.Lime},
            .saveFilePath = target}
        diagram.getIsolineDiagram()

        Using img As Image = Image.FromFile(target), bmp As New Bitmap(img)
            ' Only the plot area counts, so the legend's colour samples are left out.
            Dim found As Boolean = False
            For x = 71 To 869
                For y = 51 To 849
                    If bmp.GetPixel(x, y).ToArgb() = Color.Blue.ToArgb() Then found = True
                Next
            Next
            Assert.True(found)
        End Using
        File.Delete(target)
    End Sub

End Class
