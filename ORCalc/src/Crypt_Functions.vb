Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Keeps the proxy credentials from being stored as plain text in the user settings: AES with a
''' key fixed in the program and a new IV for each value, stored as Base64 of the IV followed by
''' the cipher text. Anyone holding the program can reverse it; it only keeps the text from being
''' read straight off the settings file.
''' </summary>
Module Crypt_Functions
    Private ReadOnly CryptKey As Byte() = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes("ORCalc proxy credentials"))

    ''' <summary>
    ''' An empty or missing string gives "".
    ''' </summary>
    Public Function EncryptString(ByVal s As String) As String
        If String.IsNullOrEmpty(s) Then Return ""
        Using alg As Aes = Aes.Create()
            alg.Key = CryptKey
            Using enc As ICryptoTransform = alg.CreateEncryptor()
                Dim plain As Byte() = Encoding.UTF8.GetBytes(s)
                Return Convert.ToBase64String(alg.IV.Concat(enc.TransformFinalBlock(plain, 0, plain.Length)).ToArray())
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Reverses EncryptString. "" or a value EncryptString did not write gives "".
    ''' </summary>
    Public Function DecryptString(ByVal s As String) As String
        If String.IsNullOrEmpty(s) Then Return ""
        Try
            Dim data As Byte() = Convert.FromBase64String(s)
            Using alg As Aes = Aes.Create()
                alg.Key = CryptKey
                alg.IV = data.Take(16).ToArray()
                Using dec As ICryptoTransform = alg.CreateDecryptor()
                    Return Encoding.UTF8.GetString(dec.TransformFinalBlock(data, 16, data.Length - 16))
                End Using
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Module
