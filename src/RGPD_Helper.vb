' Builds RGPD access-log records for this module's student-data views and passes them to
' InovarServices.RGPD_Helper to be saved. Each BuildLog_* wrapper asks the services helper to turn
' its source data (ids, a student record or a guardian DTO) into the data-subject entity, then
' calls into the BuildLog overload chain. That chain wraps a single entity in a list and adds an
' empty details list. It then builds the acting user's entity and calls the services BuildLog with
' the fixed Modulo name. Callers build a log first, then pass it, or a batch of logs, to
' SaveRGPDLog or SaveRGPDLogs.
Imports System.Collections.Generic
Imports System.Web
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOs
Imports MembershipRolesProfiles.RGPD

Public Class RGPD_Helper

''' <summary>
''' Module name passed to the services layer by the final BuildLog overload, so every log built
''' through this helper carries the same value.
''' </summary>
Public Const Modulo As String = "InovarEFA"


''' <summary>
''' View names recorded on each log. The filiation and guardian wrappers choose their view from
''' here, while the other wrappers take the view from the caller.
''' </summary>
Public Class Vistas
    Public Const AlunoIdentificacao As String = "Aluno-Identificação"
    Public Const AlunoContactos As String = "Aluno-Contactos"
    Public Const AlunoVacinas As String = "Aluno-Vacinas"

    Public Const AlunoFiliacaoPai As String = "Aluno-Pai"
    Public Const AlunoFiliacaoMae As String = "Aluno-Mãe"
    Public Const AlunoEncEducacao As String = "Aluno-Enc. Educacao"

    Public Const AlunoMatricula_EnsinoEspecial As String = "Aluno-Matricula-SinalizaçõesEnsinoEspecial"
    Public Const AlunoMatricula_OutrasSinalizacoes As String = "Aluno-Matricula-OutrasSinalizações"
    Public Const AlunoMatricula_AutSaidaEscola As String = "Aluno-Matricula-AutorizaçãoSaídaEscola"
    Public Const AlunoMatricula_Observacoes As String = "Aluno-Matricula-Observacoes"
    Public Const AlunoMatricula_FichaTransporte As String = "Aluno-Matricula-Ficha de transporte"
