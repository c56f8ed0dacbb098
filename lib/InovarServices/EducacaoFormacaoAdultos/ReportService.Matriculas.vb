Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    ' As relações de turma da barra das Matrículas (EFA01, EFA08, EFA09): uma linha por aluno matriculado.
    Partial Public Class ReportService

        ' Situação 1 = matriculado; comDataConclusao inclui os que já concluíram o curso.
        Public Function DaDadosReportEFA01(pkTurma As Integer, soMatriculados As Boolean, comDataConclusao As Boolean, ordenaPorOrdem As Boolean) As DataTable
            ' Lists a class's students for the enrolment reports: each entry point gets them from
            ' EFAService.DaAlunos and hands them to Tabela, which turns each into a row of text
            ' columns, replaces the situation code by its description and, for map 09 only, adds
            ' the photo. Here the alphabetical and numbering flags are passed as opposites of each
            ' other.
            Dim alunos = New EFAService().DaAlunos(pkTurma, Not ordenaPorOrdem, ordenaPorOrdem).Where(Function(a) (Not soMatriculados OrElse a.Situacao = 1) AndAlso (comDataConclusao OrElse a.DataConclusao = ""))
            Return Tabela(alunos, False)
        End Function

        Public Function DaDadosReportEFA08(pkTurma As Integer, usaOrdenacaoAlfabetica As Boolean, usaNumeracao As Boolean) As DataTable
            Return Tabela(New EFAService().DaAlunos(pkTurma, usaOrdenacaoAlfabetica, usaNumeracao), False)
        End Function

        Public Function ImprimirMapa09(pkTurma As Integer, usaOrdenacaoAlfabetica As Boolean, usaNumeracao As Boolean) As DataTable
            Return Tabela(New EFAService().DaAlunos(pkTurma, usaOrdenacaoAlfabetica, usaNumeracao), True)
        End Function

        Private Shared Function Tabela(alunos As IEnumerable(Of DALDTOs.DTOAlunosMatricula), comFoto As Boolean) As DataTable
            Dim t As New DataTable
            For Each c In {"NumOrdem", "Processo", "Nome", "DataNascimento", "DataMatricula", "Situacao", "DataSituacao", "DataConclusao"} : t.Columns.Add(c) : Next
            If comFoto Then t.Columns.Add("Foto", GetType(Byte()))
            ' Situation descriptions are read once per table; a code not found gives an empty
            ' text.
            Dim sits = SQL.Q(BdItem.Misi, "SELECT Pk_SituacaoMatricula, Descricao FROM SituacaoMatricula").Rows.Cast(Of DataRow).ToDictionary(Function(r) CInt(r(0)), Function(r) r(1).ToString)
            For Each a In alunos
                ' Birth date is formatted dd-MM-yyyy; the other dates go in as the DTO holds them.
                Dim r = t.Rows.Add(a.NumOrdem, a.Processo, a.Nome, a.DataNascimento.ToString("dd-MM-yyyy"), a.Data, If(sits.ContainsKey(a.Situacao), sits(a.Situacao), ""), a.DataSituacao, a.DataConclusao)
                If comFoto Then
                    ' One query per student; without a non-null photo the Foto cell stays DBNull.
                    Dim f = SQL.Q(BdItem.Ident, "SELECT Foto FROM FotosAlunos WHERE Fk_IdentAluno = @p0 AND Foto IS NOT NULL", a.idAluno)
                    If f.Rows.Count > 0 Then r("Foto") = f.Rows(0)(0)
                End If
            Next
            Return t
        End Function

    End Class

End Namespace
