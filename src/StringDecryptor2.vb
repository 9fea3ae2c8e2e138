Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Decodes Base64 text, decrypts it with AES-256 under a key and IV that CrearRijndael derives from
''' Clave, and reads the resulting bytes as code page 936 text. The derivation matches
''' StringEncryptor's, so it reverses that class's Encrypt output for the same Clave.
''' </summary>
Public NotInheritable Class StringDecryptor2
    Public Function Decrypt(ByVal datosdencrypt As String, ByVal Clave As String) As String
        Dim StreamDatos As MemoryStream
        Dim CryptoDS As CryptoStream
        Dim Rijndael As RijndaelManaged
        Dim DatosDesencriptados As String = Nothing
        Dim DatosDesencriptadosBytes As Byte()
        Dim LongDatos As Integer

        StreamDatos = New MemoryStream(Convert.FromBase64String(datosdencrypt))

        Try
            Rijndael = CrearRijndael(Clave)
            CryptoDS = New CryptoStream(StreamDatos, Rijndael.CreateDecryptor, CryptoStreamMode.Read)

            Try
                ' Sizing the buffer by the ciphertext length is enough, since PKCS7 removes at
                ' least one byte: a 16-byte input yields at most 15 plaintext bytes, and LongDatos
                ' keeps only those.
                ReDim DatosDesencriptadosBytes(StreamDatos.Length - 1)
                LongDatos = 0
                LongDatos = CryptoDS.Read(DatosDesencriptadosBytes, 0, StreamDatos.Length)
                DatosDesencriptados = Encoding.GetEncoding(936).GetString(DatosDesencriptadosBytes, 0, LongDatos)
            Finally
                If (Not CryptoDS Is Nothing) Then CryptoDS.Dispose()
            End Try

        Finally
            If (Not StreamDatos Is Nothing) Then StreamDatos.Dispose()
        End Try

        Return DatosDesencriptados
    End Function

    Private Function CrearRijndael(ByVal Clave As String) As RijndaelManaged
        Dim Rfc2898DB As Rfc2898DeriveBytes
        Dim Rijndael As RijndaelManaged

        Rfc2898DB = New Rfc2898DeriveBytes(Clave, Encoding.GetEncoding(936).GetBytes(StringDecryptor.Lookup(638870807)))
        Rijndael = New RijndaelManaged

        Rijndael.KeySize = 256
        ' PBKDF2 output is consumed in order, 16 IV bytes and then 32 key bytes, so Encrypt must
        ' derive them in this same order for its strings to decrypt here.
        Rijndael.IV = Rfc2898DB.GetBytes(Rijndael.BlockSize \ 8)
        Rijndael.Key = Rfc2898DB.GetBytes(Rijndael.KeySize \ 8)
        Rijndael.Padding = PaddingMode.PKCS7

        Return Rijndael
    End Function
End Class
