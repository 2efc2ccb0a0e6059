Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypts and decrypts strings with TripleDES. The key and the initialization vector are taken
''' from SHA-1 hashes (of the given key and of an empty string), cut or zero-padded to the sizes the
''' algorithm needs, so the same key string always gives the same cipher. Text is handled as UTF-16
''' and the cipher text as Base64.
''' </summary>
Public NotInheritable Class Simple3Des
    Private ReadOnly TripleDes As New TripleDESCryptoServiceProvider

    ''' <summary>
    ''' Hashes key with SHA-1 and truncates or zero-pads the 20-byte hash to length bytes.
    ''' </summary>
    Private Function TruncateHash(ByVal key As String, ByVal length As Integer) As Byte()
        Dim hash() As Byte
        Using sha1 As New SHA1CryptoServiceProvider
            hash = sha1.ComputeHash(Encoding.Unicode.GetBytes(key))
        End Using
        ReDim Preserve hash(length - 1)
        Return hash
    End Function

    Public Sub New(ByVal key As String)
        TripleDes.Key = TruncateHash(key, TripleDes.KeySize \ 8)
        TripleDes.IV = TruncateHash("", TripleDes.BlockSize \ 8)
    End Sub

    ''' <summary>
    ''' Returns the Base64 text of the encrypted UTF-16 bytes of plaintext.
    ''' </summary>
    Public Function EncryptData(ByVal plaintext As String) As String
        Dim plaintextBytes() As Byte = Encoding.Unicode.GetBytes(plaintext)
        Using ms As New IO.MemoryStream
            Using encStream As New CryptoStream(ms, TripleDes.CreateEncryptor(), CryptoStreamMode.Write)
                encStream.Write(plaintextBytes, 0, plaintextBytes.Length)
                encStream.FlushFinalBlock()
                Return Convert.ToBase64String(ms.ToArray)
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Reverses EncryptData. Text that is not Base64 or was encrypted with another key throws
    ''' (FormatException or CryptographicException).
    ''' </summary>
    Public Function DecryptData(ByVal encryptedtext As String) As String
        Dim encryptedBytes() As Byte = Convert.FromBase64String(encryptedtext)
        Using ms As New IO.MemoryStream
            Using decStream As New CryptoStream(ms, TripleDes.CreateDecryptor(), CryptoStreamMode.Write)
                decStream.Write(encryptedBytes, 0, encryptedBytes.Length)
                decStream.FlushFinalBlock()
                Return Encoding.Unicode.GetString(ms.ToArray)
            End Using
        End Using
    End Function
End Class
