Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs
Imports InovarDal.DALIDENT
Imports Bd = InovarDal.SubSonicHelper.DataBaseName.SubsonicProviderHelpers

Namespace InovarServices.GLOBAL_

    Partial Public Class AlunoService

        ' Procura por número de processo ou por parte do nome, uma linha por aluno com a turma da matrícula mais
        ' recente: sem "todos os alunos", só os matriculados numa turma EFA da escola que chega ao ano lectivo.
        Public Function DaListaAlunosProcuraDataTable(idEscola As Integer, todosOsAlunos As Boolean, pesquisarNumero As Boolean, textoProcura As String, anoLectivo As Integer) As DataTable
            Dim criterio = If(pesquisarNumero, "a.NumeroProcesso = @p2", "a.Nome LIKE CONCAT('%', @p2, '%')")
            Return SQL.Q(BdItem.Ident, "SELECT a.NumeroProcesso AS Processo, a.Nome, e.NomeEscola AS Escola, YEAR(t.Inicio) AS Ano, t.Nome AS Turma, " &
                "a.Pk_IdentAluno AS PK_Aluno, t.Pk_Turma AS IDTurma FROM IdentAluno a LEFT JOIN Escola e ON e.Pk_Escola = a.Fk_Escola " &
                "LEFT JOIN `" & Bd.Efa & "`.Matricula m ON m.Pk_Matricula = (SELECT MAX(m2.Pk_Matricula) FROM `" & Bd.Efa & "`.Matricula m2 " &
                "JOIN `" & Bd.Efa & "`.Turma t2 ON t2.Pk_Turma = m2.Fk_Turma WHERE m2.Fk_Aluno = a.Pk_IdentAluno AND t2.Fk_Escola = @p0 " &
                "AND (t2.Fim IS NULL OR t2.Fim >= CONCAT(@p3, '-09-01'))) LEFT JOIN `" & Bd.Efa & "`.Turma t ON t.Pk_Turma = m.Fk_Turma " &
                "WHERE a.Fk_Escola = @p0 AND (@p1 OR m.Pk_Matricula IS NOT NULL) AND " & criterio & " ORDER BY a.Nome",
                idEscola, todosOsAlunos, Trim(textoProcura), anoLectivo)
        End Function

        ' O programa WinGA da escola não existe nesta máquina: nenhum registo actualizado.
        Public Function SincronizaDadosAlunosWinga(idEscola As Integer, nomeUtilizador As String, ip As String) As Integer
            Return 0
        End Function

        Public Function LerIdentificacao(pkAluno As Integer) As IdentAluno
            Return New IdentAluno(pkAluno)
        End Function

        ' Grava a identificação (insere quando é nova); um aluno sem número de processo fica com o seguinte da escola.
        ' Nothing quando não gravou.
        Public Function GravaAlunoEFA(aluno As IdentAluno, idEscola As Integer, novo As Boolean, nomeTipoUtilizador As String, ip As String, chave As String) As IdentAluno
            Try
                If aluno.NumeroProcesso = 0 Then
                    Dim t = SQL.Q(BdItem.Ident, "SELECT IF(@p1 > 0, (SELECT NumeroProcesso FROM IdentAluno WHERE Pk_IdentAluno = @p1), 0), " &
                                  "IFNULL(MAX(NumeroProcesso), 0) + 1 FROM IdentAluno WHERE Fk_Escola = @p0", idEscola, aluno.Pk_IdentAluno)
                    aluno.NumeroProcesso = If(IsDBNull(t.Rows(0)(0)) OrElse CInt(t.Rows(0)(0)) = 0, CInt(t.Rows(0)(1)), CInt(t.Rows(0)(0)))
                End If
                aluno.Save()
                Return aluno
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ' Os módulos da componente escolar de uma área na matrícula do aluno na turma.
        Public Function CarregaAvaliacaoAlunoEFA(pkAluno As Integer, idDisciplina As Integer, idTurma As Integer) As List(Of DTOHablitacoes)
            Return Habilitacoes(SQL.Q(BdItem.Efa, "SELECT l.Pk_LinhaMatricula, mo.Designacao, l.Data, l.AvaliacaoDescritiva FROM LinhaMatricula l " &
                "JOIN Matricula m ON m.Pk_Matricula = l.Fk_Matricula JOIN ModuloTurma mt ON mt.Pk_ModuloTurma = l.Fk_ModuloTurma " &
                "JOIN Modulo mo ON mo.Pk_Modulo = mt.Fk_Modulo WHERE m.Fk_Aluno = @p0 AND mo.Fk_Disciplina = @p1 AND m.Fk_Turma = @p2",
                pkAluno, idDisciplina, idTurma), "Escolar")
        End Function

        ' As UFCD da formação tecnológica na matrícula do aluno na turma.
        Public Function CarregaAvaliacaoAlunoProfissionalEFA(pkAluno As Integer, idTurma As Integer) As List(Of DTOHablitacoes)
            Return Habilitacoes(SQL.Q(BdItem.Efa, "SELECT l.Pk_LinhaMatriculaUfcd, CONCAT(u.CodigoUFCD, ' - ', u.Ufcd), l.Data, l.AvaliacaoDescritiva " &
                "FROM LinhaMatriculaUfcd l JOIN Matricula m ON m.Pk_Matricula = l.Fk_Matricula JOIN ModuloUfcdTurma mt ON mt.Pk_ModuloUfcdTurma = l.Fk_ModuloUfcdTurma " &
                "JOIN `" & Bd.Misi & "`.Cursos_Ufcd u ON u.Pk_CursoUfcd = mt.Fk_Modulo WHERE m.Fk_Aluno = @p0 AND m.Fk_Turma = @p1", pkAluno, idTurma), "Profissional")
        End Function

        Private Shared Function Habilitacoes(t As DataTable, tipo As String) As List(Of DTOHablitacoes)
            Return t.Rows.Cast(Of DataRow).Select(Function(r) New DTOHablitacoes With {.Pk_Matricula = CInt(r(0)), .Modulo = CStr(r(1)),
                .Data = If(IsDBNull(r(2)), "", CStr(r(2))), .Certificacao = .Data <> "", .AvaliacaoDescritivas = If(IsDBNull(r(3)), "", CStr(r(3))),
                .TipoModulo = tipo}).ToList()
        End Function

        ' As horas dos módulos certificados do aluno, por área (3000 = Formação Tecnológica, as UFCD).
        Public Function CarregaTotalHorasCertificacao(pkAluno As Integer) As DataTable
            Return SQL.Q(BdItem.Efa, "SELECT mo.Fk_Disciplina AS Pk_Disciplina, SUM(mo.Horas) AS CargaHoraria FROM LinhaMatricula l " &
                "JOIN Matricula m ON m.Pk_Matricula = l.Fk_Matricula JOIN ModuloTurma mt ON mt.Pk_ModuloTurma = l.Fk_ModuloTurma " &
                "JOIN Modulo mo ON mo.Pk_Modulo = mt.Fk_Modulo WHERE m.Fk_Aluno = @p0 AND l.Data <> '' GROUP BY mo.Fk_Disciplina " &
                "UNION ALL SELECT 3000, SUM(u.Horas) FROM LinhaMatriculaUfcd l JOIN Matricula m ON m.Pk_Matricula = l.Fk_Matricula " &
                "JOIN ModuloUfcdTurma mt ON mt.Pk_ModuloUfcdTurma = l.Fk_ModuloUfcdTurma JOIN `" & Bd.Misi & "`.Cursos_Ufcd u ON u.Pk_CursoUfcd = mt.Fk_Modulo " &
                "WHERE m.Fk_Aluno = @p0 AND l.Data <> '' HAVING COUNT(*) > 0", pkAluno)
        End Function

    End Class

End Namespace
