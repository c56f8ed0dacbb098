Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs
Imports InovarDal.DALIDENT
Imports MembershipRolesProfiles.RGPD

Namespace InovarServices

    ' Os registos de acesso a dados pessoais: os titulares (alunos, pais, encarregados) e a gravação na base RGPD.
    Public Class RGPD_Helper

        Public Shared Sub SaveRGPDLog(log As RGPD_Log)
            log.Grava(SQL.GetConnectionString(BdItem.RGPD))
        End Sub

        Public Shared Sub SaveRGPDLogs(logs As List(Of RGPD_Log))
            logs.ForEach(AddressOf SaveRGPDLog)
        End Sub

        Public Shared Function BuildLog(ip As String, modulo As String, vista As String, utilizador As RGPD_LOG_Entidade, titulares As List(Of RGPD_LOG_Entidade), detalhes As List(Of String)) As RGPD_Log
            Return New RGPD_Log With {.IP = ip, .Modulo = modulo, .Vista = vista, .Utilizador = utilizador, .Titulares = titulares, .Detalhes = detalhes}
        End Function

        Public Shared Function BuildEntidadeFromAluno(aluno As IdentAluno) As RGPD_LOG_Entidade
            Return Titular(aluno.Nome, If(aluno.NFiscalHasValue, CStr(aluno.NFiscal), ""), aluno.OutroDocIdent, aluno.Pk_IdentAluno, TipoEntidadeRGPD.Aluno)
        End Function

        Public Shared Function BuildEntidadeFromPai(aluno As IdentAluno) As RGPD_LOG_Entidade
            Return Titular(aluno.Pai, "", "", aluno.Pk_IdentAluno, TipoEntidadeRGPD.Pai)
        End Function

        Public Shared Function BuildEntidadeFromMae(aluno As IdentAluno) As RGPD_LOG_Entidade
            Return Titular(aluno.Mae, "", "", aluno.Pk_IdentAluno, TipoEntidadeRGPD.Mae)
        End Function

        Public Shared Function BuildEntidadeFromEncEdu(dados As DTOEncEducacao, bdOrigem As BdItem) As RGPD_LOG_Entidade
            Return Titular(dados.Nome, dados.Nif, "", 0, TipoEntidadeRGPD.EncEdu)
        End Function

        Public Shared Function GetEntidadeFromAlunoMatricula(idAluno As Integer, idMatricula As Integer) As RGPD_LOG_Entidade
            Dim a As New IdentAluno(idAluno)
            Return Titular(a.Nome, If(a.NFiscalHasValue, CStr(a.NFiscal), ""), a.OutroDocIdent, idMatricula, TipoEntidadeRGPD.Matricula)
        End Function

        Public Shared Function GetEntidadeFromAlunos(idsAlunos As List(Of Integer)) As List(Of RGPD_LOG_Entidade)
            Return idsAlunos.Select(Function(id) BuildEntidadeFromAluno(New IdentAluno(id))).ToList()
        End Function

        Private Shared Function Titular(nome As String, nif As String, numID As String, id As Integer, tipo As TipoEntidadeRGPD) As RGPD_LOG_Entidade
            Return New RGPD_LOG_Entidade(nome, nif, numID, "", "", "", id, "", "", tipo)
        End Function

    End Class

End Namespace
