Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    ' Os dados dos mapas EFA15 (horas frequentadas por área, com percentagem e tempos) e EFA16 (faltas por módulo de
    ' uma área) de uma turma entre duas datas: horas dadas = duração dos sumários; frequentadas = dadas menos as
    ' ausências não recuperadas; um tempo tem numMinutos minutos. As UFCD são a área "Formação Tecnológica".
    Public Class EFA015e16
        ''' <summary>
        ''' Header texts filled by Generate: course, turma name, "start year/end year", and the two
        ''' limit dates as dd-MM-yyyy.
        ''' </summary>
        Public curso, nomeTurma, anos, sInicio, sTermo As String
        ''' <summary>
        ''' The areas in order of creation (school areas by name, then "Formação Tecnológica");
        ''' ReportTable15 uses the first five by position.
        ''' </summary>
        Public lDisciplinas As New List(Of Disciplina)
        Public lAlunos As New List(Of Aluno)
        ''' <summary>
        ''' Minutes in one tempo; it divides the attended minutes into tempos, so 0 gives an
        ''' infinite or NaN result rather than an error.
        ''' </summary>
        Private minutosPorTempo As Integer
        Private aulas As New List(Of Aula)
        ' "sumário/aluno" → minutos em falta
        Private faltas As New Dictionary(Of String, Integer)

        Public Class Modulo
            Public codigo As String
            ''' <summary>
            ''' escolar and chave together identify a module, since keys from ModuloTurma and
            ''' ModuloUfcdTurma are separate number ranges that may overlap.
            ''' </summary>
            Friend escolar As Boolean, chave As Integer
        End Class

        Public Class Disciplina
            Public nome, Abreviatura As String
            Public Modulos As New List(Of Modulo)
            Friend chave As Integer
        End Class

        Public Class Aluno
            Public nome As String, numero As Integer
            ''' <summary>
            ''' Every Aluno points to the same lDisciplinas list, not to a copy.
            ''' </summary>
            Public disciplinas As List(Of Disciplina)
            Friend chave As Integer
        End Class

        Private Class Aula
            ''' <summary>
            ''' disciplina is the area key (-1 for UFCD), modulo is the sumário's turma-module key,
            ''' and minutos is the session length.
            ''' </summary>
            Public chave, disciplina, modulo, minutos As Integer, escolar As Boolean
        End Class

        Public Sub Generate(fkTurma As Integer, inicio As Date, termo As Date, numMinutos As Integer, Optional porDisciplina As Boolean = False)
            minutosPorTempo = numMinutos
            ' Rows(0) throws when the turma does not exist.
            Dim t = SQL.Q(BdItem.Efa, "SELECT t.*, IFNULL(c.Designacao, '') AS Curso FROM Turma t LEFT JOIN Curso c ON c.Pk_Curso = t.Fk_Curso WHERE t.Pk_Turma = @p0", fkTurma).Rows(0)
            curso = t("Curso")
            nomeTurma = Trim(t("Nome").ToString() & " " & t("Designacao").ToString())
            anos = CDate(t("Inicio")).Year & "/" & CDate(t("Fim")).Year
            sInicio = inicio.ToString("dd-MM-yyyy")
            sTermo = termo.ToString("dd-MM-yyyy")

            For Each r As DataRow In SQL.Q(BdItem.Efa, "SELECT mt.Pk_ModuloTurma, IFNULL(m.CodigoDesignativo, ''), IFNULL(m.Fk_Disciplina, 0), IFNULL(d.Designacao, '') FROM ModuloTurma mt " &
                    "JOIN Modulo m ON m.Pk_Modulo = mt.Fk_Modulo LEFT JOIN Disciplina d ON d.Pk_Disciplina = m.Fk_Disciplina WHERE mt.Fk_Turma = @p0 ORDER BY 4, 2", fkTurma).Rows
                ' ORDER BY 4, 2 sorts by area name, then by code, so areas are created in name
                ' order; a module with no area falls into key 0 with an empty name.
                Area(r(2), r(3)).Modulos.Add(New Modulo With {.codigo = r(1), .escolar = True, .chave = r(0)})
            Next
            For Each r As DataRow In SQL.Q(BdItem.Efa, "SELECT mu.Pk_ModuloUfcdTurma, IFNULL(u.CodigoUFCD, '') FROM ModuloUfcdTurma mu LEFT JOIN " & InicialService.Bd(BdItem.Misi) &
                    ".Cursos_Ufcd u ON u.Pk_CursoUfcd = mu.Fk_Modulo WHERE mu.Fk_Turma = @p0 ORDER BY 2", fkTurma).Rows
                ' Every UFCD goes into the single area with key -1, created after all school
                ' areas, so it always comes after them.
                Area(-1, "Formação Tecnológica").Modulos.Add(New Modulo With {.codigo = r(1), .chave = r(0)})
            Next
            ' A turma with a reference code but no UFCD still gets the empty "Formação
            ' Tecnológica" area, so its columns appear in the maps.
            If t("CodigoReferenciaUFCD") <> 0 Then Area(-1, "Formação Tecnológica")

            For Each r As DataRow In SQL.Q(BdItem.Efa, "SELECT m.Fk_Aluno, IFNULL(i.Nome, ''), IFNULL(i.NumeroProcesso, 0) FROM Matricula m LEFT JOIN " & InicialService.Bd(BdItem.Ident) &
                    ".IdentAluno i ON i.Pk_IdentAluno = m.Fk_Aluno WHERE m.Fk_Turma = @p0 ORDER BY 2", fkTurma).Rows
                lAlunos.Add(New Aluno With {.chave = r(0), .nome = r(1), .numero = r(2), .disciplinas = lDisciplinas})
            Next

            ' The same FROM/WHERE tail is used for the sessions and for the absence subquery, so
            ' both cover exactly the same sumários; BETWEEN includes both limit days.
            Dim daTurma = SumarioService.DeSumarios & "LEFT JOIN Modulo m ON m.Pk_Modulo = mt.Fk_Modulo WHERE " & SumarioService.TurmaDoSumario & " = @p0 AND s.Data BETWEEN @p1 AND @p2"
            ' School sessions take the module's area, or the sumário's own discipline when the
            ' module has none; any other type gets -1, the UFCD area key.
            For Each r As DataRow In SQL.Q(BdItem.Efa, "SELECT s.Pk_Sumario, IF(s.TipoModulo = 'Escolar', COALESCE(m.Fk_Disciplina, s.Fk_Disciplina), -1), s.Fk_Modulo, s.TipoModulo = 'Escolar', s.HoraInicio, s.HoraFim" &
                    daTurma, fkTurma, inicio.Date, termo.Date).Rows
                ' HoraInicio and HoraFim are parsed as time-of-day text; a negative span means the
                ' session ended after midnight.
                Dim minutos = (TimeSpan.Parse(r(5)) - TimeSpan.Parse(r(4))).TotalMinutes
                ' For example, 23:30 to 00:30 gives -1380 minutes, and adding 1440 makes it 60.
                aulas.Add(New Aula With {.chave = r(0), .disciplina = r(1), .modulo = r(2), .escolar = CBool(r(3)), .minutos = If(minutos < 0, minutos + 1440, minutos)})
            Next
            For Each r As DataRow In SQL.Q(BdItem.Efa, "SELECT a.Fk_Sumario, a.Fk_Aluno, a.HorasAusencia FROM Ausencia a JOIN (SELECT s.Pk_Sumario" & daTurma & ") x ON x.Pk_Sumario = a.Fk_Sumario " &
                    "WHERE a.Recuperada = 0 AND a.HorasAusencia NOT IN ('', '00:00')", fkTurma, inicio.Date, termo.Date).Rows
                ' For example, "01:30" is stored as 90 minutes; a repeated sumário/aluno pair
                ' overwrites the earlier value instead of failing.
                faltas(r(0) & "/" & r(1)) = TimeSpan.Parse(r(2)).TotalMinutes
            Next
        End Sub

        ' A área com essa chave (criada na primeira vez); a abreviatura são as iniciais das palavras de mais de 2 letras.
        Private Function Area(chave As Integer, nome As String) As Disciplina
            Dim d = lDisciplinas.Find(Function(x) x.chave = chave)
            If d Is Nothing Then
                ' For example, "Formação Tecnológica" gives "FT"; an empty name gives an empty
                ' abbreviation.
                d = New Disciplina With {.chave = chave, .nome = nome, .Abreviatura = String.Concat(nome.Split(" "c).Where(Function(p) p.Length > 2).Select(Function(p) Char.ToUpper(p(0))))}
                lDisciplinas.Add(d)
            End If
            Return d
        End Function

        Private Function Falta(a As Aula, aluno As Aluno) As Integer
            Dim m As Integer
            ' A pair with no recorded absence leaves m at 0.
            faltas.TryGetValue(a.chave & "/" & aluno.chave, m)
            Return m
        End Function

        Private Shared Function Horas(minutos As Integer) As String
            ' For example, 135 minutes gives "02:15"; 100 hours or more widens to "100:00".
            Return (minutos \ 60).ToString("00") & ":" & (minutos Mod 60).ToString("00")
        End Function

        ' Por aluno: as horas frequentadas, a percentagem e os tempos em cada uma das 5 primeiras áreas e no total.
        Public Function ReportTable15() As DataTable
            Dim t As New DataTable
            t.Columns.Add("Numero") : t.Columns.Add("Nome")
            For i = 1 To 5 : t.Columns.Add("Horas" & i) : t.Columns.Add("Percentagem" & i) : t.Columns.Add("Tempos" & i) : Next
            t.Columns.Add("HorasTotal") : t.Columns.Add("PercentagemTotal") : t.Columns.Add("TemposTotal")
            For Each a In lAlunos
                Dim linha As New List(Of Object) From {a.numero, a.nome}
                For i = 0 To 4
                    ' Areas past the fifth get no columns of their own, and missing ones are
                    ' filled with three blanks.
                    linha.AddRange(If(i < lDisciplinas.Count, Frequencia(a, aulas.Where(Function(x) x.disciplina = lDisciplinas(i).chave)), {"", "", ""}))
                Next
                ' The total uses every session, including those of areas past the fifth and those
                ' whose area key matches none.
                linha.AddRange(Frequencia(a, aulas))
                t.Rows.Add(linha.ToArray())
            Next
            Return t
        End Function

        Private Function Frequencia(a As Aluno, lista As IEnumerable(Of Aula)) As Object()
            Dim dadas = lista.Sum(Function(x) x.minutos), frequentadas = dadas - lista.Sum(Function(x) Falta(x, a))
            ' For example, 600 minutes given and 90 missed gives "08:30", 85.0 %, and 11.3 tempos
            ' at 45 minutes each; no sessions gives 0 %.
            Return {Horas(frequentadas), If(dadas = 0, 0, Math.Round(frequentadas * 100 / dadas, 1)), Math.Round(frequentadas / minutosPorTempo, 1)}
        End Function

        ' Por aluno: as horas em falta em cada módulo da página (até 11) e, nesses módulos, o total e os tempos.
        Public Function ReportTable16(nomeDisciplina As String, modulos As List(Of Modulo)) As DataTable
            Dim t As New DataTable
            t.Columns.Add("Numero") : t.Columns.Add("Nome")
            For i = 1 To 11 : t.Columns.Add("Falta" & i) : Next
            t.Columns.Add("Total") : t.Columns.Add("Tempos")
            For Each a In lAlunos
                Dim linha As New List(Of Object) From {a.numero, a.nome}
                Dim total = 0
                For i = 0 To 10
                    ' Columns past the modules given stay blank, and modules past the eleventh are
                    ' ignored.
                    If i >= modulos.Count Then linha.Add("") : Continue For
                    Dim m = modulos(i)
                    ' A session matches a module by both the school/UFCD flag and the key, so a
                    ' school module and a UFCD with the same number are kept apart.
                    Dim f = aulas.Where(Function(x) x.escolar = m.escolar AndAlso x.modulo = m.chave).Sum(Function(x) Falta(x, a))
                    total += f
                    linha.Add(Horas(f))
                Next
                ' Total and tempos cover only this page's modules.
                linha.Add(Horas(total)) : linha.Add(Math.Round(total / minutosPorTempo, 1))
                t.Rows.Add(linha.ToArray())
            Next
            Return t
        End Function

    End Class

End Namespace
