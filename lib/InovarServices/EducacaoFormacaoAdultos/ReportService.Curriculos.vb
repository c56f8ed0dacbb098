Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    ' Os mapas de horas dos Currículos (EFA03 a EFA07), dos sumários da turma: as horas dadas (fim - início) contam
    ' para o professor do sumário e, menos as ausências não recuperadas, para cada aluno matriculado. Áreas: as da
    ' turma, -1 = Formação Tecnológica; 13 e 14 são o PRA (que excluirPRA tira).
    Partial Public Class ReportService

        ' Por professor: Docente, NIF (comNifs), Horas e, com cargos, as horas da componente não letiva (Cargos).
        Public Function DaDadosReportEFA03(pkTurma As Integer, inicio As DateTime, fim As DateTime, comNifs As Boolean, incluirCargos As Boolean, excluirPRA As Boolean) As DataTable
            ' Builds the hour maps from one list of lessons per class read by AulasRelatorio, each
            ' lesson being a summary with its length in hours. Professor maps (EFA03, EFA07) sum
            ' those hours per teacher and get names through ProfessoresRelatorio. Student maps
            ' (04, 05, 06) go through MapaAlunosRelatorio, which receives the column names and a
            ' function sending each lesson to a column index, or to -1 to drop it. Date ranges,
            ' listed days and the year are applied either by filtering the lesson list or inside
            ' that selector; here both ends of the range count, as whole days.
            Dim aulas = AulasRelatorio(pkTurma, excluirPRA).Where(Function(a) a.Data >= inicio.Date AndAlso a.Data <= fim.Date).ToList()
            ' @p3 is the incluirCargos flag itself, so with it False no row passes and the
            ' dictionary is empty; hours are seconds over 3600, e.g. 09:00 to 10:30 gives 5400 /
            ' 3600 = 1.5.
            Dim cargos = SQL.Q(BdItem.Efa, "SELECT Fk_Professor, SUM(TIME_TO_SEC(TIMEDIFF(HoraFim, HoraInicio))) / 3600 AS Horas FROM SumarioCargo " &
                "WHERE Fk_Turma = @p0 AND Data BETWEEN @p1 AND @p2 AND @p3 GROUP BY Fk_Professor", pkTurma, inicio.Date, fim.Date, incluirCargos).Rows.Cast(Of DataRow) _
                .ToDictionary(Function(r) CInt(r(0)), Function(r) CDbl(r(1)))
            ' Columns depend on comNifs and incluirCargos, so readers of this table must look
            ' columns up by name.
            Dim t As New DataTable
            t.Columns.Add("Docente")
            If comNifs Then t.Columns.Add("NIF")
            t.Columns.Add("Horas", GetType(Double))
            If incluirCargos Then t.Columns.Add("Cargos", GetType(Double))
            ' Teachers come from both lessons and roles, so one with only role hours still gets a
            ' row, with Horas 0.
            For Each p In ProfessoresRelatorio(aulas.Select(Function(a) a.Prof).Concat(cargos.Keys))
                Dim r = t.Rows.Add(p("Nome"))
                If comNifs Then r("NIF") = p("NumeroContribuinte")
                r("Horas") = Math.Round(aulas.Where(Function(a) a.Prof = p("Pk_Professor")).Sum(Function(a) a.Horas), 2)
                ' A teacher with lessons but no role rows gets 0 here.
                If incluirCargos Then r("Cargos") = Math.Round(If(cargos.ContainsKey(p("Pk_Professor")), cargos(p("Pk_Professor")), 0), 2)
            Next
            Return t
        End Function

        ' Por aluno: Processo, Nome, Disc1… (as áreas de DaDisciplinasDaTurma, sem o PRA com excluirPRA, até 8) e Total.
        Public Function DaDadosReport04(pkTurma As Integer, inicio As Date, fim As Date, excluirPRA As Boolean, Optional outro As Boolean = False) As DataTable
            ' Only the first eight areas get a column; lessons of a ninth or later area map to -1
            ' in MapaAlunosRelatorio and so are left out of Total as well.
            Dim areas = DaDisciplinasDaTurma(pkTurma).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).Where(Function(d) Not (excluirPRA AndAlso (d = 13 OrElse d = 14))).Take(8).ToList()
            Dim aulas = AulasRelatorio(pkTurma, excluirPRA).Where(Function(a) a.Data >= inicio.Date AndAlso a.Data <= fim.Date).ToList()
            ' Column DiscN holds the area at position N-1 of areas, which is the index IndexOf
            ' returns for a lesson's discipline.
            Return MapaAlunosRelatorio(pkTurma, aulas, areas.Select(Function(d, i) "Disc" & (i + 1)), Function(a) areas.IndexOf(a.Disc), False)
        End Function

        ' Column 0 is the subject id (13 and 14 are PRA); column 1 is the name.
        Public Function DaDisciplinasDaTurma(pkTurma As Integer) As DataTable
            Dim t As New DataTable
            t.Columns.Add("Pk_Disciplina", GetType(Integer))
            t.Columns.Add("Disciplina")
            For Each d In New EFAService().DaDisciplinasPorTurma(pkTurma)
                t.Rows.Add(d.Pk_Disciplina, d.Disciplina)
            Next
            ' The -1 area is added only when the class has at least one ModuloUfcdTurma row.
            If SQL.Q(BdItem.Efa, "SELECT 1 FROM ModuloUfcdTurma WHERE Fk_Turma = @p0 LIMIT 1", pkTurma).Rows.Count > 0 Then t.Rows.Add(-1, "Formação Tecnológica")
            Return t
        End Function

        ' Por aluno: Processo, Nome, Dia1… (os dias dados), Total e, com diasReceber, os dias com presença (DiasReceber).
        Public Function DaDadosReport05(pkTurma As Integer, dias As List(Of Date), diasReceber As Boolean, excluirPRA As Boolean, outro As Boolean) As DataTable
            ' Lessons are matched by exact date, so each entry of dias must carry no time of day;
            ' lessons on days not listed are dropped, and if a day is listed twice only its first
            ' column gets hours.
            Return MapaAlunosRelatorio(pkTurma, AulasRelatorio(pkTurma, excluirPRA), dias.Select(Function(d, i) "Dia" & (i + 1)), Function(a) dias.IndexOf(a.Data), diasReceber)
        End Function

        ' Por aluno: Processo, Nome, Mes1 a Mes12 do ano e Total.
        Public Function DaDadosReport06(pkTurma As Integer, ano As Integer, outro As Boolean) As DataTable
            ' Lessons outside the year go to -1; a March lesson goes to index 2, which is column
            ' Mes3.
            Return MapaAlunosRelatorio(pkTurma, AulasRelatorio(pkTurma, False), Enumerable.Range(1, 12).Select(Function(m) "Mes" & m), Function(a) If(a.Data.Year = ano, a.Data.Month - 1, -1), False)
        End Function

        ' Por professor: Docente, Mes1 a Mes12 do ano e Total.
        Public Function DaDadosReport07(pkTurma As Integer, ano As Integer) As DataTable
            ' The year is filtered here, so each month column and Total cover only that year.
            Dim aulas = AulasRelatorio(pkTurma, False).Where(Function(a) a.Data.Year = ano).ToList()
            Dim t As New DataTable
            t.Columns.Add("Docente")
            For m = 1 To 12 : t.Columns.Add("Mes" & m, GetType(Double)) : Next
            t.Columns.Add("Total", GetType(Double))
            For Each p In ProfessoresRelatorio(aulas.Select(Function(a) a.Prof))
                Dim r = t.Rows.Add(p("Nome"))
                For m = 1 To 12
                    r("Mes" & m) = Math.Round(aulas.Where(Function(a) a.Prof = p("Pk_Professor") AndAlso a.Data.Month = m).Sum(Function(a) a.Horas), 2)
                Next
                r("Total") = Math.Round(aulas.Where(Function(a) a.Prof = p("Pk_Professor")).Sum(Function(a) a.Horas), 2)
            Next
            Return t
        End Function

        ''' <summary>
        ''' One summary as counted by these maps: its key, area, teacher, day and length in hours.
        ''' </summary>
        Private Class AulaRelatorio
            Public Pk, Disc, Prof As Integer, Data As Date, Horas As Double
        End Class

        Private Shared Function AulasRelatorio(pkTurma As Integer, excluirPRA As Boolean) As List(Of AulaRelatorio)
            ' With excluirPRA False the NOT clause is always true, so areas 13 and 14 stay; a NULL
            ' length, as TIMEDIFF gives when a time is missing, counts as 0 hours. The date is cut
            ' to the day so comparisons with Date values match.
            Return SQL.Q(BdItem.Efa, "SELECT Pk_Sumario, Data, Fk_Disciplina, Fk_Professor, TIME_TO_SEC(TIMEDIFF(HoraFim, HoraInicio)) / 3600 AS Horas FROM Sumario " &
                "WHERE Fk_Turma = @p0 AND NOT (@p1 AND Fk_Disciplina IN (13, 14))", pkTurma, excluirPRA).Rows.Cast(Of DataRow).Select(Function(r) New AulaRelatorio With {
                .Pk = r(0), .Data = CDate(r(1)).Date, .Disc = r(2), .Prof = r(3), .Horas = If(IsDBNull(r(4)), 0, CDbl(r(4)))}).ToList()
        End Function

        ' Os professores (Pk_Professor, Nome, NumeroContribuinte) por nome.
        Private Shared Function ProfessoresRelatorio(ids As IEnumerable(Of Integer)) As IEnumerable(Of DataRow)
            ' All teachers are read in name order and filtered in memory against the distinct ids;
            ' an id with no Professor row has no line in the report.
            Dim l = ids.Distinct().ToList()
            Return SQL.Q(BdItem.Ident, "SELECT Pk_Professor, Nome, NumeroContribuinte FROM Professor ORDER BY Nome").Rows.Cast(Of DataRow).Where(Function(r) l.Contains(r(0)))
        End Function

        ' Uma linha por aluno matriculado, com as horas frequentadas nas colunas (coluna(aula): o índice, -1 = nenhuma) e o total.
        Private Shared Function MapaAlunosRelatorio(pkTurma As Integer, aulas As List(Of AulaRelatorio), colunas As IEnumerable(Of String), coluna As Func(Of AulaRelatorio, Integer), diasReceber As Boolean) As DataTable
            Dim nomes = colunas.ToList()
            ' Only absences not recovered are summed, per summary and student, under a key such as
            ' "57/301" (summary/student), built the same way as the lookup below.
            Dim faltas = SQL.Q(BdItem.Efa, "SELECT a.Fk_Sumario, a.Fk_Aluno, SUM(TIME_TO_SEC(a.HorasAusencia)) / 3600 FROM Ausencia a JOIN Sumario s ON s.Pk_Sumario = a.Fk_Sumario " &
                "WHERE s.Fk_Turma = @p0 AND a.Recuperada = 0 GROUP BY a.Fk_Sumario, a.Fk_Aluno", pkTurma).Rows.Cast(Of DataRow).ToDictionary(Function(r) r(0) & "/" & r(1), Function(r) CDbl(r(2)))
            Dim t As New DataTable
            t.Columns.Add("Processo", GetType(Integer))
            t.Columns.Add("Nome")
            For Each c In nomes : t.Columns.Add(c, GetType(Double)) : Next
            t.Columns.Add("Total", GetType(Double))
            If diasReceber Then t.Columns.Add("DiasReceber", GetType(Integer))
            ' Every enrolment of the class is listed, whatever its situation, sorted by the
            ' student's name.
            For Each al As DataRow In SQL.Q(BdItem.Efa, "SELECT m.Fk_Aluno, IFNULL(i.NumeroProcesso, 0), IFNULL(i.Nome, '') AS Nome FROM Matricula m LEFT JOIN " &
                    BdCurriculos.Nome(BdItem.Ident) & ".IdentAluno i ON i.Pk_IdentAluno = m.Fk_Aluno WHERE m.Fk_Turma = @p0 ORDER BY Nome", pkTurma).Rows
                ' One accumulator per column, fresh for each student.
                Dim v(nomes.Count - 1) As Double
                For Each a In aulas
                    Dim i = coluna(a), f As Double
                    If i < 0 Then Continue For
                    ' On a miss TryGetValue sets f to 0, so an absence from an earlier lesson
                    ' never carries over.
                    faltas.TryGetValue(a.Pk & "/" & al(0), f)
                    ' Absence is capped at the lesson's length: a 1.5 h lesson with 0.5 h absent
                    ' adds 1, with 2 h absent adds 0.
                    v(i) += Math.Max(0, a.Horas - f)
                Next
                Dim r = t.Rows.Add(al(1), al(2))
                For i = 0 To nomes.Count - 1 : r(nomes(i)) = Math.Round(v(i), 2) : Next
                ' Total rounds the raw sum, so it can differ by 0.01 from adding the rounded
                ' columns.
                r("Total") = Math.Round(v.Sum(), 2)
                ' Counts columns with any attended hours; with the Dia columns this is the number
                ' of days present.
                If diasReceber Then r("DiasReceber") = v.Count(Function(x) x > 0)
            Next
            Return t
        End Function

    End Class

End Namespace
