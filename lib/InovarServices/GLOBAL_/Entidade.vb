Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.GLOBAL_

    ' O aluno (IDENT) do separador de identificação, pelo número de processo na escola.
    Public Class Entidade

        Public Property PK_Alunos As Integer

        ' 0 quando a escola não tem esse processo.
        Public Function DaPKAlunoPeloProcesso(processo As Integer, idEscola As Integer) As Integer
            Dim t = SQL.Q(BdItem.Ident, "SELECT Pk_IdentAluno FROM IdentAluno WHERE NumeroProcesso = @p0 AND Fk_Escola = @p1", processo, idEscola)
            Return If(t.Rows.Count = 0, 0, CInt(t.Rows(0)(0)))
        End Function

        ' PK_Alunos fica com o aluno, ou 0 quando não existe.
        Public Sub LoadAluno(idAluno As Integer, anoLectivo As Integer)
            PK_Alunos = If(SQL.Q(BdItem.Ident, "SELECT 1 FROM IdentAluno WHERE Pk_IdentAluno = @p0", idAluno).Rows.Count = 0, 0, idAluno)
        End Sub

    End Class

    ' A exportação para o SIGE faz-se no Inovar Alunos: o separador de identificação só cria estes serviços.
    Partial Public Class Sige2Service
    End Class

    Public Class Sige3_36Service
    End Class

End Namespace
