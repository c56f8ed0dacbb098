' Fills the shared UserHelper with session-wide settings. For users other than the program's own
' user, ASP.NET role names are mapped by PreencheDadosUtilizador to role flags and a slash-joined
' role label; that mapping runs before any school data is read. The school record then supplies
' identification, contacts, parish, county and district names, management descriptions and a
' region flag. General configuration adds ordering, staff-management, numbering, summaries and
' SMTP settings, followed by a report logo and the SIGE options.
Imports System.Web.Security
Imports System.Web

Namespace Vars
Public Class Variaveis

    Public Shared Sub CarregaVariaveisGlobais()
        Dim Servico As InovarServices.EducacaoFormacaoAdultos.DiversosService
        Dim Result As InovarServices.DALDTOs.DTOConfiguracoes
        Dim ListaNomeUtilizador As String()
        Dim ConfAnoEDS As InovarDal.DALENSINOBASICO.Configuracao
        Dim Escola As InovarDal.DALIDENT.Escola
        Dim OrgaoGestao As InovarDal.DALIDENT.OrgaoGestao
        Dim Sae As InovarDal.DALIDENT.Sae

        ' Roles are read only when TipoUtilizadorProgramaInovar is False; otherwise the method
        ' goes straight to loading school data.
        If UserHelper.TipoUtilizadorProgramaInovar = False Then
            ' Requires the MyUserName session entry to be set before this call.
            Dim userNameAd As String = Web.HttpContext.Current.Session("MyUserName").ToString()
            ListaNomeUtilizador = System.Web.Security.Roles.GetRolesForUser(userNameAd)
            ' A user with no roles leaves before any school data is loaded. UserHelper then keeps
            ' whatever values it already held.
            If ListaNomeUtilizador.Count = 0 Then
                Exit Sub
            End If
            PreencheDadosUtilizador(ListaNomeUtilizador, userNameAd)
        End If

        ' The school is loaded by UserHelper.IDDaEscola, so that value must already be set.
        Escola = New InovarDal.DALIDENT.Escola(UserHelper.IDDaEscola)
        UserHelper.EscolaNomeEscola = Escola.NomeEscola
        UserHelper.EscolaNomeEscolaImpressao = Escola.NomeImpressao
        UserHelper.EscolaCodigoEscolaMISI = Escola.CodigoEscola
        UserHelper.EscolaNomePresidente = Escola.NomeOrgaoGestao
        UserHelper.EscolaMoradaEscola = Escola.Morada
        UserHelper.EscolaNomeChefeServicos = Escola.NomeServicosAdm
        UserHelper.EscolaTelefoneEscola = Escola.Telefone
        UserHelper.EscolaTelemovelEscola = Escola.Telemovel
        UserHelper.EscolaFaxEscola = Escola.Fax
        UserHelper.EscolaEmailEscola = Escola.Email

        ' Each place name is looked up only when the school has the matching foreign key. Without
        ' the key, the UserHelper value is left unchanged.
        If Escola.Fk_FreguesiaHasValue = True Then
            Dim Freguesia As New InovarDal.DALMISI.Freguesias_Misi(Escola.Fk_Freguesia)
            If Not Freguesia Is Nothing Then UserHelper.EscolaFreguesiaEscola = Freguesia.Freguesia
        End If

        If Escola.Fk_ConcelhoHasValue = True Then
            Dim Concelho As New InovarDal.DALMISI.Concelhos_Misi(Escola.Fk_Concelho)
            If Not Concelho Is Nothing Then UserHelper.EscolaConcelhoEscola = Concelho.Concelho
        End If

        If Escola.Fk_DistritoHasValue = True Then
            Dim Distrito As New InovarDal.DALMISI.Distritos_Misi(Escola.Fk_Distrito)
            If Not Distrito Is Nothing Then UserHelper.EscolaDistritoEscola = Distrito.Distrito
        End If

        ' These two descriptions are loaded from the school's foreign keys without any HasValue
        ' check.
        Sae = New InovarDal.DALIDENT.Sae(Escola.Fk_ServicosAdm)
        UserHelper.EscolaTipoChefeServicosAdministrativos = Sae.Descricao
        OrgaoGestao = New InovarDal.DALIDENT.OrgaoGestao(Escola.Fk_OrgaoGestao)
        UserHelper.EscolaTipoOrgaoGestao = OrgaoGestao.Descricao

        ' Exactly one region flag ends up True. A value of 6 sets EscolaEscolaAcores, 7 sets
        ' EscolaEscolaMadeira, and any other value, for example 1, sets EscolaEscolaContinente;
        ' the other two flags are cleared each time.
        Select Case Escola.Fk_Dre
            Case 6
                UserHelper.EscolaEscolaContinente = False
                UserHelper.EscolaEscolaAcores = True
                UserHelper.EscolaEscolaMadeira = False
            Case 7
                UserHelper.EscolaEscolaContinente = False
                UserHelper.EscolaEscolaAcores = False
                UserHelper.EscolaEscolaMadeira = True
            Case Else
                UserHelper.EscolaEscolaContinente = True
                UserHelper.EscolaEscolaAcores = False
                UserHelper.EscolaEscolaMadeira = False
        End Select

        ' A single configuration read supplies all the settings below, up to the SMTP values.
        Servico = New InovarServices.EducacaoFormacaoAdultos.DiversosService()
        Result = Servico.DaConfiguracoes()
        UserHelper.UsaOrdenacaoAlfabetica = Result.OrdenarAlfabeticamente

        UserHelper.EscolaUsaPessoalPrivado = Result.GestRecP
        UserHelper.EscolaUsaPessoalPublico = Result.GestRec

        ' The GestRec program counts as present if either staff flag is set. For example, GestRecP
        ' True with GestRec False still gives True.
        UserHelper.EscolaTemProgramaGestRec = Result.GestRecP Or Result.GestRec
        UserHelper.EscolaUsaWinGA = Result.ProgramaAlunos

        UserHelper.UsaNumeracao = Result.OrdemTurma
        UserHelper.SumariosPorDisciplina = Result.SumariosPorDisciplinas

        UserHelper.EmailEnableSSL = Result.SSL
        UserHelper.EmailLoginSMTP = Result.LoginSMTP
        UserHelper.EmailPasswSMTP = Result.PasswordSMTP
        UserHelper.EmailPorta = Result.Porta
        UserHelper.EmailSMTP = Result.ServidorSMTP


        ' The logo record is loaded with the fixed argument 1, and only its social fund logo is
        ' copied.
        Dim logotipos As New InovarDal.DALIMAGENS.LogotiposRelatoriosEnsinoBasico(1)
        UserHelper.ImagemFundoSocialEuropeu = logotipos.LogotipoFundoSocialEuropeu

        ' The basic-education configuration is found by its school column equal to IDDaEscola. It
        ' supplies both SIGE flags and the SIGE 3 web service address.
        ConfAnoEDS = New InovarDal.DALENSINOBASICO.Configuracao(InovarDal.DALENSINOBASICO.Configuracao.Columns.Fk_Escola, UserHelper.IDDaEscola)

        UserHelper.EscolaUsaProgramaSige2 = ConfAnoEDS.UsaSige2
        UserHelper.EscolaUsaProgramaSige3 = ConfAnoEDS.UsaSige3
        UserHelper.Sige3WebServiceURL = ConfAnoEDS.Sige3WebServiceURL

    End Sub

    ''' <summary>
    ''' Turns role names into UserHelper flags and appends each recognised role to
    ''' TipoTipoUtilizadorPrograma. Roles are handled in list order, with a slash between them.
    ''' </summary>
    Private Shared Sub PreencheDadosUtilizador(ByVal ListaTipoUtilizador As String(), ByVal userName As String)
        Dim User As Web.Security.MembershipUser
        Dim Profession As InovarServices.EnsinoBasico.ProfessorServiceNovoLayout

        ' The membership user is fetched up front because its UserName and ProviderUserKey are
        ' needed below.
        Profession = New InovarServices.EnsinoBasico.ProfessorServiceNovoLayout()
        User = InovarServices.InovarMembership.GetUser(userName)

        ' Only these five flags are cleared. TipoUtilizadorProgramaConsulta,
        ' TipoUtilizadorProgramaCoordenadorEFA and the label keep their earlier values, so new
        ' role names are appended to any label already present.
        UserHelper.TipoUtilizadorProgramaAdministrador = False
        UserHelper.TipoUtilizadorProgramaProfessor = False
        UserHelper.TipoUtilizadorProgramaServicos = False
        UserHelper.TipoUtilizadorProgramaAluno = False
        UserHelper.TipoUtilizadorProgramaExecutivo = False

        If (UserHelper.TipoUtilizadorProgramaInovar) Then
            ' ReDim Preserve to index 0 keeps one element, which is then overwritten. Because the
            ' array is passed ByVal, only the local reference changes and the caller's array is
            ' untouched.
            ReDim Preserve ListaTipoUtilizador(0)
            ListaTipoUtilizador(0) = "SUPERVISOR"
            UserHelper.NomeUtilizador = userName
        Else
            UserHelper.NomeUtilizador = User.UserName
        End If

        ' Names are upper-cased before matching, so "Aluno" and "ALUNO" are treated alike, and
        ' unknown names are ignored. For example, PESSOAL DOCENTE then CONSULTA, starting from an
        ' empty label, give "Docente/Consulta".
        For Each TipoUtilizador As String In ListaTipoUtilizador
            Select Case UCase(TipoUtilizador.ToString())
                Case "CONSULTA"
                    UserHelper.TipoUtilizadorProgramaConsulta = True
                    ' The trimmed label decides the format: an empty one takes the bare role name,
                    ' anything else gets a slash and then the name.
                    If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                        UserHelper.TipoTipoUtilizadorPrograma = "Consulta"
                    Else
                        UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Consulta"
                    End If
                Case "SUPERVISOR"
                    UserHelper.TipoUtilizadorProgramaAdministrador = True
                    If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                        UserHelper.TipoTipoUtilizadorPrograma = "Supervisor"
                    Else
                        UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Supervisor"
                    End If
                Case "COORDENADOR EFA"
                    UserHelper.TipoUtilizadorProgramaCoordenadorEFA = True
                    If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                        UserHelper.TipoTipoUtilizadorPrograma = "CoordenadorEFA"
                    Else
                        UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/CoordenadorEFA"
                    End If
                Case "PESSOAL DOCENTE"
                    UserHelper.TipoUtilizadorProgramaProfessor = True
                    ' The teacher key is looked up from the membership ProviderUserKey after CInt
                    ' conversion, which makes this branch depend on the membership user fetched
                    ' above.
                    UserHelper.UtilizadorProgramaPKProfessor = Profession.DaPKProfessorPeloPKUtilizador(CInt(User.ProviderUserKey))
                    If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                        UserHelper.TipoTipoUtilizadorPrograma = "Docente"
                    Else
                        UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Docente"
                    End If
                Case "PESSOAL ADMINISTRATIVO"
                    UserHelper.TipoUtilizadorProgramaServicos = True
                    If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                        UserHelper.TipoTipoUtilizadorPrograma = "Administrativo"
                    Else
                        UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Administrativo"
                    End If
                Case "ALUNO"
                    UserHelper.TipoUtilizadorProgramaAluno = True
                    If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                        UserHelper.TipoTipoUtilizadorPrograma = "Aluno"
                    Else
                        UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Aluno"
                    End If
                Case "CONSELHO EXECUTIVO"
                    UserHelper.TipoUtilizadorProgramaExecutivo = True
                    If Trim(UserHelper.TipoTipoUtilizadorPrograma) = "" Then
                        UserHelper.TipoTipoUtilizadorPrograma = "Executivo"
                    Else
                        UserHelper.TipoTipoUtilizadorPrograma = UserHelper.TipoTipoUtilizadorPrograma & "/Executivo"
                    End If
            End Select
        Next

    End Sub

End Class
End Namespace
