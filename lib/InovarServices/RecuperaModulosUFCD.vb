Imports InovarServices.DALDTOs
Imports InovarServices.EducacaoFormacaoAdultos

Namespace InovarServices

    ' Repõe numa turma as UFCD de um curso (código de referência e nível).
    Public Class RecuperaModulosUFCD

        Public Function PesquisaCodigoUFCD(codigo As Integer) As List(Of DTOUnidadeFormacaoCurtaDuracao)
            Return New EFAService().PesquisaCodigoUFCD(codigo.ToString(), New List(Of Integer))
        End Function

        ' Junta as UFCD do curso que a turma ainda não tem.
        Public Sub Recupera(idTurma As Integer, codigoReferencial As Integer, idNivel As Integer)
            BdCurriculos.JuntaUfcds(idTurma, BdCurriculos.UfcdsDoCurso(codigoReferencial, idNivel))
        End Sub

    End Class

End Namespace
