Namespace InovarServices

    ' A regra das senhas dos utilizadores: pelo menos 6 caracteres, com letras e algarismos. Vazia não
    ' tem erros (ao editar quer dizer manter a senha; ao criar o ecrã já a recusa).
    Public Class PasswordService

        Public Class Resultado
            Public ReadOnly Property ErrorList As New List(Of String)
            Public Function GetErrorsToString() As String
                Return String.Join(vbCrLf, ErrorList)
            End Function
        End Class

        Public Shared Function ValidatePassword(password As String) As Resultado
            Dim r As New Resultado
            If String.IsNullOrEmpty(password) Then Return r
            If password.Length < 6 Then r.ErrorList.Add("A password tem de ter pelo menos 6 caracteres.")
            If Not password.Any(AddressOf Char.IsLetter) OrElse Not password.Any(AddressOf Char.IsDigit) Then r.ErrorList.Add("A password tem de ter letras e algarismos.")
            Return r
        End Function

    End Class

End Namespace
