Namespace InovarServices.EnsinoBasico

    Partial Public Class DocenteService

        ' Só um utilizador ligado a um professor (IDENT) pode ter o perfil "pessoal docente".
        Public Function VerificaSeUtilizadorPodeSerDocente(pkUtilizador As Integer) As Boolean
            Return ProfessorServiceNovoLayout.ProfessorDoUtilizador(pkUtilizador) <> 0
        End Function

    End Class

End Namespace
