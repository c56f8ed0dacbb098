Namespace InovarServices.EducacaoFormacaoAdultos

    Partial Public Class DocenteService

        ' O professor tem acesso à turma quando é o seu mediador ou tem nela módulos.
        Public Function VerificaTurmaDoProfessor(pkProfessor As Integer, pkTurma As Integer) As Boolean
            Return New EFAService().DaTurmasDoProfessor(pkProfessor).Any(Function(t) t.Pk_Turma = pkTurma)
        End Function

    End Class

End Namespace
