Imports System.IO
Imports System.Text

''' <summary>
''' The encoding of the working copies in the temp folder and of the campaign reply: the text's
''' UTF-8 bytes written as Base64. decode_file and decode_ciphertext read back exactly what
''' encode_file and encode_text wrote.
''' </summary>
Public Class Crypt

    Public Shared Function encode_text(plainText As String) As String
        Return Convert.ToBase64String(Encoding.UTF8.GetBytes(plainText))
    End Function

    Public Shared Function decode_ciphertext(cipher As String) As String
        Return Encoding.UTF8.GetString(Convert.FromBase64String(cipher.Trim()))
    End Function

    ''' <summary>
    ''' Reads inputPath as it stands and writes its encoded form to outputPath; the two may be the
    ''' same file.
    ''' </summary>
    Public Shared Sub encode_file(inputPath As String, outputPath As String)
        Dim content As Byte() = File.ReadAllBytes(inputPath)
        File.WriteAllText(outputPath, Convert.ToBase64String(content), Encoding.ASCII)
    End Sub

    Public Shared Function decode_file(path As String) As String
        Dim content As Byte() = Convert.FromBase64String(File.ReadAllText(path, Encoding.ASCII))
        Return Encoding.UTF8.GetString(content)
    End Function

End Class
