Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class EFAService

        ' A chave do professor (IDENT) do utilizador, pela LigacaoUtilizadorProfessor; 0 quando não há.
        Public Function DaFkProfessorIDENT(pkUtilizador As Integer) As Integer
            Return EnsinoBasico.ProfessorServiceNovoLayout.ProfessorDoUtilizador(pkUtilizador)
        End Function

    End Class

End Namespace
