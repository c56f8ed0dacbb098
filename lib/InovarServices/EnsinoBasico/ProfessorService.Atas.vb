Imports InovarServices.DALDTOs

Namespace InovarServices.EnsinoBasico

    Partial Public Class ProfessorService

        ' Os professores da escola, para as listas de presidente e secretário.
        Public Function DaListaProfessores(idEscola As Integer, soActivos As Boolean) As IEnumerable(Of DTOProfessores)
            Return From p In New EducacaoFormacaoAdultos.DocenteService().DaListaProfessores(idEscola, soActivos) Select New DTOProfessores With {.PK_Professor = p.Pk_Professor, .Nome = p.Nome}
        End Function

    End Class

End Namespace
