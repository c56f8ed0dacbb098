Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.GLOBAL_

    ' O envio das turmas e dos seus alunos ao servidor do SIGE 2 (JActualizaTurmasSige).
    Partial Public Class Sige2Service

        ''' <summary>
        ''' Checks the connection with an empty address, where Sige3Service passes the configured
        ''' one.
        ''' </summary>
        Public Function VerificaLigacaoSigeOK() As Boolean
            Return Sige.SigeServidor.Liga("")
        End Function

        ''' <summary>
        ''' The last parameter is not used; the result is the number of students sent, 0 when the
        ''' class does not exist.
        ''' </summary>
        Public Function ActualizaDadosAlunosTurmasSigeEFA(pkTurma As Integer, abreviaturaEscola As String, x As Integer) As Integer
            Return EnviaTurma("", abreviaturaEscola, pkTurma)
        End Function

        Public Sub ColocaAlunosSemTurma()
            Sige.SigeServidor.ColocaAlunosSemTurma("")
        End Sub

        ' Envia a turma com os seus alunos matriculados (nome e processo); devolve quantos.
        Friend Shared Function EnviaTurma(url As String, abreviatura As String, pkTurma As Integer) As Integer
            ' The class's Designacao and Nome make up the label sent, joined as "Designacao -
            ' Nome".
            Dim t = SQL.Q(BdItem.Efa, "SELECT Nome, Designacao FROM Turma WHERE Pk_Turma = @p0", pkTurma)
            ' An unknown class sends nothing and counts 0.
            If t.Rows.Count = 0 Then Return 0
            Dim alunos As New List(Of String)
            ' Enrolments come from the EFA base and names from IDENT, so there is one identity
            ' query per enrolment; a student enrolled twice in the class is listed twice.
            For Each m As DataRow In SQL.Q(BdItem.Efa, "SELECT Fk_Aluno FROM Matricula WHERE Fk_Turma = @p0", pkTurma).Rows
                For Each a As DataRow In SQL.Q(BdItem.Ident, "SELECT NumeroProcesso, Nome FROM IdentAluno WHERE Pk_IdentAluno = @p0", m(0)).Rows
                    ' Each entry is the process number, a space and the name; for example, process
                    ' 12 gives "12 " followed by the name.
                    alunos.Add(a("NumeroProcesso") & " " & a("Nome"))
                Next
            Next
            Sige.SigeServidor.EnviaTurma(url, abreviatura, t.Rows(0)("Designacao") & " - " & t.Rows(0)("Nome"), alunos)
            ' Counts the lines built, duplicates included; enrolments whose student has no IDENT
            ' record are left out.
            Return alunos.Count
        End Function

    End Class

End Namespace
