Imports System.Security.Cryptography
Imports System.Text

'Encrypts the stored password: Rijndael (AES) with a key hashed from the pass phrase,
'the 16 bytes of initVector as IV, and the cipher text as Base64 for the settings store.
Public Class RijndaelEnhanced

    Private keyBytes As Byte()
    Private initVectorBytes As Byte()

    Public Sub New(ByVal passPhrase As String, ByVal initVector As String)
        keyBytes = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes(passPhrase))
        initVectorBytes = Encoding.ASCII.GetBytes(initVector)
    End Sub

    Public Function Encrypt(ByVal plainText As String) As String
        Dim data As Byte() = Encoding.UTF8.GetBytes(plainText)
        Using rijndael As New RijndaelManaged()
            Return Convert.ToBase64String(rijndael.CreateEncryptor(keyBytes, initVectorBytes).TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function

    Public Function Decrypt(ByVal cipherText As String) As String
        Dim data As Byte() = Convert.FromBase64String(cipherText)
        Using rijndael As New RijndaelManaged()
            Return Encoding.UTF8.GetString(rijndael.CreateDecryptor(keyBytes, initVectorBytes).TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function
End Class
