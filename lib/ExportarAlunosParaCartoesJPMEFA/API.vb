Imports System.IO
Imports MySqlConnector

Namespace ExportarAlunosParaCartoesJPMEFA

    ' Os alunos escolhidos para os cartões JPM num ficheiro de texto (UTF-8), uma linha por aluno:
    ' processo;nome;turma;data de nascimento (dd-MM-aaaa), pelo nome.
    Public Class API
        ''' <summary>
        ''' Two connection strings: student rows are read through _ident and the class name through
        ''' _efa, and each query opens and closes its own connection.
        ''' </summary>
        Private ReadOnly _ident As String, _efa As String

        Public Sub New(connIdent As String, connEfa As String)
            _ident = connIdent
            _efa = connEfa
        End Sub

        ' Devolve o caminho do ficheiro escrito.
        Public Function ListarCaminhoFicheiro(idsAlunos As List(Of Integer), idTurma As Integer) As String
            Dim turma = CStr(If(Tabela(_efa, "SELECT Nome FROM Turma WHERE Pk_Turma = @p0", idTurma).Rows.Cast(Of DataRow).Select(Function(r) r(0)).FirstOrDefault(), ""))
            ' One placeholder per id, numbered the way Tabela binds them, so ids {12, 40} give
            ' "@p0,@p1". An empty list gives "", and the query then uses IN (NULL), which matches
            ' no row and leaves the file empty.
            Dim ps = String.Join(",", idsAlunos.Select(Function(x, i) "@p" & i))
            Dim alunos = Tabela(_ident, "SELECT NumeroProcesso, Nome, Nascimento FROM IdentAluno WHERE Pk_IdentAluno IN (" & If(ps = "", "NULL", ps) & ") ORDER BY Nome", idsAlunos.Cast(Of Object).ToArray())
            ' A fresh GUID in the name keeps repeated exports from overwriting each other's file
            ' in the temp folder.
            Dim caminho = Path.Combine(Path.GetTempPath(), "ALUNOS_" & Guid.NewGuid().ToString("N") & ".TXT")
            File.WriteAllLines(caminho, alunos.Rows.Cast(Of DataRow).Select(Function(r) String.Join(";", r(0), r(1), turma, If(IsDBNull(r(2)), "", CDate(r(2)).ToString("dd-MM-yyyy")))))
            Return caminho
        End Function

        Private Shared Function Tabela(cs As String, sql As String, ParamArray valores As Object()) As DataTable
            Dim t As New DataTable
            Using c As New MySqlConnection(cs), cmd As New MySqlCommand(sql, c), a As New MySqlDataAdapter(cmd)
                For i = 0 To valores.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, valores(i))
                Next
                a.Fill(t)
            End Using
            Return t
        End Function

    End Class

End Namespace
