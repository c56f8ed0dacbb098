Imports InovarServices.EducacaoFormacaoAdultos

Namespace InovarServices.DALDTOs

#Region "Cursos e turmas"

    ''' <summary>
    ''' It has no constructor of its own, so DataTables.ToTypedList can fill it, setting each
    ''' property from the column of the same name.
    ''' </summary>
    Public Class DTOTurma
        Public Property Pk_Turma As Integer
        Public Property Pk_Curso As Integer
        Public Property NomeTurma As String
        Public Property NomeTurmaSumario As String
        Public Property Designacao As String
        Public Property Percurso As String
        ' Língua estrangeira
        Public Property Disciplina As String
        ''' <summary>
        ''' Inicio and Fim are text, unlike DataFinalizacaoDeCurso, so nothing here checks or
        ''' converts them as dates.
        ''' </summary>
        Public Property Inicio As String
        Public Property Fim As String
        Public Property Termo As Boolean
        Public Property Financiamento As Boolean
        Public Property Niveis As String
        Public Property CodigoReferenciaUFCD As Integer
        Public Property CodigoMISI As Integer
        Public Property Fk_DirectorTurma As Integer
        Public Property idEscola As Integer
        Public Property ExpTurma As Boolean
        Public Property AgrupamentoTurma As Boolean
        Public Property IDTurmaExportacao As Integer
        Public Property TurmaParaConsulta As Boolean
        Public Property FCT As Boolean
        ' 1900-01-01 quando não há data
        Public Property DataFinalizacaoDeCurso As DateTime
    End Class

    ''' <summary>
    ''' It has only the full constructor, so ToTypedList, which needs New without arguments, cannot
    ''' build it.
    ''' </summary>
    Public Class DTOSaveTurma
        ' O último argumento não é guardado: ninguém o lê.
        Public Sub New(pkTurma As Integer, fkCurso As Integer, codigoCursoUFCD As String, linguaEstrangeira As String, designacao As String, dataInicio As String, dataFim As String, nomeTurma As String, termo As Boolean, codigoMISI As Integer, financiado As Boolean, fkEscola As Integer, nivel As Integer, exportaMisi As Boolean, agrupamentoTurmas As Boolean, idTurmaExportar As Integer, consulta As Boolean, fct As Boolean, outro As Boolean)
            Me.Pk_Turma = pkTurma : Me.Fk_Curso = fkCurso : Me.CodigoCursoUFCD = codigoCursoUFCD : Me.LinguaEstrangeira = linguaEstrangeira
            Me.Designacao = designacao : Me.DataInicio = dataInicio : Me.DataFim = dataFim : Me.NomeTurma = nomeTurma : Me.Termo = termo
            Me.CodigoMISI = codigoMISI : Me.Financiado = financiado : Me.Fk_Escola = fkEscola : Me.Nivel = nivel : Me.ExportaMisi = exportaMisi
            Me.AgrupamentoTurmas = agrupamentoTurmas : Me.IDTurmaExportar = idTurmaExportar : Me.Consulta = consulta : Me.FCT = fct
        End Sub

        Public Property Pk_Turma As Integer
        Public Property Fk_Curso As Integer
        ' "0" quando não há curso
        Public Property CodigoCursoUFCD As String
        Public Property LinguaEstrangeira As String
        Public Property Designacao As String
        ''' <summary>
        ''' Dates travel as text, as in DTOTurma.Inicio and Fim; nothing here checks that the start
        ''' comes before the end.
        ''' </summary>
        Public Property DataInicio As String
        Public Property DataFim As String
        Public Property NomeTurma As String
        Public Property Termo As Boolean
        Public Property CodigoMISI As Integer
        Public Property Financiado As Boolean
        Public Property Fk_Escola As Integer
        ''' <summary>
        ''' A single Integer here, whereas DTOTurma and DTOCurso carry levels as text in Niveis.
        ''' </summary>
        Public Property Nivel As Integer
        Public Property ExportaMisi As Boolean
        Public Property AgrupamentoTurmas As Boolean
        Public Property IDTurmaExportar As Integer
        Public Property Consulta As Boolean
        Public Property FCT As Boolean
    End Class

    Public Class DTOCurso
        Public Property Pk_Curso As Integer
        Public Property Designacao As String
        ' Número de unidades opcionais
        Public Property Opcoes As Integer
        Public Property Profissional As Boolean
        ''' <summary>
        ''' Text, matching DTOTurma.Niveis.
        ''' </summary>
        Public Property Niveis As String
    End Class

    Public Class DTODisciplinasEFA
        ''' <summary>
        ''' The arguments come as name, hours, key; horas and pkDisciplina are both Integer, so
        ''' passing them swapped still compiles.
        ''' </summary>
        Public Sub New(disciplina As String, horas As Integer, pkDisciplina As Integer)
            Me.Disciplina = disciplina : Me.Horas = horas : Me.Pk_Disciplina = pkDisciplina
        End Sub

        ' -1 = Formação Tecnológica
        Public Property Pk_Disciplina As Integer
        Public Property Disciplina As String
        Public Property Horas As Integer
    End Class

    Public Class DTOModulosPorTurma
        Public Property Pk_ModuloTurma As Integer
        ''' <summary>
        ''' Colecoes.Distinct reads properties such as this one by name through CallByName, so a
        ''' rename silently breaks any Distinct call that names it as text.
        ''' </summary>
        Public Property Fk_Modulo As Integer
        Public Property Modulo As String
        Public Property Horas As Integer
        Public Property FK_Disciplina As Integer
        ' "Escolar" ou outro (profissional)
        Public Property Tipo As String
    End Class

    Public Class DTOModulos
        Public Property Pk_ModuloTurma As Integer
        Public Property Fk_Modulo As Integer
        Public Property Unidade As String
        Public Property CodUnidade As String
        ' "" quando não tem professor
        Public Property Professor As String
        Public Property Horas As Integer
        Public Property TipoModulo As String
    End Class

    Public Class DTOUnidadesOpcionais
        Public Property Pk_Modulo As Integer
        Public Property Designacao As String
    End Class

    Public Class DTOUnidadeFormacaoCurtaDuracao
        Public Property Nivel As Integer
        Public Property CodigoReferencia As String
        Public Property Referencial As String
    End Class

    Public Class DTOListagemCodigosReferenciais
        Public Property CodigoRefencia As String
        Public Property Referencial As String
        Public Property Nivel As Integer
    End Class

    Public Class DTOProfessorModulo
        Public Property Pk_ProfessorModulo As Integer
        Public Property Fk_Professor As Integer
        Public Property Docente As String
        ''' <summary>
        ''' Inicio and Fim are text, and Activo is kept apart from them rather than worked out from
        ''' the dates.
        ''' </summary>
        Public Property Inicio As String
        Public Property Fim As String
        Public Property Activo As Boolean
    End Class

