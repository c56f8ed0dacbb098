Imports System.Globalization
Imports System.Web.Security
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.GLOBAL_

    Partial Public Class UtilizadorService

        ' Cada professor (IDENT) sem utilizador ganha um, com o perfil "PESSOAL DOCENTE" e ligado a ele: login
        ' nome.apelido (com o número do professor se já houver), senha inicial igual ao login. Devolve quantos.
        Public Function SincronizaProfessoresUtilizadores(idEscola As Integer, nomeTipoUtilizador As String, ip As String, x As Boolean) As Integer
            Dim n = 0
            For Each r As DataRow In SQL.Q(BdItem.Ident, "SELECT Pk_Professor, Nome FROM Professor WHERE Apagado = 0 AND Pk_Professor NOT IN (SELECT Fk_Professor FROM LigacaoUtilizadorProfessor)").Rows
                Dim login = LoginDoNome(CStr(If(IsDBNull(r("Nome")), "", r("Nome"))))
                If login = "" OrElse Membership.GetUser(login, False) IsNot Nothing Then login &= r("Pk_Professor")
                Dim u = InovarMembership.CreateUser(login, login, "no.email@nowhere.com")
                Roles.AddUserToRole(login, "PESSOAL DOCENTE")
                SQL.X(BdItem.Ident, "INSERT INTO LigacaoUtilizadorProfessor (Fk_Utilizador, Fk_Professor) VALUES (@p0, @p1)", u.ProviderUserKey, r("Pk_Professor"))
                n += 1
            Next
            Return n
        End Function

        ' O pessoal vem primeiro da base de dados do programa de pessoal (GestRec, InovarPessoal), depois
        ' sincronizam-se os professores com os utilizadores. Devolve quantos registos mudaram.
        Public Function RecuperaActualizaDadosGestRec(idEscola As Integer, temGestRecP As Boolean, nomeTipoUtilizador As String, ip As String, x As Boolean, y As Boolean) As Integer
            Return RecuperaPessoal("GestRec") + SincronizaProfessoresUtilizadores(idEscola, nomeTipoUtilizador, ip, x)
        End Function

        Public Function RecuperaActualizaDadosGalmelioPessoal(idEscola As Integer, nomeTipoUtilizador As String, ip As String, x As Boolean, y As Boolean) As Integer
            Return RecuperaPessoal("Pessoal") + SincronizaProfessoresUtilizadores(idEscola, nomeTipoUtilizador, ip, x)
        End Function

        ' Cada docente do pessoal (tabela Pessoal do fornecedor dado) que ainda não é professor (IDENT, pelo número de
        ' contribuinte; sem ele não se reconhece) passa a sê-lo; os professores que já o são ficam com o nome do pessoal.
        Private Shared Function RecuperaPessoal(fornecedor As String) As Integer
            Dim n = 0
            For Each r As DataRow In New SubSonic.Query("Pessoal", fornecedor).WHERE("Docente", True).ExecuteDataSet().Tables(0).Rows
                If CStr(r("NumeroContribuinte")) = "" Then Continue For
                Dim nomes = SQL.Q(BdItem.Ident, "SELECT Nome FROM Professor WHERE NumeroContribuinte = @p0", r("NumeroContribuinte")).Rows.Cast(Of DataRow).Select(Function(p) p("Nome")).ToList()
                If nomes.Count = 0 Then
                    SQL.X(BdItem.Ident, "INSERT INTO Professor (Nome, NumeroContribuinte) VALUES (@p0, @p1)", r("Nome"), r("NumeroContribuinte"))
                    n += 1
                ElseIf nomes.Any(Function(nome) Not r("Nome").Equals(nome)) Then
                    SQL.X(BdItem.Ident, "UPDATE Professor SET Nome = @p0 WHERE NumeroContribuinte = @p1", r("Nome"), r("NumeroContribuinte"))
                    n += 1
                End If
            Next
            Return n
        End Function

        ' "Maria da Silva Santos" dá "maria.santos"
        Private Shared Function LoginDoNome(nome As String) As String
            Dim limpo = New String(nome.Normalize(Text.NormalizationForm.FormD).Where(Function(c) CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark).ToArray())
            Dim p = limpo.ToLower().Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) New String(s.Where(AddressOf Char.IsLetterOrDigit).ToArray())).Where(Function(s) s <> "").ToList()
            Return If(p.Count = 0, "", If(p.Count = 1, p(0), p.First() & "." & p.Last()))
        End Function

    End Class

End Namespace
