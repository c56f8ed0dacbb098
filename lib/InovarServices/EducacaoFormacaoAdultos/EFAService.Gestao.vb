Namespace InovarServices.EducacaoFormacaoAdultos

    ' Área Gestão: a data de início das turmas que os filtros carregam.
    Partial Public Class EFAService

        ' O início do ano lectivo corrente (1 de Setembro).
        Public Shared Function GetDataBaseParaFilros() As Date
            Return New Date(If(Today.Month >= 9, Today.Year, Today.Year - 1), 9, 1)
        End Function

    End Class

End Namespace
