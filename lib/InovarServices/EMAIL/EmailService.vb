Imports System.Net
Imports System.Net.Mail
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports InovarServices.EducacaoFormacaoAdultos

Namespace InovarServices.EMAIL

    ' O correio do programa por SMTP, com o servidor da configuração da escola.
    Public Class EmailService

        ' Manda a convocatória (data, hora, sala, ordem de trabalhos) a cada professor da turma com email, uma mensagem
        ' a cada um, em nome da escola. Devolve "" quando correu bem, senão o erro.
        Public Function EnviaConvocatoriaAosProfsDaTurmaEFA(pkActa As Integer, servidorSMTP As String, loginSMTP As String, passwordSMTP As String, enableSSL As Boolean, porta As String) As String
            ' Any failure, from loading the acta to a failed send, lands in the Catch, and its
            ' message is returned in place of "".
            Try
                Dim a As New EquipaPedagogicaActas(pkActa)
                Dim t As New Turma(a.Fk_Turma)
                ' escola(0) is NomeEscola, the closing line of the body, and escola(1) is Email,
                ' the sender of every message; a school with no row fails here and ends in the
                ' Catch.
                Dim escola = SQL.Q(BdItem.Ident, "SELECT NomeEscola, Email FROM Escola WHERE Pk_Escola = @p0", t.Fk_Escola).Rows(0)
                ' A Fk_Sala that matches no room gives Nothing, and the body then leaves out the
                ' room clause.
                Dim sala = SalasService.DaListaDeSalas(New List(Of Integer) From {a.Fk_Sala}).FirstOrDefault
                Dim pontos = New EquipaPedagogicaActasOrdemTrabalhosCollection().Where(EquipaPedagogicaActasOrdemTrabalhos.Columns.Fk_EquipaPedagogicaActas, pkActa).Load()
                ' The body is built once and shared by all messages; points are numbered from 1 in
                ' load order, so two points "Notas" and "Faltas" become "1. Notas" and "2. Faltas"
                ' on their own lines.
                Dim corpo = "Convocam-se os professores da turma " & t.Nome & " para a reunião do conselho de turma, no dia " & a.Data.To_ddmmyyyy_ZeroPadded & ", às " & a.Hora &
                    If(sala Is Nothing, "", ", na sala " & sala.Abreviatura) & ", com a seguinte ordem de trabalhos:" & vbCrLf &
                    String.Join(vbCrLf, pontos.Select(Function(p, i) (i + 1) & ". " & p.OrdemTrabalhos)) & vbCrLf & vbCrLf & escola(0).ToString
                Dim enviadas = 0
                ' An empty porta falls back to 25, otherwise CInt must parse it; one client serves
                ' every recipient.
                Using s As New SmtpClient(servidorSMTP, If(String.IsNullOrEmpty(porta), 25, CInt(porta))) With {.EnableSsl = enableSSL}
                    If Not String.IsNullOrEmpty(loginSMTP) Then s.Credentials = New NetworkCredential(loginSMTP, passwordSMTP)
                    For Each p In New DocenteService().GetListProfessoresTurma(a.Fk_Turma)
                        Dim endereco = SQL.Q(BdItem.Ident, "SELECT IFNULL(Email, '') FROM Professor WHERE Pk_Professor = @p0", p.Pk_Professor).Rows(0)(0).ToString
                        ' A NULL Email comes back as '' through IFNULL, so professors without an
                        ' address are skipped and not counted.
                        If endereco = "" Then Continue For
                        Using m As New MailMessage(escola(1).ToString, endereco, "Convocatória - " & t.Nome, corpo)
                            s.Send(m)
                        End Using
                        ' Counted only once Send returns; a failure mid-loop leaves earlier
                        ' messages sent and returns the error.
                        enviadas += 1
                    Next
                End Using
                ' With no address at all nothing is sent and a non-empty text is returned, so the
                ' caller sees failure without any exception.
                Return If(enviadas = 0, "Nenhum professor da turma tem email.", "")
            Catch ex As Exception
                Return ex.Message
            End Try
        End Function

    End Class

End Namespace
