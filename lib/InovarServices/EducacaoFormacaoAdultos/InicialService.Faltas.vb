Imports MySqlConnector
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarServices.DALDTOs

Namespace InovarServices.EducacaoFormacaoAdultos

    ' As faltas dos alunos de uma turma (secção Faltas), das ausências (Ausencia) dos sumários (Sumario)
    ' que a secção Sumários regista; "00:00" é presença. A carga de uma área é a soma das horas dos seus
    ' módulos na turma; as UFCD são a área "Formação Tecnológica" (-1).
    Partial Public Class InicialService

        ''' <summary>
        ''' Modules and absences are loaded once and then matched in memory for each student.
        ''' Modules are grouped by area, and the area load is the sum of its module hours. A
        ''' module's absences must match the student, the module key, and whether both are
        ''' "Escolar". This keeps school module 5 and UFCD module 5 apart, because their keys come
        ''' from different tables.
        ''' </summary>
        Public Shared Function GetAlunos(idTurma As Integer) As List(Of DTOAlunoInicial)
            Dim mods = Modulos(idTurma).Rows.Cast(Of DataRow)().ToList()
            Dim aus = Faltas(idTurma)
            Return Alunos(idTurma).Rows.Cast(Of DataRow)().Select(Function(a) New DTOAlunoInicial With {
                .Aluno = a("Nome").ToString(), .Ordem = a("Ordem"), .Situacao = a("Situacao").ToString(),
                .Disciplinas = mods.GroupBy(Function(m) CInt(m("IdArea"))).Select(Function(g) New DTODisciplinaAlunoInicial With {
                    .Disciplina = g.First()("Area").ToString(), .Carga = g.Sum(Function(m) CInt(m("Horas"))),
                    .Modulos = g.Select(Function(m) New DTOModuloAlunoInicial With {
                        .CodModulo = m("Codigo").ToString(), .Modulo = m("Nome").ToString(),
                        .Faltas = aus.Where(Function(f) f.Aluno = a("Fk_Aluno") AndAlso f.Modulo = m("Chave") AndAlso (f.Tipo = "Escolar") = (m("Tipo") = "Escolar")).Select(Function(f) f.Falta).ToList()}).ToList()}).ToList()}).ToList()
        End Function

        Public Shared Sub TrataJustificacao(idAusencia As Integer, justificada As Boolean)
            SQL.X(BdItem.Efa, "UPDATE Ausencia SET Justificada = @p1 WHERE Pk_Ausencia = @p0", idAusencia, justificada)
        End Sub

        Public Shared Sub TrataRecuperacao(idAusencia As Integer, recuperada As Boolean)
            SQL.X(BdItem.Efa, "UPDATE Ausencia SET Recuperada = @p1 WHERE Pk_Ausencia = @p0", idAusencia, recuperada)
        End Sub

        Friend Shared Function Bd(db As BdItem) As String
            ' The database name is taken from that item's connection string and wrapped in
            ' backquotes, so queries can join tables of another database as `db`.table.
            Return "`" & New MySqlConnectionStringBuilder(SQL.GetConnectionString(db)).Database & "`"
        End Function

        ' Os matriculados da turma: N.º de ordem na turma ou n.º de processo, conforme a configuração.
        Friend Shared Function Alunos(idTurma As Integer) As DataTable
            ' Ordem is NumOrdem when the first ConfiguracaoDiversos row has a non-zero
            ' NumOrdemTurma. With that flag at 0, or with no configuration row, it is the process
            ' number, or 0 for a student missing from IDENT. A missing situation gives "".
            Return SQL.Q(BdItem.Efa, "SELECT m.Fk_Aluno, i.Nome, IF(IFNULL((SELECT NumOrdemTurma FROM ConfiguracaoDiversos ORDER BY Pk_ConfiguracaoDiversos LIMIT 1), 0), m.NumOrdem, IFNULL(i.NumeroProcesso, 0)) AS Ordem, " &
                "IFNULL(s.Abreviatura, '') AS Situacao FROM Matricula m LEFT JOIN " & Bd(BdItem.Ident) & ".IdentAluno i ON i.Pk_IdentAluno = m.Fk_Aluno " &
                "LEFT JOIN " & Bd(BdItem.Misi) & ".SituacaoMatricula s ON s.Pk_SituacaoMatricula = m.Fk_Situacao WHERE m.Fk_Turma = @p0", idTurma)
        End Function

        ' Os módulos da turma (escolares e UFCD) com área e horas.
        Friend Shared Function Modulos(idTurma As Integer) As DataTable
            ' School modules use an inner JOIN, so a class module with no Modulo row is left out.
            ' UFCD rows use a LEFT JOIN and take area -1. The aliases of the first SELECT name the
            ' columns of both halves.
            Return SQL.Q(BdItem.Efa, "SELECT mt.Pk_ModuloTurma AS Chave, 'Escolar' AS Tipo, m.CodigoDesignativo AS Codigo, m.Designacao AS Nome, m.Fk_Disciplina AS IdArea, " &
                "IFNULL(d.Designacao, '') AS Area, IFNULL(m.Horas, 0) AS Horas FROM ModuloTurma mt JOIN Modulo m ON m.Pk_Modulo = mt.Fk_Modulo " &
                "LEFT JOIN Disciplina d ON d.Pk_Disciplina = m.Fk_Disciplina WHERE mt.Fk_Turma = @p0 UNION ALL " &
                "SELECT mu.Pk_ModuloUfcdTurma, 'Profissional', u.CodigoUFCD, u.Ufcd, -1, 'Formação Tecnológica', IFNULL(u.Horas, 0) FROM ModuloUfcdTurma mu " &
                "LEFT JOIN " & Bd(BdItem.Misi) & ".Cursos_Ufcd u ON u.Pk_CursoUfcd = mu.Fk_Modulo WHERE mu.Fk_Turma = @p0", idTurma)
        End Function

        Friend Class Ausencia
            ''' <summary>
            ''' Keeps the student, module key, type and area next to each absence, so GetAlunos can
            ''' match it without querying again.
            ''' </summary>
            Public Aluno, Modulo, IdArea As Integer, Tipo, Area As String, Falta As DTOFaltaAlunoInicial
        End Class

        ' As ausências (não presenças) dos sumários da turma, pelo módulo ou pela turma do sumário.
        Friend Shared Function Faltas(idTurma As Integer) As List(Of Ausencia)
            ' A summary belongs to the class through its own Fk_Turma, or through its module being
            ' one of the class's school modules ("Escolar") or UFCD modules (any other type). Area
            ' -1 is named "Formação Tecnológica".
            Dim t = SQL.Q(BdItem.Efa, "SELECT a.Pk_Ausencia, a.Fk_Aluno, a.HorasAusencia, a.Justificada, a.Recuperada, s.Data, s.HoraInicio, s.Fk_Modulo, " &
                "IFNULL(s.TipoModulo, '') AS TipoModulo, IFNULL(s.Fk_Disciplina, 0) AS Fk_Disciplina, IF(s.Fk_Disciplina = -1, 'Formação Tecnológica', IFNULL(d.Designacao, '')) AS Area " &
                "FROM Ausencia a JOIN Sumario s ON s.Pk_Sumario = a.Fk_Sumario LEFT JOIN Disciplina d ON d.Pk_Disciplina = s.Fk_Disciplina " &
                "WHERE s.Fk_Turma = @p0 OR (s.TipoModulo = 'Escolar' AND s.Fk_Modulo IN (SELECT Pk_ModuloTurma FROM ModuloTurma WHERE Fk_Turma = @p0)) " &
                "OR (s.TipoModulo <> 'Escolar' AND s.Fk_Modulo IN (SELECT Pk_ModuloUfcdTurma FROM ModuloUfcdTurma WHERE Fk_Turma = @p0))", idTurma)
            Dim l As New List(Of Ausencia)
            For Each r As DataRow In t.Rows
                Dim h As TimeSpan
                ' A start time that does not parse leaves h at zero, so the absence shows 00:00.
                TimeSpan.TryParse(r("HoraInicio").ToString(), h)
                ' A data leva a hora de início, para as mais recentes primeiro também no mesmo dia.
                Dim f As New DTOFaltaAlunoInicial With {.IdAusencia = r("Pk_Ausencia"), .Ausencia = r("HorasAusencia").ToString(),
                    .Justificada = r("Justificada"), .Recuperada = r("Recuperada"), .Hora = h.ToString("hh\:mm"), .Data = CDate(r("Data")).Date + h}
                ' Entries whose Horas() is 0 are skipped, so only actual absences are returned.
                If f.Horas() = 0 Then Continue For
                l.Add(New Ausencia With {.Aluno = r("Fk_Aluno"), .Modulo = r("Fk_Modulo"), .Tipo = r("TipoModulo"), .IdArea = r("Fk_Disciplina"), .Area = r("Area"), .Falta = f})
            Next
            Return l
        End Function

    End Class

End Namespace
