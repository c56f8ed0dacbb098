' Shows one EFA class, chosen by a bus message. It lists the class's areas or modules, the
' summaries of the selected one, and each student's attendance hours for the selected summary.
' React stores the class keys and calls PopulateForm, which fills the area grid and simulates a
' click on its first row. That click records the module or discipline keys and calls
' PreencheSumarios, which lists the summaries, stores their durations in dicionariohorasduracao
' and selects the first before PreencheAlunoTurma lists the students. The fields each step sets
' are read by later steps and by the dialogs opened from the grids, so the grids are filled in
' that order.
Imports System.Drawing
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarMais.Core.Bus
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Collections
Imports InovarDal
Imports InovarServices.DALDTOs
Imports InovarServices.EducacaoFormacaoAdultos
Public Class MenuSumariosAulas
    Inherits UserControlBase
    Implements IHandle(Of Msg.TurmaSumariosAlterada), IHandle(Of Msg.AlunoMatriculado)

#Region "Attributes"
    Private sSumario As New SumarioService
    Private sDocente As New DocenteService
    Private sEfa As New EFAService
    Private _nomemodulo As String
    ''' <summary>
    ''' Key of the selected summary; 0 means none is selected, and PreencheAlunoTurma then does
    ''' nothing.
    ''' </summary>
    Private _fk_sumario As Integer
    Private _fk_turma As Integer
    Private _fk_dt As Integer
    Private _config As DALEducacaoFormacaoAdultos.ConfiguracaoDiversos
    ''' <summary>
    ''' Set from the message's Tipo; passed to DaModulosDaTurma and used by PreencheDisciplinas to
    ''' decide whether to add the Formação Tecnológica row.
    ''' </summary>
    Private _tipo As Boolean
    Private _PkModuloTurma As Integer
    ''' <summary>
    ''' Text from the message's Disciplina, appended in brackets to the four language-module codes
    ''' in the module list.
    ''' </summary>
    Private _LE As String
    Private _Duracao As TimeSpan
    Private _TipoModulo As String
    Private _nivels As String
    ''' <summary>
    ''' Professor key used to filter the areas and modules; 0 is passed instead when the user is not
    ''' limited to their own ones.
    ''' </summary>
    Private _pkProf As Integer
    Private _fkDisciplina As Integer
