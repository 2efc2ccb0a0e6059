Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Builds this installation's product ID from the machine and shows it in the grouped form that the
''' first-start screen, the license message box and the license page display. The raw ID is 20
''' upper-case hexadecimal characters; the visual form splits it into groups of five joined by '-',
''' as the "AAAAA-AAAAA-AAAAA-AAAAA" placeholder of FirstStartScreen.lblProductID shows.
''' </summary>
Public NotInheritable Class ProductID

    ''' <summary>
    ''' Number of characters of the raw ID and of one group in its visual form.
    ''' </summary>
    Private Const IDLength As Integer = 20
    Private Const GroupLength As Integer = 5

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Hashes the machine name, user name, operating system and processor description with SHA-256
    ''' and keeps the first 20 hexadecimal characters. None of these change between starts, so the
    ''' same machine and user always get the same ID.
    ''' </summary>
    Public Shared Function Value() As String
        Dim source As String = Environment.MachineName & "|" &
                               Environment.UserName & "|" &
                               Environment.OSVersion.VersionString & "|" &
                               Environment.ProcessorCount.ToString & "|" &
                               Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER")

        Dim hash() As Byte
        Using sha As SHA256 = SHA256.Create()
            hash = sha.ComputeHash(Encoding.UTF8.GetBytes(source))
        End Using

        Dim sb As New StringBuilder
        For Each b As Byte In hash
            sb.Append(b.ToString("X2"))
        Next

        Return sb.ToString.Substring(0, IDLength)
    End Function

    ''' <summary>
    ''' Splits the ID into groups of five characters joined by '-', e.g. "0123456789ABCDEF0123"
    ''' becomes "01234-56789-ABCDE-F0123". A last group shorter than five is kept as it is, and
    ''' Nothing or an empty ID gives an empty string.
    ''' </summary>
    Public Shared Function getProductIDinVisualForm(ByVal id As String) As String
        If String.IsNullOrEmpty(id) Then Return ""

        Dim groups As New List(Of String)
        For i As Integer = 0 To id.Length - 1 Step GroupLength
            groups.Add(id.Substring(i, Math.Min(GroupLength, id.Length - i)))
        Next

        Return String.Join("-", groups)
    End Function

End Class
