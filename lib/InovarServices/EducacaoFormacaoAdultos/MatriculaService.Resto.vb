Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs

Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class MatriculaService

        ' O encarregado de educação (IDENT) com o seu código postal; Nothing quando não existe.
        Public Function DaDadosEncarregadoEducacao(fkEncarregadoEdu As Integer) As DTOEncEducacao
            ' Reads the guardian row by key from the IDENT database, looks up its postal code
            ' details through UtilService and copies both into one DTOEncEducacao.
            Dim t = SQL.Q(BdItem.Ident, "SELECT * FROM EncarregadoEducacao WHERE Pk_EncarregadoEducacao = @p0", fkEncarregadoEdu)
            If t.Rows.Count = 0 Then Return Nothing
            Dim r = t.Rows(0)
            Dim cp = (New GLOBAL_.UtilService).DaDadosCodigoPostal(r("Fk_CodigoPostal"))
            ' Text columns go through s, so a NULL becomes an empty text instead of DBNull; the
            ' key columns below are assigned straight from the row without that conversion.
            Dim s = Function(c As String) If(IsDBNull(r(c)), "", CStr(r(c)))
            ' CP4, CP3 and Localidade come from the postal code lookup, not from this row.
            Return New DTOEncEducacao With {.Nome = s("Nome"), .Nif = s("Nif"), .Residencia = s("Residencia"), .Fk_CodigoPostal = r("Fk_CodigoPostal"),
                .CP4 = cp.CP4, .CP3 = cp.CP3, .Localidade = cp.Localidade, .Telefone = s("Telefone"), .Telemovel = s("Telemovel"), .Fax = s("Fax"), .Email = s("Email"),
                .Fk_Nacionalidade = r("Fk_Nacionalidade"), .Fk_Naturalidade = r("Fk_Naturalidade"), .Fk_Distrito = r("Fk_Distrito"), .Fk_Concelho = r("Fk_Concelho"),
                .Fk_Freguesia = r("Fk_Freguesia"), .Fk_FormacaoProfissional = r("Fk_FormacaoAcademica"), .Fk_Profissao = r("Fk_Profissao"),
                .Fk_SituacaoEmprego = r("Fk_SituacaoEmprego"), .Tipo = r("Tipo")}
        End Function

    End Class

End Namespace