#End Region
    Public Sub PopulateForm()
        '' Define Botões de impressão
        FillRpts()

        _config = sSumario.DaDadosConfiguracoes()
        _pkProf = UserHelper.UtilizadorProgramaPKProfessor

        ' Administrators, EFA coordinators and, just below, the professor who is DT of this class
        ' get 0 instead of their own professor key.
        If UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA Then
            _pkProf = 0
        End If
        If sDocente.VerificaSeProfessorEDT(UserHelper.UtilizadorProgramaPKProfessor, _fk_turma) Then _pkProf = 0

        ' Se termo de conclusão não pode apagar sumários

        If EFAService.TurmaComTermo(_fk_turma) Then
            ' With a conclusion term the class is read-only here: no new or deleted summaries and
            ' no attendance edits, and the grid handlers repeat the same check.
            btApagar.Visible = False
            btNovo.Visible = False
            DGHorasPorAluno.Enabled = False
        Else
            btApagar.Visible = True
            btNovo.Visible = True
            DGHorasPorAluno.Enabled = True
        End If

        ' The config flag picks discipline rows or module rows, but the click and summary code
        ' branch on UserHelper.SumariosPorDisciplina and cast the row Tag to match, so both
        ' settings have to agree.
        If _config.SumariosPorArea Then
            Me.PreencheDisciplinas()
        Else
            Me.PreencheModulos()
        End If

    End Sub

    Private Sub FillRpts()
        ' Report buttons; the selection handlers pass the selected class, module or discipline to
        ' them through ReportHelper.
        BarraImpressoes1.PopulateForm({New EFA02, New EFA03, New EFA15, New EFA16})
    End Sub

    Private Sub PreencheDisciplinas()
        Dim listadisciplinas = sEfa.DaDisciplinasPorTurma(_fk_turma, _pkProf)
        DGListaAreas.Clear()
        DGSumarios.Clear()
        DGHorasPorAluno.Clear()

        For Each disc As DTODisciplinasEFA In listadisciplinas
            DGListaAreas.Rows.Add(disc.Disciplina, disc.Horas)
            ' Each row keeps its DTO in Tag; the click handler reads Pk_Disciplina from it.
            DGListaAreas.LastRow.Tag = disc
        Next

        ' The extra Formação Tecnológica row carries Pk_Disciplina -1, which later code reads as
        ' the Profissional sub-type. It is added when _tipo is true, or when it is false and the
        ' class has no disciplines; only a false _tipo with disciplines leaves it out.
        If _tipo Then
            Dim duracao_formacao_tecnologica = sEfa.DaDuracaoFormacaoTecnologica(_fk_turma)
            DGListaAreas.Rows.Add("Formação Tecnológica", duracao_formacao_tecnologica)
            DGListaAreas.LastRow.Tag = New DTODisciplinasEFA("Formação Tecnológica", duracao_formacao_tecnologica, -1)
        End If

        If _tipo = False And listadisciplinas.Count = 0 Then
            Dim duracao_formacao_tecnologica = sEfa.DaDuracaoFormacaoTecnologica(_fk_turma)
            DGListaAreas.Rows.Add("Formação Tecnológica", duracao_formacao_tecnologica)
            DGListaAreas.LastRow.Tag = New DTODisciplinasEFA("Formação Tecnológica", duracao_formacao_tecnologica, -1)
        End If

        ' Simulating a click on row 0 cascades to the summaries and students of the first area.
        If DGListaAreas.Rows.Count > 0 Then
            DGListaAreas_CellClick(DGListaAreas, New DataGridViewCellEventArgs(0, 0))
        End If
    End Sub

    Private Sub PreencheModulos()
        Dim listamodulos = sEfa.DaModulosDaTurma(_fk_turma, _tipo, _pkProf)
        ' The module IDs of the class, de-duplicated, are used to load the module records whose
        ' designation is shown next to each code.
        Dim listamodulosid = listamodulos.Distinct("Fk_Modulo").ToList

        Dim ListamodulosSumario As List(Of DALEducacaoFormacaoAdultos.Modulo) = _
            sEfa.DaListaModulos(listamodulosid).GetList

        DGListaAreas.Clear()
        DGSumarios.Clear()
        DGHorasPorAluno.Clear()
        For Each t In listamodulos
            Dim cor As Color = Nothing
            Dim ModuloTem As String = t.Modulo

            ' A module found among the loaded records gets its designation appended and is checked
            ' for school summaries; otherwise it is checked for professional ones. Either way the
            ' row turns LightSteelBlue when it already has summaries.
            Dim mod1 = ListamodulosSumario.Find(Function(x) x.Pk_Modulo = t.Fk_Modulo)
            If mod1 IsNot Nothing Then
                ModuloTem = ModuloTem & " - " & mod1.Designacao
                If sEfa.VerificaModuloTemSumariosEscolar(t.Pk_ModuloTurma) Then cor = Color.LightSteelBlue
            Else
                If sEfa.VerificaModuloTemSumariosPro(t.Pk_ModuloTurma) Then cor = Color.LightSteelBlue
            End If

            If t.Modulo = "LC_B2_LE_A" Or t.Modulo = "LC_B2_LE_B" Or t.Modulo = "LC_B3_LE_A" Or t.Modulo = "LC_B3_LE_B" Then
                ModuloTem = ModuloTem & " (" & _LE & ")"
            End If

            DGListaAreas.Rows.Add(ModuloTem, t.Horas)
            ' A colour left as Nothing equals Color.Empty, so rows without summaries keep the
            ' grid's default colour.
            If cor <> Nothing Then DGListaAreas.LastRow.DefaultCellStyle.BackColor = cor
            DGListaAreas.LastRow.Tag = t
        Next

        If DGListaAreas.Rows.Count > 0 Then
            DGListaAreas_CellClick(DGListaAreas, New DataGridViewCellEventArgs(0, 0))
        End If
    End Sub

    Private Sub PreencheSumarios()
        Dim _listasumarios As New List(Of DTOSumario)
        If UserHelper.SumariosPorDisciplina Then
            ' Pk_Disciplina -1 marks the Formação Tecnológica row and selects the Profissional
            ' sub-type; any other key is Escolar.
            Dim discipliaTurmaEFA As DTODisciplinasEFA = DGListaAreas.CurrentRow.Tag
            Dim sub_tipo As String = "Escolar"
            If discipliaTurmaEFA.Pk_Disciplina = -1 Then
                sub_tipo = "Profissional"
            End If
            _listasumarios = sSumario.PreencheSumariosDisciplina(discipliaTurmaEFA.Pk_Disciplina, _fk_turma, sub_tipo)
        Else
            _listasumarios = sSumario.PreencheSumarios(_PkModuloTurma, _TipoModulo)
        End If

        DGSumarios.Clear()

        For Each sumario In _listasumarios
            ' Midnight crossing: for 23:30 to 01:00 the difference is -22:30, with Hours -22 and
            ' Minutes -30, and TimeSpan(24 - 22, -30, 0) gives 01:30.
            Dim _duracao As TimeSpan = sumario.HoraFim - sumario.HoraInicio
            If _duracao.Hours < 0 Then
                Dim novahora = 24 + _duracao.Hours
                Dim novaduracao As New TimeSpan(novahora, _duracao.Minutes, 0)
                _duracao = novaduracao
            End If
            ' TimeSpan.ToString gives hh:mm:ss for spans under a day, so parts 0 and 1 are hours
            ' and minutes; 01:30:00 is shown as D:01:30.
            Dim horaduracao As String = Split(_duracao.ToString, ":")(0)
            Dim minutoduracao As String = Split(_duracao.ToString, ":")(1)
            DGSumarios.Rows.Add(sumario.Data.To_ddmmyyyy_ZeroPadded & " " & sumario.HoraInicio.ToShortTimeString & "/" & sumario.HoraFim.ToShortTimeString, sumario.Sumario & If(Not sumario.NomeProfessor = "", " / (" & sumario.NomeProfessor & ")", ""), "D:" & horaduracao & ":" & minutoduracao)
            DGSumarios.RowsDefaultCellStyle.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
            DGSumarios.AutoResizeRows()
            ' Only the first duration stored for a summary key is kept, and later refills do not
            ' replace it. PreencheAlunoTurma takes presence hours from here.
            If Not dicionariohorasduracao.ContainsKey(sumario.Pk_Sumario) Then
                dicionariohorasduracao.Add(sumario.Pk_Sumario, horaduracao & ":" & minutoduracao)
            End If
            DGSumarios.LastRow.Tag = sumario
        Next
        ' Appends the running total to the duration column after all rows exist.
        CalculaAcumulado()
        DGHorasPorAluno.Clear()

        ' With no summaries the student grid stays empty and _fk_sumario is reset to 0.
        if _listasumarios.Count = 0 then
            _fk_sumario = 0
            Exit Sub
        End If

        ' Otherwise the first summary becomes current, and its students are loaded through
        ' _fk_sumario.
        DGSumarios.CurrentCell = DGSumarios.Rows(0).Cells(0)

        Dim sumarioSeleccionado As DTOSumario = DGSumarios.CurrentRow.Tag

        _fk_sumario = sumarioSeleccionado.Pk_Sumario
        PreencheAlunoTurma()
    End Sub

    Private Sub CalculaAcumulado()
        Dim acumulado As New TimeSpan(0, 0, 0)
        ' Walks from the last row up, so each row's total covers itself and every row below it.
        ' For durations 02:00, 01:30 and 03:00 from top to bottom, the third column gets T:06:30,
        ' T:04:30 and T:03:00.
        For x = DGSumarios.Rows.Count - 1 To 0 Step -1
            Dim sumario As DTOSumario = DGSumarios.Rows(x).Tag
            Dim _duracao As TimeSpan = sumario.HoraFim - sumario.HoraInicio
            If _duracao.Hours < 0 Then
                Dim novahora = 24 + _duracao.Hours
                Dim novaduracao As New TimeSpan(novahora, _duracao.Minutes, 0)
                _duracao = novaduracao
            End If
            Dim _dt_hora As String = Split(_duracao.ToString, ":")(0)
            Dim _dt_minutos As String = Split(_duracao.ToString, ":")(1)
            Dim totalduracao As New TimeSpan(CInt(_dt_hora), CInt(_dt_minutos), 0)
            acumulado = acumulado + totalduracao
            Dim horas As Integer = acumulado.Hours
            Dim minutos As Integer = acumulado.Minutes
            ' Days are folded into hours, so totals above 24 hours read, for example, 26:15
            ' instead of wrapping.
            horas += (acumulado.Days * 24)
            Dim horaTotal As String
            Dim minutoTotal As String
            ' Pads hours and minutes to two digits, so 5 becomes 05.
            If horas.ToString.Length = 1 Then
                horaTotal = "0" & horas.ToString
            Else
                horaTotal = horas.ToString
            End If
            If minutos.ToString.Length = 1 Then
                minutoTotal = "0" & minutos.ToString
            Else
                minutoTotal = minutos.ToString
            End If
            DGSumarios.Rows(x).Cells(2).Value = DGSumarios.Rows(x).Cells(2).Value.ToString & " T:" & horaTotal & ":" & minutoTotal
        Next
    End Sub

    ''' <summary>
    ''' Gives the student refresh a sender-and-arguments shape for event wiring; both parameters are
    ''' ignored.
    ''' </summary>
    Private Sub PreencheAlunoTurma(ByVal sender As Object, ByVal e As System.EventArgs)
        PreencheAlunoTurma()
    End Sub

    Private Sub PreencheAlunoTurma()

        ' Nothing to show until a summary is selected.
        If _fk_sumario = 0 Then Exit Sub

        Dim _listaAlunos = sSumario.PreencheAlunos(_fk_turma, _fk_sumario, Now)

        Dim currentsumario As DTOSumario = DGSumarios.CurrentRow.Tag

        ' Students are ordered by name, by class number or by process number, depending on the
        ' user's settings.
        If UserHelper.UsaOrdenacaoAlfabetica Then
            _listaAlunos = _listaAlunos.OrderBy(Function(x) x.Nome).ToList
        ElseIf UserHelper.UsaNumeracao Then
            _listaAlunos = _listaAlunos.OrderBy(Function(x) x.Ordem).ToList
        Else
            _listaAlunos = _listaAlunos.OrderBy(Function(x) x.Processo).ToList
        End If

        DGHorasPorAluno.Clear()

        For Each aluno In _listaAlunos
            ' Presence starts as the summary's full duration. A recorded absence is subtracted by
            ' parsing both hh:mm strings as times: 03:00 minus 01:30 gives 01:30:00, shown as
            ' 01:30.
            Dim aux_duracao As String = dicionariohorasduracao(_fk_sumario)
            Dim _ausencia As String = aluno.Ausencia
            If _ausencia = "" Then
                _ausencia = "00:00"
            Else
                Dim _yy As TimeSpan = CDate(aux_duracao) - CDate(_ausencia)
                aux_duracao = _yy.ToString
            End If

            Dim _duracaohora As String = Split(aux_duracao.ToString, ":")(0)
            Dim _duracaominuto As String = Split(aux_duracao.ToString, ":")(1)

            ' Columns are process, name, presence, absence, the F label and the absence checkbox,
            ' which starts ticked only when presence is 00:00.
            DGHorasPorAluno.Rows.Add(aluno.Processo, aluno.Nome, _duracaohora & ":" & _duracaominuto, _ausencia, "F", (_duracaohora & ":" & _duracaominuto = "00:00"))
            DGHorasPorAluno.LastRow.Tag = aluno

            ' Justified absences lock every cell of the row; students no longer enrolled are
            ' locked too and painted salmon.
            If aluno.Justificada Then
                DGHorasPorAluno.LastRow.Cells(Me.dgtProcesso.Name).ReadOnly = True
                DGHorasPorAluno.LastRow.Cells(Me.dgtNome.Name).ReadOnly = True
                DGHorasPorAluno.LastRow.Cells(Me.dgtHorasDePresenca.Name).ReadOnly = True
                DGHorasPorAluno.LastRow.Cells(Me.dgtHorasAcumuladas.Name).ReadOnly = True
                DGHorasPorAluno.LastRow.Cells(Me.dgtFalta.Name).ReadOnly = True
                DGHorasPorAluno.LastRow.Cells(Me.ckbFalta.Name).ReadOnly = True
            End If
            If Not aluno.Matriculado Then
                DGHorasPorAluno.LastRow.Cells(Me.dgtProcesso.Name).ReadOnly = True
                DGHorasPorAluno.LastRow.Cells(Me.dgtNome.Name).ReadOnly = True
                DGHorasPorAluno.LastRow.Cells(Me.dgtHorasDePresenca.Name).ReadOnly = True
                DGHorasPorAluno.LastRow.Cells(Me.dgtHorasAcumuladas.Name).ReadOnly = True
                DGHorasPorAluno.LastRow.Cells(Me.dgtFalta.Name).ReadOnly = True
                DGHorasPorAluno.LastRow.Cells(Me.ckbFalta.Name).ReadOnly = True

                DGHorasPorAluno.LastRow.Cells(Me.dgtProcesso.Name).Style.BackColor = Color.Salmon
                DGHorasPorAluno.LastRow.Cells(Me.dgtNome.Name).Style.BackColor = Color.Salmon
                DGHorasPorAluno.LastRow.Cells(Me.dgtHorasDePresenca.Name).Style.BackColor = Color.Salmon
                DGHorasPorAluno.LastRow.Cells(Me.dgtHorasAcumuladas.Name).Style.BackColor = Color.Salmon
                DGHorasPorAluno.LastRow.Cells(Me.dgtFalta.Name).Style.BackColor = Color.Salmon
            End If
        Next

    End Sub

    Private Sub btNovo_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovo.Click

        ' The new summary number is the current row count plus one. When the dialog raises
        ' ActualizaSumarios, the summary list is rebuilt.
        Dim cc As New JSumario_Horas
        cc.PopulateForm(_nomemodulo, DGSumarios.Rows.Count + 1, _PkModuloTurma, _fk_turma, _TipoModulo, _fkDisciplina)
        AddHandler cc.ActualizaSumarios, AddressOf Me.PreencheSumarios
        cc.ShowDialog()
    End Sub

    Private Sub DGListaAreas_CellClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListaAreas.CellClick
        If DGListaAreas.SkipCellClick(e) Then Exit Sub

        ' The legend shows the selected area's name.
        lblLegenda.Text = DGListaAreas.CurrentRow.Cells(0).Value.ToString

        '' Guarda fk do modulo selecionado para report
        If UserHelper.SumariosPorDisciplina Then
            ' Discipline rows store the -1 Profissional marker or a real discipline as the type
            ' that the summary dialogs receive.
            Dim discipliaTurmaEFA As DTODisciplinasEFA = DGListaAreas.CurrentRow.Tag
            _fkDisciplina = discipliaTurmaEFA.Pk_Disciplina
            If discipliaTurmaEFA.Pk_Disciplina = -1 Then
                _TipoModulo = "Profissional"
            Else
                _TipoModulo = "Escolar"
            End If
            ReportHelper.Reporting_DisciplinaTurma_Sumario = discipliaTurmaEFA
        Else
            ' Module rows supply the module-in-class key, name, discipline and type that the new
            ' and edit dialogs read.
            Dim _modulos As DTOModulosPorTurma = DGListaAreas.CurrentRow.Tag
            _PkModuloTurma = _modulos.Pk_ModuloTurma
            _nomemodulo = _modulos.Modulo
            _fkDisciplina = _modulos.FK_Disciplina
            _TipoModulo = _modulos.Tipo
            ReportHelper.Reporting_ModuloTurma_Sumario = _modulos
        End If
        ' Reloads the summaries, which in turn reloads the students of the first summary.
        PreencheSumarios()
    End Sub

    Private Sub DGSumarios_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGSumarios.CellDoubleClick

        If DGSumarios.CurrentRow Is Nothing Then Exit Sub

        ' Se termo de conclusão não pode apagar sumários
        If EFAService.TurmaComTermo(_fk_turma) Then Exit Sub

        ' The edit dialog gets the stored summary's fields plus the selected module keys; saving
        ' rebuilds the list through ActualizaSumarios.
        Dim li As DTOSumario = DGSumarios.CurrentRow.Tag
        Dim jj As New JSumario_Horas
        jj._Fk_Modulo = _PkModuloTurma
        jj.PopulateToEdit(li.Pk_Sumario, li.Fk_Modulo, _nomemodulo, li.NumSumario, li.Data, li.HoraInicio, li.HoraFim, li.Sumario, _fk_turma, _TipoModulo, _fkDisciplina, li.fkProfessor)
        AddHandler jj.ActualizaSumarios, AddressOf PreencheSumarios
        jj.ShowDialog()
    End Sub

    Private Sub DGSumarios_Click(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGSumarios.CellClick
        If DGSumarios.SkipCellClick(e) Then Exit Sub

        Dim li As DTOSumario = DGSumarios.CurrentRow.Tag
        ' Selecting a summary changes _fk_sumario, which PreencheAlunoTurma uses to load that
        ' summary's students.
        _fk_sumario = li.Pk_Sumario
        _Duracao = li.HoraFim - li.HoraInicio

        PreencheAlunoTurma()

    End Sub

    Private Sub DGHorasPorAluno_CellClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGHorasPorAluno.CellClick
        If DGHorasPorAluno.SkipCellClick(e) Then Exit Sub

        If EFAService.TurmaComTermo(_fk_turma) Then Exit Sub

        Dim _selectaluno As DTOAlunosSumario = DGHorasPorAluno.CurrentRow.Tag

        ' Rows of students who are no longer enrolled ignore clicks.
        If Not _selectaluno.Matriculado Then Exit Sub

        ' Justified absences only warn when the checkbox or hours column is clicked. Other clicks
        ' publish AlunoEscolhido with the session id and the student's name, process and key.
        If _selectaluno.Justificada Then
            Select Case e.ColumnIndex
                Case ckbFalta.Index, dgtHorasAcumuladas.Index
                    MyMsg.W("A falta já foi justificada, pelo que não pode ser alterada.")
            End Select
        Else
            Bus.Publish(New Msg.AlunoEscolhido(SessionId, _selectaluno.Nome, _selectaluno.Processo, _selectaluno.Fk_aluno))
        End If

    End Sub

    Private Sub DGHorasPorAluno_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGHorasPorAluno.CellDoubleClick
        If DGHorasPorAluno.SkipCellClick(e) Then Exit Sub

        If EFAService.TurmaComTermo(_fk_turma) Then Exit Sub
        Dim JIns As New JInsereAusencia
        Dim AlunoSelect As DTOAlunosSumario = DGHorasPorAluno.CurrentRow.Tag
        Dim sumarioSelected As DTOSumario = DGSumarios.CurrentRow.Tag
        If Not AlunoSelect.Matriculado Then Exit Sub

        If AlunoSelect.Justificada Then
            Select Case e.ColumnIndex
                Case ckbFalta.Index, dgtHorasAcumuladas.Index
                    MyMsg.W("A falta já foi justificada, pelo que não pode ser alterada.")
            End Select
        Else

            ' The duration gets the same midnight correction as in PreencheSumarios before being
            ' handed to the absence dialog with the current absence text from column 3.
            Dim duracao As TimeSpan = sumarioSelected.HoraFim - sumarioSelected.HoraInicio
            If duracao.Hours < 0 Then
                Dim novahora = 24 + duracao.Hours
                Dim novaduracao As New TimeSpan(novahora, duracao.Minutes, 0)
                duracao = novaduracao
            End If

            JIns.PopulateForm("validar dados", DGHorasPorAluno.CurrentRow.Cells(3).Value.ToString, False, AlunoSelect, sumarioSelected.Pk_Sumario, duracao)
            ' When the dialog raises Refresh, the student list of the current summary is rebuilt.
            AddHandler JIns.Refresh, AddressOf PreencheAlunoTurma
            JIns.ShowDialog()
        End If
    End Sub

    Private Sub MeteHora(ByVal hora As String)
        ' Writes into the absence column (index 3) of the current student row.
        DGHorasPorAluno.CurrentRow.Cells(3).Value = hora
    End Sub

    ''' <summary>
    ''' Duration text (hh:mm) per summary key, filled by PreencheSumarios. The lookup in
    ''' PreencheAlunoTurma expects every listed summary to have an entry here.
    ''' </summary>
    Dim dicionariohorasduracao As New Dictionary(Of Integer, String)

#Region "Handles"
    ''' <summary>
    ''' Both handlers report the session id as identity, tying them to this user's session on the
    ''' bus.
    ''' </summary>
    Public ReadOnly Property Identity As String Implements IHandle(Of Msg.TurmaSumariosAlterada).Identity, IHandle(Of Msg.AlunoMatriculado).Identity
        Get
            Return Me.SessionId
        End Get
    End Property
    ''' <summary>
    ''' Stores the class context carried by the message, sets the report's class key, then
    ''' repopulates and shows the control.
    ''' </summary>
    Public Sub React(ByVal message As Msg.TurmaSumariosAlterada) Implements IHandle(Of Msg.TurmaSumariosAlterada).React
        _fk_turma = message.Pk_Turma
        _tipo = message.Tipo
        _LE = message.Disciplina
        _fk_dt = message.Fk_DT
        _nivels = message.Niveis
        ReportHelper.Reporting_FK_Turma_Sumarios = message.Pk_Turma
        PopulateForm()
        Visible = True
    End Sub

    ''' <summary>
    ''' Reloads the students of the selected summary; does nothing while _fk_sumario is 0.
    ''' </summary>
    Public Sub React1(ByVal message As Msg.AlunoMatriculado) Implements IHandle(Of Msg.AlunoMatriculado).React
        PreencheAlunoTurma()
    End Sub

    Private Sub menusumariosaulas_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Registers this control for both message types when it loads.
        Bus.Register(Of Msg.TurmaSumariosAlterada)(Me)
        Bus.Register(Of Msg.AlunoMatriculado)(Me)
    End Sub
#End Region
#Region "Apaga Sumarios"
    Private Sub btApagar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btApagar.Click
        If DGSumarios.CurrentRow Is Nothing Then Exit Sub
        ' Apaga is passed as the action of the yes/no prompt.
        MyMsg.YN("Deseja apagar o sumário selecionado?", New Action(AddressOf Apaga))
    End Sub
    Private Sub Apaga()
        Dim _Sumario As DTOSumario = DGSumarios.CurrentRow.Tag
        ' Deletes with the current user name and an empty text, then rebuilds the list. The
        ' student grid is cleared afterwards, so it stays empty until a summary is clicked.
        sSumario.ApagaSumario(_Sumario.Pk_Sumario, UserHelper.NomeUtilizador, "")
        PreencheSumarios()
        DGHorasPorAluno.Clear()
    End Sub

#End Region

#Region "Mete Ausência"
    Private Sub DGHorasPorAluno_CellValueChanged(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGHorasPorAluno.CellValueChanged

        If DGHorasPorAluno.SkipCellClick(e) Then Exit Sub

        If EFAService.TurmaComTermo(_fk_turma) Then Exit Sub

        ' Fires when a student cell changes; only enrolled students of classes without a
        ' conclusion term are saved.
        Dim AlunoSelect As DTOAlunosSumario = DGHorasPorAluno.CurrentRow.Tag

        If Not AlunoSelect.Matriculado Then Exit Sub

        Dim sumarioSelected As DTOSumario = DGSumarios.CurrentRow.Tag

        Dim duracao As TimeSpan = sumarioSelected.HoraFim - sumarioSelected.HoraInicio

        If duracao.Hours < 0 Then
            Dim novahora = 24 + duracao.Hours
            Dim novaduracao As New TimeSpan(novahora, duracao.Minutes, 0)
            duracao = novaduracao
        End If

        ' Duration as zero-padded hh:mm; 09:00 to 12:30 gives 03:30.
        Dim horaTotal As String = duracao.Hours.ToString
        Dim minutoTotal As String = duracao.Minutes.ToString

        If horaTotal.Length = 1 Then
            horaTotal = "0" & horaTotal
        End If

        If minutoTotal.Length = 1 Then
            minutoTotal = "0" & minutoTotal
        End If

        ' Valor a Sim
        If CBool(DGHorasPorAluno.CurrentRow.Cells(Me.ckbFalta.Name).Value) Then

            ' Ticked: the whole summary counts as absence, so 03:30 is saved as absence and
            ' presence shows 00:00.
            Dim objser As New SumarioService
            Dim ausencia1 = objser.GuardaAusencia(AlunoSelect.Pk_Ausencia, _fk_sumario, AlunoSelect.Fk_aluno, horaTotal & ":" & minutoTotal)
            ' The DTO takes the saved absence and its key, so the next toggle passes the same
            ' Pk_Ausencia to GuardaAusencia.
            AlunoSelect.Ausencia = ausencia1.HorasAusencia
            AlunoSelect.Pk_Ausencia = ausencia1.Pk_Ausencia
            DGHorasPorAluno.CurrentRow.Cells(2).Value = "00:00"
            DGHorasPorAluno.CurrentRow.Cells(3).Value = horaTotal & ":" & minutoTotal
        Else
            ' Unticked: absence is saved as 00:00, and the full duration is shown as presence
            ' again.
            Dim objser As New SumarioService
            Dim ausencia1 = objser.GuardaAusencia(AlunoSelect.Pk_Ausencia, _fk_sumario, AlunoSelect.Fk_aluno, "00:00")
            AlunoSelect.Ausencia = ausencia1.HorasAusencia
            AlunoSelect.Pk_Ausencia = ausencia1.Pk_Ausencia
            DGHorasPorAluno.CurrentRow.Cells(2).Value = horaTotal & ":" & minutoTotal
            DGHorasPorAluno.CurrentRow.Cells(3).Value = "00:00"
        End If
    End Sub
#End Region
End Class
