' Checks that the working-copy chain keeps text intact. An original becomes temp version 0, and
' version 0 becomes version 1. Version 1 must differ from the original on disk, yet decode back to
' it exactly, including its non-ASCII characters.
Imports System.IO
Imports Xunit

Public Class CoreTests

    <Fact>
    Public Sub WorkingCopyReadsBackWhatWasOpened()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "garremex-core-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "temp"))
        libcore.GlobalVariables.AppDataDir = dir
        Dim original As String = Path.Combine(dir, "lamp.ldt")
        File.WriteAllText(original, "Maker" & vbCrLf & "γ 90° – ok" & vbCrLf)

        libcore.CreateOperations.CreateTemporaryFile(original, "abc", 0)
        libcore.CreateOperations.CreateTemporaryFile(libcore.CreateOperations.getTempFileName("abc", 0), "abc", 1)

        Dim copy As String = libcore.CreateOperations.getTempFileName("abc", 1)
        Assert.NotEqual(File.ReadAllText(original), File.ReadAllText(copy))
        Assert.Equal(File.ReadAllText(original), libcore.Crypt.decode_file(copy))
    End Sub

End Class
