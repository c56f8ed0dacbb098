Imports System.Security.Cryptography
Imports System.Text
Imports InovarMais.Core.[Shared]

Namespace InovarMais.Core.Auth

    ' A logon token exchanged with the support-login server, AES-encrypted with a per-request key.
    Public Class InovarToken
        Public Property Login As String

        Public Shared Function Encrypt(user As String, pass As String, app As AppItem, key As String) As String
            Dim texto = Encoding.UTF8.GetBytes(String.Join(vbLf, user, pass, CInt(app)))
            Using t = Cifra(key).CreateEncryptor()
                Return Convert.ToBase64String(t.TransformFinalBlock(texto, 0, texto.Length))
            End Using
        End Function

        Public Shared Function Decrypt(content As String, key As String) As InovarToken
            Dim dados = Convert.FromBase64String(content)
            Using t = Cifra(key).CreateDecryptor()
                Dim partes = Encoding.UTF8.GetString(t.TransformFinalBlock(dados, 0, dados.Length)).Split(CChar(vbLf))
                Return New InovarToken With {.Login = partes(0)}
            End Using
        End Function

        Private Shared Function Cifra(key As String) As Aes
            Dim a = Aes.Create()
            a.Key = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes(key))
            a.IV = MD5.Create().ComputeHash(Encoding.UTF8.GetBytes(key))
            Return a
        End Function
    End Class

End Namespace