End Class
#Region "Generic Save Methods"
    ''' <summary>
    ''' Forwards straight to the services layer without checking or changing the log.
    ''' </summary>
    Friend Shared Sub SaveRGPDLog( log As RGPD_Log)
        InovarServices.RGPD_Helper.SaveRGPDLog(log)
    End Sub
    Friend Shared Sub SaveRGPDLogs( logs As List(Of RGPD_Log))
        InovarServices.RGPD_Helper.SaveRGPDLogs(logs)
    End Sub
#End Region

#Region "Identificação Aluno"
    ''' <summary>
    ''' The services layer resolves the entity from both ids, so the log identifies the student
    ''' within that enrolment. The view comes from the caller, e.g. one of the AlunoMatricula_*
    ''' values.
    ''' </summary>
    Friend Shared Function BuildLog_AlunoDadosMatricula(ByVal userName As String, login As String, ByVal idUser As Integer, ByVal idProfessor As Integer, ByVal ip As String, vista As String, ByVal idAluno As Integer, ByVal idMatricula As Integer) As RGPD_Log
        Return BuildLog(userName, login, idUser, idProfessor, ip, vista, InovarServices.RGPD_Helper.GetEntidadeFromAlunoMatricula(idAluno, idMatricula))
    End Function
    Friend Shared Function BuildLog_EncEdu(ByVal userName As String, login As String, ByVal idUser As Integer, ByVal idProfessor As Integer, ByVal ip As String, dados As DTOEncEducacao, bdOrigem As BdItem) As RGPD_Log
        Return BuildLog(userName, login, idUser, idProfessor, ip, Vistas.AlunoEncEducacao, InovarServices.RGPD_Helper.BuildEntidadeFromEncEdu(dados, bdOrigem))
    End Function
    Friend Shared Function BuildLog_Pai(ByVal userName As String, login As String, ByVal idUser As Integer, ByVal idProfessor As Integer, ByVal ip As String, aluno As InovarDal.DALIDENT.IdentAluno) As RGPD_Log
        Return BuildLog(userName, login, idUser, idProfessor, ip, Vistas.AlunoFiliacaoPai, InovarServices.RGPD_Helper.BuildEntidadeFromPai(aluno))
    End Function
    Friend Shared Function BuildLog_Mae(ByVal userName As String, login As String, ByVal idUser As Integer, ByVal idProfessor As Integer, ByVal ip As String, aluno As InovarDal.DALIDENT.IdentAluno) As RGPD_Log
        Return BuildLog(userName, login, idUser, idProfessor, ip, Vistas.AlunoFiliacaoMae, InovarServices.RGPD_Helper.BuildEntidadeFromMae(aluno))
    End Function

    ''' <summary>
    ''' Builds one log that covers every listed student, rather than one log per student.
    ''' </summary>
    Friend Shared Function BuildLog_Alunos(ByVal userName As String, login As String, ByVal idUser As Integer, ByVal idProfessor As Integer, ByVal ip As String, vista As String, idsAlunos As List(Of Integer)) As RGPD_Log
        Return BuildLog(userName, login, idUser, idProfessor, ip, vista, InovarServices.RGPD_Helper.GetEntidadeFromAlunos(idsAlunos))
    End Function
    Friend Shared Function BuildLog_Aluno(ByVal userName As String, login As String, ByVal idUser As Integer, ByVal idProfessor As Integer, ByVal ip As String, vista As String, aluno As InovarDal.DALIDENT.IdentAluno) As RGPD_Log
        Return BuildLog(userName, login, idUser, idProfessor, ip, vista, InovarServices.RGPD_Helper.BuildEntidadeFromAluno(aluno))
    End Function
#End Region

#Region "Generic Methods"

    ''' <summary>
    ''' First step of the overload chain: wraps the single entity in a one-item list and forwards
    ''' it.
    ''' </summary>
    Friend Shared Function BuildLog(ByVal userName As String, login As String, ByVal idUser As Integer, ByVal idProfessor As Integer, ByVal ip As String, vista As String, titularDados As RGPD_LOG_Entidade) As RGPD_Log
        Return BuildLog(userName, login, idUser, idProfessor, ip, vista, New List(Of RGPD_LOG_Entidade) From {
            titularDados
        })
    End Function
    ''' <summary>
    ''' Supplies an empty details list so the final overload always receives a list, never Nothing.
    ''' </summary>
    Friend Shared Function BuildLog(ByVal userName As String, login As String, ByVal idUser As Integer, ByVal idProfessor As Integer, ByVal ip As String, vista As String, titularesDados As List(Of RGPD_LOG_Entidade)) As RGPD_Log
        Return BuildLog(userName, login, idUser, idProfessor, ip, vista, titularesDados, New List(Of String))
    End Function
    ''' <summary>
    ''' Only overload that does real work. Because the user entity is built here, every path through
    ''' the chain runs the professor lookup when idProfessor is positive.
    ''' </summary>
    Friend Shared Function BuildLog(ByVal userName As String, login As String, ByVal idUser As Integer, ByVal idProfessor As Integer, ByVal ip As String, vista As String, titularesDados As List(Of RGPD_LOG_Entidade), detalhes As List(Of String)) As RGPD_Log

        Dim utilizador = GetEntidadeUtilizador(userName, login, idUser, idProfessor)
        Return InovarServices.RGPD_Helper.BuildLog(ip, Modulo, vista, utilizador, titularesDados, detalhes)
    End Function
    Friend Shared Function GetEntidadeUtilizador(ByVal userName As String, login As String, ByVal idUser As Integer, ByVal idProfessor As Integer) As RGPD_LOG_Entidade
        Dim numContribuinte = ""
        Dim numID = ""

        ' A zero or negative idProfessor skips the lookup, e.g. idProfessor = 0 leaves both the
        ' tax number and the ID as empty strings. The same result follows when the service returns
        ' Nothing.
        If idProfessor > 0 Then
            Dim profDto As DTOProfessores = EnsinoBasico.ProfessorService.GetProfessor(idProfessor)
            If profDto IsNot Nothing Then
                numContribuinte = profDto.NumeroContribuinte
                numID = profDto.NumID
            End If
        End If
        ' The user name, both identifiers, idUser and login fill the entity. The remaining text
        ' fields stay empty, and the last argument is a constant.
        Return New RGPD_LOG_Entidade(userName, numContribuinte, numID, "", "", "", idUser, login, "", 12)
    End Function
#End Region

End Class
