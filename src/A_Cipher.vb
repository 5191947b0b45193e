Imports System.Security.Cryptography

''' <summary>
''' Text cipher of the program: TripleDES, key and IV from the SHA-256 hash of the key string, cipher
''' text as Base64. Used for the edition keys (RC1.Check_Key) and the .gpl Protection attribute.
''' </summary>
Public Module A_Cipher

    ''' <summary>The program's own secret strings, one per edition.</summary>
    Public Const EncryptionKey_Manufacturer As String = "LANREVIO Manufacturer Edition"
    Public Const EncryptionKey_Group As String = "LANREVIO Group Control Edition"

    ''' <summary>The keys typed in myDialog_Manufacturer_Edition; kept in the ini (A_File.vb).</summary>
    Public Key_from_MELRILIO_for_Manufacturer As String = ""
    Public Key_from_MELRILIO_for_Group As String = ""

    Private Function Get_Cipher(ByVal Key As String) As TripleDES
        Dim Hash As Byte() = SHA256.Create().ComputeHash(System.Text.Encoding.Unicode.GetBytes(Key))
        Dim Cipher As TripleDES = TripleDES.Create()
        Cipher.Key = Hash.Take(24).ToArray()
        Cipher.IV = Hash.Skip(24).ToArray()
        Return Cipher
    End Function

    Public Function Encrypt(ByVal PlainText As String, ByVal Key As String) As String
        Dim Bytes As Byte() = System.Text.Encoding.Unicode.GetBytes(PlainText)
        Return Convert.ToBase64String(Get_Cipher(Key).CreateEncryptor().TransformFinalBlock(Bytes, 0, Bytes.Length))
    End Function

    ''' <summary>
    ''' An empty, damaged or wrongly keyed text gives "", since the callers have no Try.
    ''' </summary>
    Public Function Decrypt(ByVal CipherText As String, ByVal Key As String) As String
        Try
            Dim Bytes As Byte() = Convert.FromBase64String(CipherText)
            Return System.Text.Encoding.Unicode.GetString(Get_Cipher(Key).CreateDecryptor().TransformFinalBlock(Bytes, 0, Bytes.Length))
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Module
