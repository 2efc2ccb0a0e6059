Imports System.IO

''' <summary>
''' Creates the working copies AppDataDir\temp\&lt;name&gt;_V&lt;version&gt;.tmp in the form that
''' Crypt.decode_file reads.
''' </summary>
Public Class CreateOperations

    Public Shared Function getTempFileName(tempFileName As String, version As Integer) As String
        Return GlobalVariables.AppDataDir + "\temp\" + tempFileName + "_V" + version.ToString() + ".tmp"
    End Function

    ''' <summary>
    ''' Copies sourcePath into a new version. An opened photometric file is encoded; a working
    ''' copy (*.tmp) is already encoded and is copied as it is.
    ''' </summary>
    Public Shared Sub CreateTemporaryFile(sourcePath As String, tempFileName As String, version As Integer)
        Dim target As String = getTempFileName(tempFileName, version)
        If Path.GetExtension(sourcePath).ToLower() = ".tmp" Then
            File.Copy(sourcePath, target, True)
        Else
            Crypt.encode_file(sourcePath, target)
        End If
    End Sub

    Public Shared Sub CreateEmptyTemporaryFile(tempFileName As String, version As Integer)
        File.WriteAllText(getTempFileName(tempFileName, version), "")
    End Sub

End Class
