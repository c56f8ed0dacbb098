Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs

Namespace InovarServices.EducacaoFormacaoAdultos

    ' Os docentes do programa (MenuDiversosDocentes, JAdiconarDocente, JEditarDocente): Pk_Docente é o professor no IDENT.
    Partial Public Class DiversosService

        Public Function DaDocentes() As List(Of DTODocentes)
            ' The EFA Docente table stores only professor keys; the list comes from IDENT, so a
            ' professor who is deleted there or missing from it is left out, and the result keeps
            ' IDENT's alphabetical order.
            Dim ids = SQL.Q(BdItem.Efa, "SELECT Fk_Professor FROM Docente").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToList()
            ' Processo in each returned DTO is IDENT's NumeroProcesso, not the Processo column of
            ' Docente.
            Return LoadDocentesParaPesquisa().Where(Function(d) ids.Contains(d.Pk_Docente)).ToList()
        End Function

        Public Sub ApagaDocente(dto As DTODocentes)
            ' Removes every Docente row for that professor, because the DTO's Pk_Docente holds the
            ' professor key and not the Docente row key.
            SQL.X(BdItem.Efa, "DELETE FROM Docente WHERE Fk_Professor = @p0", dto.Pk_Docente)
        End Sub

        Public Function VerificaGestReq() As Boolean
            Dim c = DaConfiguracoes()
            ' Gives False when there is no configuration row; otherwise True if either of the two
            ' flags is set.
            Return c IsNot Nothing AndAlso (c.GestRec OrElse c.GestRecP)
        End Function

        Public Function VerificaDocenteJaExistente(processo As Integer) As Boolean
            Return SQL.Q(BdItem.Efa, "SELECT 1 FROM Docente WHERE Processo = @p0", processo).Rows.Count > 0
        End Function

        Public Sub GuardaDocente(pk As Integer, pkDocente As Integer, processo As Integer)
            ' pk is the Docente row's own key: 0 adds a row, and any other value rewrites the
            ' professor and processo of that row.
            If pk = 0 Then
                SQL.X(BdItem.Efa, "INSERT INTO Docente (Fk_Professor, Processo) VALUES (@p0, @p1)", pkDocente, processo)
            Else
                SQL.X(BdItem.Efa, "UPDATE Docente SET Fk_Professor = @p0, Processo = @p1 WHERE Pk_Docente = @p2", pkDocente, processo, pk)
            End If
        End Sub

        ' Os professores do IDENT (não apagados), por nome.
        Public Function LoadDocentesParaPesquisa() As List(Of DTODocentes)
            Dim l As New List(Of DTODocentes)
            For Each r As DataRow In SQL.Q(BdItem.Ident, "SELECT * FROM Professor WHERE Apagado = 0 ORDER BY Nome").Rows
                Dim nif As Integer
                ' Text that isn't a whole number leaves NIF at 0.
                Integer.TryParse(CStr(r("NumeroContribuinte")), nif)
                ' Only Nome, NomeReduzido and Email turn NULL into ""; the other columns are taken
                ' as they come.
                l.Add(New DTODocentes With {.Pk_Docente = r("Pk_Professor"), .Processo = r("NumeroProcesso"), .Nome = If(IsDBNull(r("Nome")), "", r("Nome")),
                      .NomeReduzido = If(IsDBNull(r("NomeReduzido")), "", r("NomeReduzido")), .NIF = nif, .BI = r("BI"),
                      .Email = If(IsDBNull(r("Email")), "", r("Email")), .Telefone = r("Telefone")})
            Next
            Return l
        End Function

        Public Sub SaveDocenteIDENT(pkDocente As Integer, nome As String, nomeReduzido As String, nif As String, bi As String, email As String, telefone As String)
            ' Writes straight to IDENT's Professor by its key, so the change shows everywhere that
            ' professor is used; the NIF is stored as the text given.
            SQL.X(BdItem.Ident, "UPDATE Professor SET Nome = @p0, NomeReduzido = @p1, NumeroContribuinte = @p2, BI = @p3, Email = @p4, Telefone = @p5 WHERE Pk_Professor = @p6",
                  nome, nomeReduzido, nif, bi, email, telefone, pkDocente)
        End Sub

    End Class

End Namespace
