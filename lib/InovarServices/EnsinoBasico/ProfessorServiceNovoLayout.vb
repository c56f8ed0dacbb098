Imports InovarDal.DALIDENT

Namespace InovarServices.EnsinoBasico

    Partial Public Class ProfessorServiceNovoLayout

        ' O professor (IDENT) ligado ao utilizador; 0 quando não há.
        Public Function DaPKProfessorPeloPKUtilizador(pkUtilizador As Integer) As Integer
            ' Delegates to the shared query, which
            ' DocenteService.VerificaSeUtilizadorPodeSerDocente also uses, so both read "no
            ' teacher" as 0.
            Return ProfessorDoUtilizador(pkUtilizador)
        End Function

        ''' <summary>
        ''' Shared and Friend, so other services in the assembly can call it without an instance.
        ''' </summary>
        Friend Shared Function ProfessorDoUtilizador(pkUtilizador As Integer) As Integer
            Dim t = DB.Select("Fk_Professor").From(LigacaoUtilizadorProfessor.Schema).Where(LigacaoUtilizadorProfessor.Columns.Fk_Utilizador).IsEqualTo(pkUtilizador).ExecuteDataSet().Tables(0)
            ' With several links the first returned row wins; no row gives 0.
            Return If(t.Rows.Count = 0, 0, CInt(t.Rows(0)(0)))
        End Function

    End Class

End Namespace
