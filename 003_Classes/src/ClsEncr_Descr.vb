Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Encrypts the values the program keeps for itself (passwords in its settings and tables, the
''' licence checksum and demo counter) and turns them back. The same text always gives the same
''' result, so stored checksums can be compared. Empty or unreadable input gives "".
''' </summary>
Public Class ClsEncr_Descr
    Private Shared ReadOnly Phrase As String = "Classes.ClsEncr_Descr"

    Private Shared Function CreateAes() As Aes
        Dim a As Aes = Aes.Create()
        Using sha As SHA256 = SHA256.Create(), md5 As MD5 = MD5.Create()
            a.Key = sha.ComputeHash(Encoding.UTF8.GetBytes(Phrase))
            a.IV = md5.ComputeHash(Encoding.UTF8.GetBytes(Phrase))
        End Using
        Return a
    End Function

    Public Shared Function Encrypt(ByVal Text As Object) As String
        Dim s As String = If(Text Is Nothing, "", Text.ToString)
        If s = "" Then Return ""
        Using a As Aes = CreateAes(), t As ICryptoTransform = a.CreateEncryptor()
            Dim b() As Byte = Encoding.UTF8.GetBytes(s)
            Return Convert.ToBase64String(t.TransformFinalBlock(b, 0, b.Length))
        End Using
    End Function

    Public Shared Function Decrypt(ByVal Text As Object) As String
        Dim s As String = If(Text Is Nothing, "", Text.ToString)
        If s = "" Then Return ""
        Try
            Using a As Aes = CreateAes(), t As ICryptoTransform = a.CreateDecryptor()
                Dim b() As Byte = Convert.FromBase64String(s)
                Return Encoding.UTF8.GetString(t.TransformFinalBlock(b, 0, b.Length))
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>The SQL login password kept in the program's settings; read back with Decrypt.</summary>
    Public Function EncryptPassword(ByVal Text As String) As String
        Return Encrypt(Text)
    End Function
End Class