#End Region

#Region "Matrículas e avaliação"

    Public Class DTOAlunosMatricula
        Public Property Pk_Matricula As Integer
        Public Property idAluno As Integer
        Public Property Nome As String
        Public Property Processo As Integer
        Public Property NumOrdem As Integer
        ' Pk_SituacaoMatricula
        Public Property Situacao As Integer
        ''' <summary>
        ''' A Date, while the enrolment dates below are text.
        ''' </summary>
        Public Property DataNascimento As Date
        ' Data da matrícula
        Public Property Data As String
        Public Property DataSituacao As String
        Public Property DataConclusao As String
        Public Property ExportarMISI As Boolean
    End Class

    Public Class DTOAvaliacaoPorModulo
        ''' <summary>
        ''' The constructor sets eight of the twelve properties; ordem, percentagemDeFormacao,
        ''' horasDeFormacao and horasDeFalta stay 0 until set afterwards, and without a
        ''' parameterless New the class cannot go through ToTypedList.
        ''' </summary>
        Public Sub New(pkLinhaMatricula As Integer, nomeAluno As String, certificacao As Boolean, data As String, avaliacaoDescritiva As String, processo As Integer, pkAluno As Integer, habiliacao As Boolean)
            Me.Pk_LinhaMatricula = pkLinhaMatricula : Me.NomeAluno = nomeAluno : Me.Certificacao = certificacao : Me.Data = data
            Me.AvaliacaoDescritiva = avaliacaoDescritiva : Me.Processo = processo : Me.PKAluno = pkAluno : Me.Habiliacao = habiliacao
        End Sub

        Public Property Pk_LinhaMatricula As Integer
        Public Property NomeAluno As String
        Public Property Processo As Integer
        Public Property ordem As Integer
        Public Property PKAluno As Integer
        ''' <summary>
        ''' Doubles, so fractional hours such as 1.5 fit.
        ''' </summary>
        Public Property percentagemDeFormacao As Double
        Public Property horasDeFormacao As Double
        Public Property horasDeFalta As Double
        Public Property Certificacao As Boolean
        ' "" quando não há data
        Public Property Data As String
        Public Property AvaliacaoDescritiva As String
        ' Avaliação administrativa (bloqueada)
        Public Property Habiliacao As Boolean
    End Class

    Public Class DTOHablitacoes
        Public Property Modulo As String
        Public Property Certificacao As Boolean
        Public Property Data As String
        Public Property AvaliacaoDescritivas As String
        ' Chave da linha da matrícula
        Public Property Pk_Matricula As Integer
        Public Property TipoModulo As String
    End Class

#End Region

#Region "Sumários e faltas"

    Public Class DTOSumario
        Public Property Pk_Sumario As Integer
        Public Property Fk_Modulo As Integer
        Public Property NumSumario As Integer
        Public Property Data As Date
        ''' <summary>
        ''' Day and times are separate properties, and nothing here keeps HoraFim after HoraInicio.
        ''' </summary>
        Public Property HoraInicio As DateTime
        Public Property HoraFim As DateTime
        Public Property Sumario As String
        Public Property NomeProfessor As String
        Public Property fkProfessor As Integer
    End Class

    Public Class DTOAlunosSumario
        Public Property Fk_aluno As Integer
        ' 0 quando não há ausência
        Public Property Pk_Ausencia As Integer
        Public Property Nome As String
        Public Property Ordem As Integer
        Public Property Processo As Integer
        ' "" ou "HH:mm"
        Public Property Ausencia As String
        Public Property Justificada As Boolean
        Public Property Matriculado As Boolean
    End Class

    Public Class DTODocumentosAnexoSumario
        Public Property Pk_Documentosumario As Integer
        Public Property NomeFicheiro As String
        Public Property Descricao As String
    End Class

    ' Faltas por aluno: aluno > disciplinas > módulos > faltas (ou aluno > disciplinas > faltas).
    ' Faltas em horas: as horas em falta não recuperadas sobre a carga; acima de 10% (o limite da
    ' portaria que a dica da coluna "%" cita) ultrapassa.
    Public Class DTOAlunoInicial
        Public Property Aluno As String
        Public Property Ordem As Integer
        Public Property Situacao As String
        ''' <summary>
        ''' Enumerated again on each call to PercentagemDeFaltas, so a lazy query behind it runs
        ''' each time; it must not be Nothing, or Sum throws.
        ''' </summary>
        Public Property Disciplinas As IEnumerable(Of DTODisciplinaAlunoInicial)

        ''' <summary>
        ''' The summed loads against the summed unrecovered hours: loads of 30 h and 20 h, 6 h
        ''' missed and 1 h recovered give 5 * 100 / 50 = 10.0.
        ''' </summary>
        Public Function PercentagemDeFaltas() As Double
            Return DTOFaltaAlunoInicial.Percentagem(Disciplinas.Sum(Function(d) d.Carga), Disciplinas.Sum(Function(d) d.HorasEmFalta() - d.HorasRecuperadas()))
        End Function

        Public Function Ultrapassou10() As Boolean
            ' Strictly greater, and on the value already rounded to one decimal, so 10.04 rounds
            ' to 10.0 and is not over while 10.1 is.
            Return PercentagemDeFaltas() > 10
        End Function
    End Class

    Public Class DTODisciplinaAlunoInicial
        Public Property Disciplina As String
        ''' <summary>
        ''' Integer hours; a total load of 0 makes Percentagem return 0.
        ''' </summary>
        Public Property Carga As Integer
        Public Property Modulos As IEnumerable(Of DTOModuloAlunoInicial)

        Public Function HorasEmFalta() As Double
            ' Flattens the absences of every module and sums their hours, rounded to two decimals:
            ' "1:30" and "0:45" give 2.25.
            Return Math.Round(Modulos.SelectMany(Function(m) m.Faltas).Sum(Function(f) f.Horas()), 2)
        End Function

        Public Function HorasRecuperadas() As Double
            ' Recovered absences are also counted in HorasEmFalta, so the difference of the two is
            ' the unrecovered time.
            Return Math.Round(Modulos.SelectMany(Function(m) m.Faltas).Where(Function(f) f.Recuperada).Sum(Function(f) f.Horas()), 2)
        End Function
    End Class

    Public Class DTOModuloAlunoInicial
        Public Property CodModulo As String
        Public Property Modulo As String
        Public Property Faltas As IEnumerable(Of DTOFaltaAlunoInicial)

        ' FI: faltas injustificadas
        Public Function NumFaltas() As Integer
            ' Counts absences, not hours, so a "3:00" entry counts as one.
            Return Faltas.Count(Function(f) Not f.Justificada)
        End Function

        ' FJ
        Public Function NumFaltasJustificadas() As Integer
            Return Faltas.Count(Function(f) f.Justificada)
        End Function
    End Class

    ''' <summary>
    ''' The same totals as DTOAlunoInicial, for the shape without modules, where each discipline
    ''' holds its absences directly.
    ''' </summary>
    Public Class DTOAlunoInicialPorDisciplina
        Public Property Aluno As String
        Public Property Ordem As Integer
        Public Property Situacao As String
        Public Property Disciplinas As IEnumerable(Of DTODisciplinaAlunoInicialPorDisciplina)

        Public Function PercentagemDeFaltas() As Double
            Return DTOFaltaAlunoInicial.Percentagem(Disciplinas.Sum(Function(d) d.Carga), Disciplinas.Sum(Function(d) d.HorasEmFalta() - d.HorasRecuperadas()))
        End Function

        Public Function Ultrapassou10() As Boolean
            ' The 10 is repeated in DTOAlunoInicial.Ultrapassou10; the two must change together.
            Return PercentagemDeFaltas() > 10
        End Function
    End Class

    Public Class DTODisciplinaAlunoInicialPorDisciplina
        Public Property Disciplina As String
        Public Property Carga As Integer
        Public Property Faltas As IEnumerable(Of DTOFaltaAlunoInicial)

        Public Function HorasEmFalta() As Double
            ' Rounded to two decimals per discipline, so the student totals add values that are
            ' already rounded.
            Return Math.Round(Faltas.Sum(Function(f) f.Horas()), 2)
        End Function

        Public Function HorasRecuperadas() As Double
            Return Math.Round(Faltas.Where(Function(f) f.Recuperada).Sum(Function(f) f.Horas()), 2)
        End Function
    End Class

    ''' <summary>
    ''' Horas and Percentagem are Friend and are used by the four classes above for every sum and
    ''' percentage.
    ''' </summary>
    Public Class DTOFaltaAlunoInicial
        Public Property IdAusencia As Integer
        Public Property Data As Date
        Public Property Hora As String
        ' Horas da ausência, "H:mm"
        Public Property Ausencia As String
        Public Property Justificada As Boolean
        Public Property Recuperada As Boolean

        ' "1:30" dá 1,5
        Friend Function Horas() As Double
            ' Nothing is read as empty text, which splits into a single part and so gives 0.
            Dim p = Split(If(Ausencia, ""), ":")
            ' Text without both parts numeric, such as "" or "2h", counts as 0 hours; a third
            ' part, as in "1:30:00", is ignored, which still gives 1.5.
            If p.Length < 2 OrElse Not IsNumeric(p(0)) OrElse Not IsNumeric(p(1)) Then Return 0
            ' The minutes are divided by 60 in floating point: "0:20" gives 0.333…, which
            ' HorasEmFalta then rounds to 0.33.
            Return CInt(p(0)) + CInt(p(1)) / 60
        End Function

        Friend Shared Function Percentagem(carga As Integer, horas As Double) As Double
            ' A zero load returns 0 instead of dividing by zero, so a student with no load never
            ' counts as over 10%.
            If carga = 0 Then Return 0
            ' Rounded to one decimal: 7 h missed out of 45 gives 15.555…, so 15.6.
            Return Math.Round(horas * 100 / carga, 1)
        End Function
    End Class

#End Region

#Region "Configuração, docentes e moradas"

    Public Class DTOConfiguracoes
        Public Property Pk_Configuracao As Integer
        Public Property OrdemTurma As Boolean
        Public Property OrdenarAlfabeticamente As Boolean
        Public Property SumariosPorDisciplinas As Boolean
        Public Property GestRec As Boolean
        Public Property GestRecP As Boolean
        Public Property ProgramaAlunos As Boolean
        Public Property ServidorSMTP As String
        Public Property LoginSMTP As String
        Public Property PasswordSMTP As String
        Public Property SSL As Boolean
        ''' <summary>
        ''' The SMTP port is kept as text, not as a number.
        ''' </summary>
        Public Property Porta As String
        Public Property UsaGrelha As Boolean
        Public Property NumMinutos As Integer
        Public Property Grelha As ConfigTurmaGrelhaHoraria
    End Class

    Public Class DTODocentes
        Public Property Pk_Docente As Integer
        Public Property Processo As Integer
        Public Property Nome As String
        Public Property NomeReduzido As String
        ''' <summary>
        ''' An Integer here, while DTOEncEducacao.Nif and DTOProfessores.NumeroContribuinte are
        ''' text.
        ''' </summary>
        Public Property NIF As Integer
        Public Property BI As String
        Public Property Email As String
        Public Property Telefone As String
    End Class

    Public Class DTOProfessores
        Public Property PK_Professor As Integer
        Public Property Nome As String
        Public Property NumeroContribuinte As String
        Public Property NumID As String
    End Class

    Public Class DTOCodigoPostal
        Public Property CP4 As String
        Public Property CP3 As String
        Public Property Localidade As String
    End Class

    Public Class DTOEncEducacao
        Public Property Nome As String
        Public Property Nif As String
        Public Property Residencia As String
        ''' <summary>
        ''' The postal-code key sits beside CP4, CP3 and Localidade, the same address parts
        ''' DTOCodigoPostal holds, as text.
        ''' </summary>
        Public Property Fk_CodigoPostal As Integer
        Public Property CP4 As String
        Public Property CP3 As String
        Public Property Localidade As String
        Public Property Telefone As String
        Public Property Telemovel As String
        Public Property Fax As String
        Public Property Email As String
        Public Property Fk_Nacionalidade As Integer
        Public Property Fk_Naturalidade As Integer
        Public Property Fk_Distrito As Integer
        Public Property Fk_Concelho As Integer
        Public Property Fk_Freguesia As Integer
        Public Property Fk_FormacaoProfissional As Integer
        Public Property Fk_Profissao As Integer
        Public Property Fk_SituacaoEmprego As Integer
        ' Parentesco
        Public Property Tipo As Integer
    End Class

    ''' <summary>
    ''' Read by LogotiposHelper.GetDTLogos, where each image is used only when its NaImpressao flag
    ''' is true and its bytes are not Nothing.
    ''' </summary>
    Public Class DTOLogotiposRelatoriosByte
        Public Property LogotipoEscolaNaImpressao As Boolean
        ''' <summary>
        ''' GetDTLogos puts these bytes in EscolaCentro and also by LogotipoEscola_Posicao; any code
        ''' other than "E", "C" or "D" leaves the logo only in the centre.
        ''' </summary>
        Public Property Logotipo_Escola As Byte()
        ' "E", "C" ou "D"
        Public Property LogotipoEscola_Posicao As String
        Public Property LogotipoMinisterioNaImpressao As Boolean
        Public Property Logotipo_ME As Byte()
        ''' <summary>
        ''' The same "E", "C" or "D" codes; any other value leaves this logo only in the
        ''' SecretariaRegional column.
        ''' </summary>
        Public Property Logotipo_ME_Posicao As String
        Public Property LogotipoFundoSocialEuropeuNaImpressao As Boolean
        ''' <summary>
        ''' GetDTLogos puts this in the Rodape column only when the class is financed.
        ''' </summary>
        Public Property Logotipo_FundoSocialEuropeu As Byte()
    End Class

#End Region

#Region "Atas"

    Public Class DTOHorarioSala
        Public Property Pk_Sala As Integer
        Public Property Abreviatura As String
    End Class

    Public Class DTOActas
        Public Property idActa As Integer
        Public Property Data As Date
        Public Property Hora As String
        Public Property NumeroAta As Integer
        Public Property ActaBloqueada As Boolean
        Public Property idPresidente As Integer
        Public Property idSecretario As Integer
        Public Property NomePresidente As String
        Public Property NomeSecretario As String
        Public Property FK_Sala As Integer
        Public Property TextoActa As String
        ''' <summary>
        ''' Lists set from outside; with no constructor they stay Nothing until assigned.
        ''' </summary>
        Public Property Constituintes As List(Of DTOElemento)
        Public Property OrdemTrabalhos As List(Of DTOTrabalho)
    End Class

    Public Class DTOElemento
        ''' <summary>
        ''' The arguments come as id, discipline, name, while the properties list name before
        ''' discipline; both are String, so swapped arguments still compile.
        ''' </summary>
        Public Sub New(idElemento As Integer, nomeDisciplina As String, nomeElemento As String)
            Me.idElemento = idElemento : Me.NomeDisciplina = nomeDisciplina : Me.NomeElemento = nomeElemento
        End Sub

        Public Property idElemento As Integer
        Public Property NomeElemento As String
        Public Property NomeDisciplina As String
    End Class

    Public Class DTOTrabalho
        Public Sub New(idTrabalho As Integer, textoTrabalho As String)
            Me.idTrabalho = idTrabalho : Me.TextoTrabalho = textoTrabalho
        End Sub

        Public Property idTrabalho As Integer
        Public Property TextoTrabalho As String
    End Class

    ' Os dois seguintes vão para ActasService.GravaActaEquipaPegagogica.
    Public Class DTOActasOrdemTrabalho
        ''' <summary>
        ''' The same shape as DTOTrabalho, but a separate type, so one cannot be passed where the
        ''' other is expected without copying.
        ''' </summary>
        Public Sub New(idTrabalho As Integer, textoTrabalho As String)
            Me.idTrabalho = idTrabalho : Me.TextoTrabalho = textoTrabalho
        End Sub

        Public Property idTrabalho As Integer
        Public Property TextoTrabalho As String
    End Class

    Public Class DTOActasOutrosElementos
        Public Sub New(idElemento As Integer, nomeDisciplina As String, nomeElemento As String)
            ' The same shape and argument order as DTOElemento, as a separate type for the same
            ' reason.
            Me.idElemento = idElemento : Me.NomeDisciplina = nomeDisciplina : Me.NomeElemento = nomeElemento
        End Sub

        Public Property idElemento As Integer
        Public Property NomeDisciplina As String
        Public Property NomeElemento As String
    End Class

#End Region

End Namespace
