Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs
Imports InovarDal.DALIDENT
Imports MembershipRolesProfiles.RGPD

Namespace InovarServices

    ' Os registos de acesso a dados pessoais: os titulares (alunos, pais, encarregados) e a gravação na base RGPD.
    Public Class RGPD_Helper

        ''' <summary>
        ''' The RGPD connection string is looked up on every call and handed to the log's Grava.
        ''' </summary>
        Public Shared Sub SaveRGPDLog(log As RGPD_Log)
            log.Grava(SQL.GetConnectionString(BdItem.RGPD))
        End Sub

        ''' <summary>
        ''' Logs are written one after another in list order; the first exception stops the rest.
        ''' </summary>
        Public Shared Sub SaveRGPDLogs(logs As List(Of RGPD_Log))
            logs.ForEach(AddressOf SaveRGPDLog)
        End Sub

        ''' <summary>
        ''' Same work as SaveRGPDLogs, but on thread-pool threads in no fixed order. An exception
        ''' stops new iterations from starting, and all exceptions thrown come back together as an
        ''' AggregateException.
        ''' </summary>
        Public Shared Sub SaveRGPDLogsAsParallel(logs As List(Of RGPD_Log))
            Threading.Tasks.Parallel.ForEach(logs, AddressOf SaveRGPDLog)
        End Sub

        ' Os titulares de cada tipo pedido, um por aluno (ou matrícula) distinto; o encarregado "próprio" é o aluno.
        Public Shared Function GetEntidadesAlunos(alunos As List(Of IdsAlunoMatricula), aluno As Boolean, matricula As Boolean, pai As Boolean, mae As Boolean, encEdu As Boolean, distintos As Boolean) As Dictionary(Of TipoEntidadeRGPD, List(Of RGPD_LOG_Entidade))
            ' Only the requested kinds get a key; a kind that was not asked for is absent from the
            ' dictionary, not an empty list.
            Dim r As New Dictionary(Of TipoEntidadeRGPD, List(Of RGPD_LOG_Entidade))
            ' With distintos, repeated (student, enrolment) pairs keep only their first
            ' occurrence. For example, (5,10),(5,10),(5,11) becomes (5,10),(5,11).
            Dim lista = If(distintos, alunos.GroupBy(Function(a) a.IdAluno & "|" & a.IdMatricula).Select(Function(g) g.First()).ToList(), alunos)
            ' Each distinct student is loaded once as an IdentAluno and shared by all the kinds
            ' below.
            Dim idents = lista.Select(Function(a) a.IdAluno).Distinct().ToDictionary(Function(id) id, Function(id) New IdentAluno(id))
            ' One IdentAluno per student, in order of first appearance. The Aluno, Pai and Mae
            ' lists therefore get one entry per student even when it has several enrolments; in
            ' the example above, student 5 gives one entry each.
            Dim porAluno = lista.GroupBy(Function(a) a.IdAluno).Select(Function(g) idents(g.Key)).ToList()
            If aluno Then r(TipoEntidadeRGPD.Aluno) = porAluno.Select(AddressOf BuildEntidadeFromAluno).ToList()
            ' Enrolments get one entry per list item. GetEntidadeFromAlunoMatricula loads the
            ' student again instead of using idents.
            If matricula Then r(TipoEntidadeRGPD.Matricula) = lista.Select(Function(a) GetEntidadeFromAlunoMatricula(a.IdAluno, a.IdMatricula)).ToList()
            If pai Then r(TipoEntidadeRGPD.Pai) = porAluno.Select(AddressOf BuildEntidadeFromPai).ToList()
            If mae Then r(TipoEntidadeRGPD.Mae) = porAluno.Select(AddressOf BuildEntidadeFromMae).ToList()
            ' Items with neither EncEduProprio nor a positive IdEE produce no guardian entry.
            If encEdu Then r(TipoEntidadeRGPD.EncEdu) = lista.Where(Function(a) a.EncEduProprio OrElse a.IdEE > 0).Select(Function(a)
                    ' A student who is their own guardian is recorded with the student's name and
                    ' documents, but with IdEE as the entity id.
                    If a.EncEduProprio Then Dim i = idents(a.IdAluno) : Return Titular(i.Nome, If(i.NFiscalHasValue, CStr(i.NFiscal), ""), i.OutroDocIdent, a.IdEE, TipoEntidadeRGPD.EncEdu)
                    ' Otherwise the guardian is loaded by IdEE and recorded by name only.
                    Return Titular(New EncarregadoEducacao(a.IdEE).Nome, "", "", a.IdEE, TipoEntidadeRGPD.EncEdu)
                End Function).ToList()
            Return r
        End Function

        Public Shared Function BuildLog(ip As String, modulo As String, vista As String, utilizador As RGPD_LOG_Entidade, titulares As List(Of RGPD_LOG_Entidade), detalhes As List(Of String)) As RGPD_Log
            Return New RGPD_Log With {.IP = ip, .Modulo = modulo, .Vista = vista, .Utilizador = utilizador, .Titulares = titulares, .Detalhes = detalhes}
        End Function

        Public Shared Function BuildEntidadeFromAluno(aluno As IdentAluno) As RGPD_LOG_Entidade
            Return Titular(aluno.Nome, If(aluno.NFiscalHasValue, CStr(aluno.NFiscal), ""), aluno.OutroDocIdent, aluno.Pk_IdentAluno, TipoEntidadeRGPD.Aluno)
        End Function

        Public Shared Function BuildEntidadeFromPai(aluno As IdentAluno) As RGPD_LOG_Entidade
            ' Parent entries carry the student's id, since the parent has none of its own.
            Return Titular(aluno.Pai, "", "", aluno.Pk_IdentAluno, TipoEntidadeRGPD.Pai)
        End Function

        Public Shared Function BuildEntidadeFromMae(aluno As IdentAluno) As RGPD_LOG_Entidade
            Return Titular(aluno.Mae, "", "", aluno.Pk_IdentAluno, TipoEntidadeRGPD.Mae)
        End Function

        Public Shared Function BuildEntidadeFromEncEdu(dados As DTOEncEducacao, bdOrigem As BdItem) As RGPD_LOG_Entidade
            ' The DTO supplies no id, so 0 is stored; bdOrigem does not affect the result.
            Return Titular(dados.Nome, dados.Nif, "", 0, TipoEntidadeRGPD.EncEdu)
        End Function

        Public Shared Function GetEntidadeFromAlunoMatricula(idAluno As Integer, idMatricula As Integer) As RGPD_LOG_Entidade
            Dim a As New IdentAluno(idAluno)
            ' The id stored is the enrolment's, not the student's.
            Return Titular(a.Nome, If(a.NFiscalHasValue, CStr(a.NFiscal), ""), a.OutroDocIdent, idMatricula, TipoEntidadeRGPD.Matricula)
        End Function

        Public Shared Function GetEntidadeFromAlunos(idsAlunos As List(Of Integer)) As List(Of RGPD_LOG_Entidade)
            ' Each id loads its own IdentAluno, so duplicate ids give duplicate entries.
            Return idsAlunos.Select(Function(id) BuildEntidadeFromAluno(New IdentAluno(id))).ToList()
        End Function

        ''' <summary>
        ''' Every titular has this shape: name, NIF, other document number, id and kind are filled,
        ''' and the remaining texts are empty.
        ''' </summary>
        Private Shared Function Titular(nome As String, nif As String, numID As String, id As Integer, tipo As TipoEntidadeRGPD) As RGPD_LOG_Entidade
            Return New RGPD_LOG_Entidade(nome, nif, numID, "", "", "", id, "", "", tipo)
        End Function

    End Class

End Namespace
