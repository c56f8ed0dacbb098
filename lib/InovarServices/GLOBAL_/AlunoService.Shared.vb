Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.GLOBAL_

    ' Os alunos (IDENT); os membros das outras secções em AlunoService.<Secção>.vb.
    Partial Public Class AlunoService

        ' Há fotografia guardada (FotosAlunos, a que ImagensService.DaFotoAluno lê).
        Public Function VerificaAlunoTemFoto(pkAluno As Integer) As Boolean
            Return SQL.Q(BdItem.Ident, "SELECT 1 FROM FotosAlunos WHERE Fk_IdentAluno = @p0 AND Foto IS NOT NULL", pkAluno).Rows.Count > 0
        End Function

    End Class

End Namespace
