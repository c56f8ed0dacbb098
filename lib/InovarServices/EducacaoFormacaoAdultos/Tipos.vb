Namespace InovarServices.EducacaoFormacaoAdultos

    ' A grelha dos tempos lectivos da configuração (DTOConfiguracoes.Grelha).
    Public Class ConfigTurmaGrelhaHoraria
        Public Property Grelha As New List(Of RegistoHorario)
    End Class

    Public Class RegistoHorario
        Public Property Ordem As Integer
        ' "HH:mm"
        Public Property Inicio As String
        Public Property Fim As String
    End Class

    Partial Public Class MigrarSumario

        ' Um sumário ainda sem módulo, com os módulos possíveis da sua turma.
        Public Class DTOSumario
            Public Property idSumario As Integer
            Public Property idTurma As Integer
            Public Property turma As String
            Public Property idDisciplina As Integer
            Public Property disciplina As String
            ' id do módulo > nome
            Public Property dicMods As Dictionary(Of Integer, String)
            Public Property data As Date
            Public Property inicio As String
            Public Property fim As String
            Public Property sumario As String
            Public Property professor As String
        End Class

    End Class

End Namespace
