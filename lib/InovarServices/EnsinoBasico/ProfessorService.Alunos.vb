Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs

Namespace InovarServices.EnsinoBasico

    Partial Public Class ProfessorService

        ' O professor (IDENT), com o NIF e o documento de identificação quando a tabela os tem; Nothing quando não existe.
        Public Shared Function GetProfessor(idProfessor As Integer) As DTOProfessores
            Dim t = SQL.Q(BdItem.Ident, "SELECT * FROM Professor WHERE Pk_Professor = @p0", idProfessor)
            If t.Rows.Count = 0 Then Return Nothing
            Dim r = t.Rows(0), v = Function(c As String) If(t.Columns.Contains(c), r(c).ToString(), "")
            Return New DTOProfessores With {.PK_Professor = idProfessor, .Nome = v("Nome"), .NumeroContribuinte = v("NIF"), .NumID = v("BI")}
        End Function

    End Class

End Namespace
