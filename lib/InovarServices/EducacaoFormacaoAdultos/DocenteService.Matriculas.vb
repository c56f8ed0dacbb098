Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class DocenteService

        ' Se o professor dá UFCD (Formação Tecnológica); 0 (administração) vale para todos.
        Public Function VerificaProfessorDeModulosPro(fkProfessor As Integer) As Boolean
            Return fkProfessor = 0 OrElse SQL.Q(BdItem.Efa, "SELECT 1 FROM ProfessorUfcd WHERE Fk_Professor = @p0 LIMIT 1", fkProfessor).Rows.Count > 0
        End Function

    End Class

End Namespace
