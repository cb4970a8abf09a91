Imports System.Text
Imports System.Security.Cryptography

''' <summary>
''' DES encryption of a string under a key string, as Base64. The key and the IV are the key
''' string's UTF-8 bytes folded into eight bytes, so the same key string always gives the same
''' cipher.
''' </summary>
Friend Class EncryptUtil

    Friend Shared Function EncryptString(ByVal str As String, ByVal key As String) As String
        Using des As New DESCryptoServiceProvider()
            Dim bytesIn As Byte() = Encoding.UTF8.GetBytes(str)
            Dim bytesKey As Byte() = FoldKey(key)
            Using transform As ICryptoTransform = des.CreateEncryptor(bytesKey, bytesKey)
                Return Convert.ToBase64String(transform.TransformFinalBlock(bytesIn, 0, bytesIn.Length))
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns an empty string for a text that is not Base64 or was not encrypted under this key.
    ''' </summary>
    Friend Shared Function DecryptString(ByVal str As String, ByVal key As String) As String
        Try
            Using des As New DESCryptoServiceProvider()
                Dim bytesIn As Byte() = Convert.FromBase64String(str)
                Dim bytesKey As Byte() = FoldKey(key)
                Using transform As ICryptoTransform = des.CreateDecryptor(bytesKey, bytesKey)
                    Return Encoding.UTF8.GetString(transform.TransformFinalBlock(bytesIn, 0, bytesIn.Length))
                End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Private Shared Function FoldKey(ByVal key As String) As Byte()
        Dim bytesKey As Byte() = Encoding.UTF8.GetBytes(key)
        Dim result(7) As Byte
        For i As Integer = 0 To bytesKey.Length - 1
            result(i Mod 8) = result(i Mod 8) Xor bytesKey(i)
        Next
        Return result
    End Function

End Class
