Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Deterministic, reversible encryption of short texts (passwords, routine names, parameters). The same
''' text always gives the same hexadecimal output, so ciphertexts can be compared in SQL.
''' </summary>
Public Class Security

    Private Shared ReadOnly Chave As Byte() = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes("GALRANIA.Security"))

    Private Function CriarAes() As Aes
        Dim oAes As Aes = Aes.Create()
        oAes.Key = Chave
        oAes.IV = New Byte(15) {}
        Return oAes
    End Function

    Public Function EncryptString(ByVal sTexto As String) As String
        If String.IsNullOrEmpty(sTexto) Then Return ""
        Using oAes As Aes = CriarAes()
            Dim bTexto As Byte() = Encoding.UTF8.GetBytes(sTexto)
            Dim bCifra As Byte() = oAes.CreateEncryptor().TransformFinalBlock(bTexto, 0, bTexto.Length)
            Return BitConverter.ToString(bCifra).Replace("-", "")
        End Using
    End Function

    Public Function DecryptString(ByVal sCifra As String) As String
        If String.IsNullOrEmpty(sCifra) Then Return ""
        Dim bCifra(sCifra.Length \ 2 - 1) As Byte
        For i As Integer = 0 To bCifra.Length - 1
            bCifra(i) = Convert.ToByte(sCifra.Substring(i * 2, 2), 16)
        Next
        Using oAes As Aes = CriarAes()
            Return Encoding.UTF8.GetString(oAes.CreateDecryptor().TransformFinalBlock(bCifra, 0, bCifra.Length))
        End Using
    End Function

End Class
