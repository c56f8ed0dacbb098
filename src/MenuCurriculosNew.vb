' Lists classes in one grid, the areas of the clicked class in a second and the modules of the
' clicked area in a third, and lets privileged users create, edit and delete classes and modules
' and save a director for each class. Clicking a class row caches its key, levels, percurso, UFCD
' reference code and professional flag in fields; clicking an area row then uses those fields to
' pick one of four module loaders. Actualiza, React, ApagaModulo and the dialogs read the same
' fields and grid selections, so a class must be clicked before an area, and an area before a
' module. Dialogs opened here refresh the grids through their Disposed, FormClosed, Closed or
' custom events. The two bus handlers, registered on Load, rewrite the professor column in place
' when a message for the cached class arrives.
Imports Gizmox.WebGUI.Forms
Imports InovarDal
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Collections
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarServices.GLOBAL_

Public Class MenuCurriculosNew
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarMais.Core.Bus.IHandle(Of Msg.ProfessorModuloAlterado)
    Implements InovarMais.Core.Bus.IHandle(Of Msg.ProfessoresEmTodosOsModulos)

    ''' <summary>
    ''' Class DTO read from the Tag of the last clicked DGPercursos row; it is replaced on every
    ''' click, even when the permission check that follows stops the handler.
    ''' </summary>
    Private _CurrentRowTurma As DTOTurma
    ''' <summary>
    ''' Module DTO from the last clicked module row; it supplies the keys passed to
    ''' JRegistoProfessorNew.
    ''' </summary>
    Private _CurrentRowModulos As DTOModulos

    Private Service As New EFAService
    ''' <summary>
    ''' Switched off while PopulateForm refills the controls and switched back on at its end; Load
    ''' sets btnGuardaDT as its warning control and cmbDT as the watched control.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty


    ''' <summary>
    ''' The fields from here to _percurso are copied from the clicked class: _Niveis feeds
    ''' DaModulos, _LE is appended to some unit names, _Tipo holds Curso.Profissional and
    ''' _CodigoReferenciaUFCD feeds DaModuloUFCD.
    ''' </summary>
    Private _CodigoReferenciaUFCD As Int32
    Private _Niveis As String
    Private _LE As String
    Private _Tipo As Boolean
    Private _Pk_Turma As Int32
    Private _Pk_Disciplina As Int32
    ''' <summary>
    ''' Set only by CarregaModulosPPT and CarregaModulosUFCD and passed to JRegistoProfessorNew; the
    ''' FM and discipline loaders leave it unchanged, so it holds whichever of those two lists was
    ''' loaded last.
    ''' </summary>
    Private _ListaModulosFT As List(Of DTOModulos)
    Private _ListaModulosAprenderComAutonomia As List(Of DTOModulos)
    ''' <summary>
    ''' True after clicking one of the three technological-training branches and false after a
    ''' discipline row; Actualiza reads it to choose the reload path.
    ''' </summary>
    Private EProfissional As Boolean
    ''' <summary>
    ''' A value of "FM" sends every area click to CarregaModulosFM, whatever row was clicked.
    ''' </summary>
    Private _percurso As String

    ''' <summary>
    ''' Overload with an event-handler signature, so dialogs can attach it to FormClosed or Closed
    ''' and reload the whole control.
    ''' </summary>
    Public Sub PopulateForm(ByVal sender As Object, ByVal e As EventArgs)
        Call PopulateForm()
    End Sub

    Public Sub PopulateForm()
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        Call FillRpts()

        btnApagarModulo.Visible = False
        ' Module recovery is shown only to administrators, and Button1 only when
        ' TipoUtilizadorProgramaInovar is set.
        btRecuperarModulos.Visible = UserHelper.TipoUtilizadorProgramaAdministrador
        Button1.Visible = UserHelper.TipoUtilizadorProgramaInovar


        ' Users who are not administrator, EFA coordinator or services lose create, delete and
        ' director editing and the MISI button, but the class grid is still filled below.
        If Not UserHelper.TipoUtilizadorProgramaAdministrador And Not UserHelper.TipoUtilizadorProgramaCoordenadorEFA And Not UserHelper.TipoUtilizadorProgramaServicos Then
            btNovo.Enabled = False
            btApagar.Enabled = False
            btnApagarModulo.Enabled = False
            cmbDT.Enabled = False
            btnGuardaDT.Enabled = False
            btnMisi.Visible = False
        End If
        ' After the class grid is refilled, both dependent grids are emptied, so after any dialog
        ' closes a class and an area must be clicked again.
        cmbDT.SelectedIndex = -1
        PreencheDGVTurmas()
        DGAreasPorCurso.Clear()
        DGUnidadesPorArea.Clear()
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub FillRpts()
        BarraImpressoes1.PopulateForm({New EFA03(), New EFA04(), New EFA05(), New EFA06(), New EFA07()})
    End Sub

    ''' <summary>
    ''' Builds a two-column table of every loaded professor, sorts it by name and binds it with the
    ''' key as value; it is rebuilt on each accepted class click and leaves nothing selected.
    ''' </summary>
    Private Sub PreencheComboDTs()
        Dim dt As New DataTable
        dt.Columns.Add("PK_Professor", GetType(Int32))
        dt.Columns.Add("NomeProfessor", GetType(String))
        dt.AcceptChanges()

        Dim listaPessoas As New InovarDal.DALIDENT.ProfessorCollection
        listaPessoas = listaPessoas.Load
        For Each Profs As InovarDal.DALIDENT.Professor In listaPessoas
            dt.Rows.Add(Profs.Pk_Professor, Profs.Nome)
            dt.AcceptChanges()
        Next

        cmbDT.DataSource = GLOBAL_.UtilService.SortDataTable(dt, "NomeProfessor", True)
        cmbDT.DisplayMember = "NomeProfessor"
        cmbDT.ValueMember = "PK_Professor"
        cmbDT.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' A class is skipped if VerificaUtilizador refuses it, or if its Termo flag is set while
    ''' ckbTermos is unchecked. For professional courses the shown name is Percurso &amp; " - "
    ''' &amp; Designacao; for other courses it is Percurso alone.
    ''' </summary>
    Private Sub PreencheDGVTurmas()
        Dim listaTurmas As List(Of DTOTurma) = Service.DaTurmas()
        DGPercursos.Clear()

        For Each turma As DTOTurma In listaTurmas
            If VerificaUtilizador(turma.Pk_Turma) = False Then Continue For
            If Not ckbTermos.Checked And turma.Termo Then Continue For

            ' One course lookup is made per listed class, to read its Profissional flag.
            Dim Curso As DTOCurso = Service.DaDadosDoCurso(turma.Pk_Curso)
            Dim desig As String = turma.Percurso
            If Curso.Profissional Then desig += " - " & turma.Designacao

            DGPercursos.Rows.Add(desig, turma.Financiamento, turma.Disciplina, turma.NomeTurma, turma.Inicio, turma.Fim, turma.Termo)
            ' The Tag keeps the whole DTO, which the click and double-click handlers read back.
            DGPercursos.LastRow().Tag = turma

        Next

    End Sub

    ''' <summary>
    ''' The three privileged roles get True without a service call; any other user is checked
    ''' against the class through DocenteService with their own professor key.
    ''' </summary>
    Private Function VerificaUtilizador(ByVal Pk_Turma As Integer) As Boolean
        ' Só entra se o professor tiver acesso à turma, caso contrário não vê as turmas.
        ' Foi acordado com a DGE depois de uma auditoria que poderiam vir colocar um relatório com alunos que não são para estar na internet e eles iam ser penalizados.
        ' Para isso ser menos penoso para os auditados, os programas passam a controlar os dados que os professores podem ou não aceder. Neste caso as turmas.
        ' Os administradores podem ver sempre.

        If UserHelper.TipoUtilizadorProgramaAdministrador = True Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA = True Or UserHelper.TipoUtilizadorProgramaServicos = True Then Return True

        Return (New DocenteService).VerificaTurmaDoProfessor(UserHelper.UtilizadorProgramaPKProfessor, Pk_Turma)
    End Function

    Private Sub DGPercursos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGPercursos.CellClick
        If DGPercursos.SkipCellClick(e) Then Exit Sub

        Dim dgv As DataGridViewRow = Utils.GetDGViewRow(sender, e)
        _CurrentRowTurma = CType(dgv.Tag, DTOTurma)
        Dim Curso As DTOCurso = Service.DaDadosDoCurso(_CurrentRowTurma.Pk_Curso)

        ' Other users get past this check only when they are the class director; otherwise the
        ' area grid and combo stay as they were.
        If Not UserHelper.TipoUtilizadorProgramaAdministrador And Not UserHelper.TipoUtilizadorProgramaCoordenadorEFA And Not UserHelper.TipoUtilizadorProgramaServicos And Not (UserHelper.UtilizadorProgramaPKProfessor = _CurrentRowTurma.Fk_DirectorTurma) Then Exit Sub

        _Tipo = Curso.Profissional
        _Pk_Turma = _CurrentRowTurma.Pk_Turma
        _LE = _CurrentRowTurma.Disciplina
        _Niveis = _CurrentRowTurma.Niveis
        _CodigoReferenciaUFCD = _CurrentRowTurma.CodigoReferenciaUFCD
        _percurso = _CurrentRowTurma.Percurso

        lblNomeUFCD.Text = "Curso: " & _CurrentRowTurma.Designacao
        ' An empty Designacao is shown as a school course.
        If _CurrentRowTurma.Designacao = "" Then lblNomeUFCD.Text = "Curso: Escolar"
        PreencheDGVDisciplinas(Curso.Profissional)

        ' The combo is rebuilt below and that rebuild clears the selection, so the director is
        ' selected again once PreencheComboDTs has run.
        cmbDT.SelectedValue = _CurrentRowTurma.Fk_DirectorTurma

        btAddModulo.Visible = False
        DGUnidadesPorArea.Clear()
        lblNomeUnidade.Text = ""
        PreencheComboDTs()
        cmbDT.SelectedValue = _CurrentRowTurma.Fk_DirectorTurma
        ' The class key is written to ReportHelper's shared property on each accepted class click.
        ReportHelper.Reporting_FK_Turma_Sumarios = _CurrentRowTurma.Pk_Turma
        dirtyWarning.SetOriginalWarningControlTemplate()

    End Sub


    ''' <summary>
    ''' Adds one tagged row per discipline. A professional class also gets a "Formação Tecnológica"
    ''' row; a non-professional class with no disciplines gets "Formação Tecnológica " with a
    ''' trailing space. Neither extra row has a Tag or a third cell.
    ''' </summary>
    Private Sub PreencheDGVDisciplinas(Tipo As Boolean)
        'recupera as áreas e mais importante o tempo da formação tecnológica
        Dim listaDisciplinas As List(Of DTODisciplinasEFA) = Service.DaDisciplinasPorTurma(_Pk_Turma)
        DGAreasPorCurso.Clear()

        For Each Disciplina As DTODisciplinasEFA In listaDisciplinas
            DGAreasPorCurso.Rows.Add(Disciplina.Disciplina, Disciplina.Horas, Disciplina.Pk_Disciplina)
            DGAreasPorCurso.LastRow().Tag = Disciplina
        Next
        If Tipo = True Then
            'tem que ir ver as horas que dura a formação tecnológica nesta déla....
            'se for profissional está tudo no mesmo módulo....
            Dim DuracaoFT As Int32 = Service.DaDuracaoFormacaoTecnologica(_Pk_Turma)
            DGAreasPorCurso.Rows.Add("Formação Tecnológica", DuracaoFT)
        End If

        If Tipo = False And listaDisciplinas.Count = 0 Then
            Dim DuracaoFT As Int32 = Service.DaDuracaoFormacaoTecnologica(_Pk_Turma)
            ' The trailing space is the only difference from the professional row text; the area
            ' click handler and Actualiza compare the exact text to route this row to
            ' CarregaModulosPPT.
            DGAreasPorCurso.Rows.Add("Formação Tecnológica ", DuracaoFT)
        End If


    End Sub

    ''' <summary>
    ''' Routing order: percurso "FM" wins for any row; next, the exact text "Formação Tecnológica"
    ''' loads UFCD modules; then the same text with a trailing space loads PPT modules. Any other
    ''' row is a discipline read from the Tag.
    ''' </summary>
    Private Sub DGAreasPorCurso_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAreasPorCurso.CellClick
        If DGAreasPorCurso.SkipCellClick(e) Then Exit Sub
        btnApagarModulo.Visible = False
        btAddModulo.Visible = False

        If _percurso = "FM" Then
            btnApagarModulo.Visible = True
            btApagaModEscolar.Visible = False
            lblNomeUnidade.Text = "Área: Formação Tecnológica"
            CarregaModulosFM()
            EProfissional = True
        ElseIf DGAreasPorCurso.CurrentRow.Cells(0).Value.ToString = "Formação Tecnológica" Then
            btnApagarModulo.Visible = True
            btApagaModEscolar.Visible = False
            lblNomeUnidade.Text = "Área: Formação Tecnológica"
            CarregaModulosUFCD()
            EProfissional = True
        ElseIf DGAreasPorCurso.CurrentRow.Cells(0).Value.ToString = "Formação Tecnológica " Then
            btnApagarModulo.Visible = True
            btApagaModEscolar.Visible = False
            ' The label keeps the trailing space because Actualiza compares against this text to
            ' reload the PPT list.
            lblNomeUnidade.Text = "Área: Formação Tecnológica "
            CarregaModulosPPT()
            EProfissional = True
        Else

            ' Only discipline rows carry a Tag, which is why this branch comes last.
            Dim Disciplina = CType(DGAreasPorCurso.CurrentRow.Tag, InovarServices.DALDTOs.DTODisciplinasEFA)
            _Pk_Disciplina = Disciplina.Pk_Disciplina
            ' Deleting school modules is offered only to users with TipoUtilizadorProgramaInovar.
            btApagaModEscolar.Visible = UserHelper.TipoUtilizadorProgramaInovar
            PreencheDGVModulos()
            lblNomeUnidade.Text = "Área: " & Disciplina.Disciplina
            EProfissional = False

        End If
    End Sub

    ''' <summary>
    ''' Loads the modules for the cached class, levels and discipline, then fetches every referenced
    ''' Modulo in one call. Where a Modulo matches, its Designacao and CodigoDesignativo replace the
    ''' unit name and code. The rows are sorted by unit name, ascending.
    ''' </summary>
    Private Sub PreencheDGVModulos()
        Dim listaModulos As List(Of DTOModulos) = Service.DaModulos(_Pk_Turma, _Niveis, _Pk_Disciplina)
        ' Duplicate module keys are removed before the lookup, so keys 5, 5, 7 become a request
        ' for 5 and 7.
        Dim ListaPk_Modulos As List(Of Int32) = (From dto As DTOModulos In listaModulos Select dto.Fk_Modulo).Distinct.ToList
        Dim ListaModulosNet As List(Of Modulo) = (New EFAService).DaListaModulos(ListaPk_Modulos).GetList
        DGUnidadesPorArea.Clear()


        For Each Modulo As DTOModulos In listaModulos
            Dim desig As String = Modulo.Unidade
            Dim cod As String = Modulo.CodUnidade
            Dim ck = Modulo.Fk_Modulo

            ' This suffix survives only when no Modulo matches below, because a match overwrites
            ' desig.
            If Modulo.Unidade = "LC_B2_LE_A" Or Modulo.Unidade = "LC_B2_LE_B" Or Modulo.Unidade = "LC_B3_LE_A" Or Modulo.Unidade = "LC_B3_LE_B" Then
                'aqui só corre para TEIP que depois faz conversão para LE
                desig += " (" & _LE & ")"
            End If

            ' The key is copied to a local first, so the lambda compares against this row's
            ' module.
            Dim Mod0 As Modulo = ListaModulosNet.Find(Function(x) x.Pk_Modulo = ck)
            If Mod0 IsNot Nothing Then
                desig = Mod0.Designacao
                cod = Mod0.CodigoDesignativo
            End If

            ' Columns: code, name, professor, an empty fourth cell and hours; a click on column 2
            ' or 3 opens the professor dialog.
            DGUnidadesPorArea.Rows.Add(cod, desig, Modulo.Professor, "", Modulo.Horas)
            DGUnidadesPorArea.LastRow().Tag = Modulo
        Next

        DGUnidadesPorArea.Sort(dgtNomeUnidade, System.ComponentModel.ListSortDirection.Ascending)
    End Sub


    ''' <summary>
    ''' Same name and code mapping as PreencheDGVModulos, without the suffix, for the FM percurso;
    ''' it also shows btAddModulo, and SaveModulo reloads through it.
    ''' </summary>
    Private Sub CarregaModulosFM()
        'chamada para carregar as cadeiras da FM....

        btAddModulo.Visible = True
        Dim listaModulos As List(Of DTOModulos) = Service.DaModuloUFCD_FM(_Pk_Turma)
        Dim ListaPk_Modulos As List(Of Int32) = (From dto As DTOModulos In listaModulos Select dto.Fk_Modulo).Distinct.ToList
        Dim ListaModulosNet As List(Of Modulo) = (New EFAService).DaListaModulos(ListaPk_Modulos).GetList
        DGUnidadesPorArea.Clear()


        For Each Modulo As DTOModulos In listaModulos
            Dim desig As String = Modulo.Unidade
            Dim cod As String = Modulo.CodUnidade
            Dim ck = Modulo.Fk_Modulo

            Dim Mod0 As Modulo = ListaModulosNet.Find(Function(x) x.Pk_Modulo = ck)
            If Mod0 IsNot Nothing Then
                desig = Mod0.Designacao
                cod = Mod0.CodigoDesignativo
            End If

            DGUnidadesPorArea.Rows.Add(cod, desig, Modulo.Professor, "", Modulo.Horas)
            DGUnidadesPorArea.LastRow().Tag = Modulo
        Next

        DGUnidadesPorArea.Sort(dgtNomeUnidade, System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    ''' <summary>
    ''' Shows the PPT modules with their raw unit names and codes, without any Modulo lookup, and
    ''' keeps the list for the professor dialog.
    ''' </summary>
    Private Sub CarregaModulosPPT()
        Dim listaModulos As List(Of DTOModulos) = Service.DaModulosPPT(_Pk_Turma)
        _ListaModulosFT = listaModulos
        DGUnidadesPorArea.Clear()

        For Each Modulo2 As DTOModulos In listaModulos
            DGUnidadesPorArea.Rows.Add(Modulo2.CodUnidade, Modulo2.Unidade, Modulo2.Professor, "", Modulo2.Horas)
            DGUnidadesPorArea.LastRow().Tag = Modulo2
        Next

        DGUnidadesPorArea.Sort(dgtNomeUnidade, System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Loads the UFCD modules matching the class and its cached reference code, with no Modulo
    ''' lookup, and keeps the list for the professor dialog.
    ''' </summary>
    Private Sub CarregaModulosUFCD()

        Dim listaModulos As List(Of DTOModulos) = Service.DaModuloUFCD(_Pk_Turma, _CodigoReferenciaUFCD)
        _ListaModulosFT = listaModulos
        DGUnidadesPorArea.Clear()

        For Each Modulo2 In listaModulos
            DGUnidadesPorArea.Rows.Add(Modulo2.CodUnidade, Modulo2.Unidade, Modulo2.Professor, "", Modulo2.Horas)
            DGUnidadesPorArea.LastRow().Tag = Modulo2
        Next

        DGUnidadesPorArea.Sort(dgtNomeUnidade, System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    Private Sub DGUnidadesPorArea_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGUnidadesPorArea.CellClick
        If DGUnidadesPorArea.SkipCellClick(e) Then Exit Sub

        ' Only the three privileged roles may assign professors.
        If Not UserHelper.TipoUtilizadorProgramaAdministrador And Not UserHelper.TipoUtilizadorProgramaCoordenadorEFA And Not UserHelper.TipoUtilizadorProgramaServicos Then Exit Sub
        'provavelmente deve estar assim até que passe o aplicar as permissões a todos os professores....
        'está demasiado confuso

        Dim dgv As DataGridViewRow = Utils.GetDGViewRow(sender, e)

        _CurrentRowModulos = CType(dgv.Tag, DTOModulos)
        ' Columns 2 and 3 hold the professor and the empty cell beside it; clicks on the other
        ' columns only update _CurrentRowModulos.
        If e.ColumnIndex.IsIn(2, 3) Then
            Dim pr As New JRegistoProfessorNew
            pr.PopulateForm(_CurrentRowModulos.Fk_Modulo, _CurrentRowModulos.Pk_ModuloTurma, _CurrentRowTurma.Pk_Turma, _CurrentRowModulos.TipoModulo, _Tipo, _CurrentRowTurma.Inicio, _CurrentRowTurma.Fim, _CurrentRowTurma.NomeTurma, _CurrentRowModulos.Unidade, _ListaModulosFT)
            ' The reload runs when the dialog is disposed, so the grid shows any change the dialog
            ' saved.
            AddHandler pr.Disposed, AddressOf Actualiza
            pr.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Reloads the module grid by the same routing as the area click, without reading the area
    ''' grid. The PPT case is recognised from the label text: "Área: Formação Tecnológica " with the
    ''' trailing space gives PPT, and the same text without it gives UFCD.
    ''' </summary>
    Private Sub Actualiza(ByVal sender As Object, ByVal e As EventArgs)

        If EProfissional Then
            If _percurso = "FM" Then
                CarregaModulosFM()
            ElseIf lblNomeUnidade.Text = "Área: Formação Tecnológica " Then
                CarregaModulosPPT()
            Else
                CarregaModulosUFCD()
            End If
        Else
            PreencheDGVModulos()
        End If

    End Sub

    'abaixo esta o codigo da janela de inserir uma turma com um novo percurso e UFCD

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Dim InserirPercurso As New JInserirPercurso
        InserirPercurso.PopulateForm()
        AddHandler InserirPercurso.FormClosed, AddressOf PopulateForm
        InserirPercurso.ShowDialog()

    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        ' ApagaTurma is handed to the yes/no prompt as its callback.
        MyMsg.YN("Quer apagar esta Turma?", AddressOf ApagaTurma)
    End Sub


    ''' <summary>
    ''' Refuses to delete a class with enrolled students. Otherwise it deletes through the service
    ''' with the user name and then reloads the control.
    ''' </summary>
    Private Sub ApagaTurma()
        If DGPercursos.CurrentRow Is Nothing Then Exit Sub

        ' The check uses _CurrentRowTurma, the last clicked class row, and not
        ' DGPercursos.CurrentRow.
        Dim AlunosIncritos As Boolean = Service.VerificaAlunosIncritos(_CurrentRowTurma.Pk_Turma)

        If AlunosIncritos = True Then
            MyMsg.W("A turma que tentou apagar tem alunos incritos.")
            Exit Sub
        End If

        Service.ApagaTurma(_CurrentRowTurma, UserHelper.NomeUtilizador)

        PopulateForm()
        DGAreasPorCurso.Clear()
        DGUnidadesPorArea.Clear()

    End Sub



    ''' <summary>
    ''' Both bus identities return SessionId, so the control is tied to its session for both message
    ''' types.
    ''' </summary>
    Public ReadOnly Property Identity As String Implements InovarMais.Core.Bus.IHandle(Of Msg.ProfessorModuloAlterado).Identity
        Get
            Return SessionId
        End Get
    End Property

    Public Sub React(message As Msg.ProfessorModuloAlterado) Implements InovarMais.Core.Bus.IHandle(Of Msg.ProfessorModuloAlterado).React
        ' Messages for any class other than the cached one are ignored.
        If message.Pk_Turma <> _Pk_Turma Then Exit Sub

        dirtyWarning.SetOriginalWarningControlTemplate()


        For Each dgv As Gizmox.WebGUI.Forms.DataGridViewRow In DGUnidadesPorArea.Rows
            Dim modulo As DTOModulos = dgv.Tag
            ' Only the first row whose Pk_ModuloTurma matches is updated.
            If message.Pk_ModuloTurma = modulo.Pk_ModuloTurma Then
                dgv.Cells(dgtProfessor.Name).Value = message.NomeProfessor
                Exit For
            End If
        Next
    End Sub

    Private Sub MenuCurriculosNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Registers this control for both message types, so that React and React1 receive them.
        Bus.Register(Of Msg.ProfessorModuloAlterado)(Me)
        Bus.Register(Of Msg.ProfessoresEmTodosOsModulos)(Me)

        dirtyWarning.SetWarningControl(btnGuardaDT)
        dirtyWarning.SetControlsToHandlerWhenDirty(cmbDT)
    End Sub

    Private Sub DGPercursos_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGPercursos.CellDoubleClick
        If DGPercursos.SkipCellClick(e) Then Exit Sub

        'abre janela de adicionar percurso no modo de edição
        Dim _CurrentRowTurma As DTOTurma = CType(DGPercursos.CurrentRow.Tag, DTOTurma)
        If Not UserHelper.TipoUtilizadorProgramaAdministrador And Not UserHelper.TipoUtilizadorProgramaCoordenadorEFA And Not UserHelper.TipoUtilizadorProgramaServicos Then Exit Sub
        'provavelmente deve estar assim até que passe o aplicar as permissões a todos os professores....
        'está demasiado confuso

        Dim Jip As New JInserirPercurso
        AddHandler Jip.FormClosed, AddressOf PopulateForm
        ' Sixteen values from the class DTO prefill the dialog, and FormClosed reloads the
        ' control.
        Jip.PopulateToEdit(_CurrentRowTurma.Pk_Turma, _CurrentRowTurma.Pk_Curso, _CurrentRowTurma.Disciplina, _CurrentRowTurma.Inicio, _CurrentRowTurma.Fim, _CurrentRowTurma.CodigoReferenciaUFCD, _CurrentRowTurma.Designacao, _CurrentRowTurma.NomeTurma, _CurrentRowTurma.Financiamento, _CurrentRowTurma.Termo, _CurrentRowTurma.idEscola, _CurrentRowTurma.ExpTurma, _CurrentRowTurma.AgrupamentoTurma, _CurrentRowTurma.IDTurmaExportacao, _CurrentRowTurma.TurmaParaConsulta, _CurrentRowTurma.FCT)
        Jip.ShowDialog()

    End Sub

    Private Sub btnApagarModulo_Click(sender As Object, e As EventArgs) Handles btnApagarModulo.Click
        If DGAreasPorCurso.CurrentRow Is Nothing Then Exit Sub
        ' The check uses _Pk_Turma, the class cached by the last accepted click.
        Dim AlunosIncritos As Boolean = Service.VerificaAlunosIncritos(_Pk_Turma)

        ' Inovar users may delete modules of a class with enrolled students after the password
        ' dialog. Everyone else is stopped by the check below.
        If UserHelper.TipoUtilizadorProgramaInovar Then
            If AlunosIncritos Then
                Dim janelapss As New JAskPassword
                ' On this path the password dialog's Runit event calls ApagaModulo directly, with
                ' no yes/no prompt.
                AddHandler janelapss.Runit, AddressOf ApagaModulo
                janelapss.ShowDialog()
                Exit Sub
            End If
        End If
        If AlunosIncritos = True Then
            MyMsg.W("Não pode apagar o módulo pois há alunos matriculados nesta turma.")
        Else
            MyMsg.YN("Tem a certeza que quer apagar o modulo?", AddressOf ApagaModulo)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected module row through ApagarModuloProfissional, where a non-empty result
    ''' is a message to show. On success it removes the row and subtracts its hours from the
    ''' selected area row: an area of 100 hours with a 25-hour module becomes 75.
    ''' </summary>
    Private Sub ApagaModulo()

        Dim ModuloDG As DataGridViewRow = DGUnidadesPorArea.CurrentRow
        If ModuloDG Is Nothing Then Exit Sub
        Dim ModuloTagDTO As DTOModulos = CType(ModuloDG.Tag, DTOModulos)
        Dim DadoPK_ModuloTurma As Int32 = ModuloTagDTO.Pk_ModuloTurma

        Dim Resultado As String = Service.ApagarModuloProfissional(DadoPK_ModuloTurma)

        If Resultado <> "" Then
            MyMsg.W(Resultado)
        Else
            DGUnidadesPorArea.Rows.Remove(ModuloDG)
            ' Cell 1 of the area row holds its hours, as added by PreencheDGVDisciplinas.
            DGAreasPorCurso.CurrentRow.Cells(1).Value = CInt(DGAreasPorCurso.CurrentRow.Cells(1).Value) - ModuloTagDTO.Horas
        End If

    End Sub

    Private ReadOnly Property Identity1 As String Implements InovarMais.Core.Bus.IHandle(Of Msg.ProfessoresEmTodosOsModulos).Identity
        Get
            Return SessionId
        End Get
    End Property

    ''' <summary>
    ''' For the cached class, every module row gets the same professor name.
    ''' </summary>
    Public Sub React1(message As Msg.ProfessoresEmTodosOsModulos) Implements InovarMais.Core.Bus.IHandle(Of Msg.ProfessoresEmTodosOsModulos).React
        If message.Pk_Turma <> _Pk_Turma Then Exit Sub

        For Each dgv1 As Gizmox.WebGUI.Forms.DataGridViewRow In DGUnidadesPorArea.Rows
            dgv1.Cells(dgtProfessor.Name).Value = message.NomeProfessor
        Next

    End Sub

    Private Sub btnMisi_Click(sender As Object, e As EventArgs) Handles btnMisi.Click

        ' Without a selected class row the MISI dialog is not opened.
        If DGPercursos.CurrentRow Is Nothing Then
            MyMsg.W("Tem que selecionar uma turma!")
            Exit Sub
        End If

        Dim _CurrentRowTurma As DTOTurma = CType(DGPercursos.CurrentRow.Tag, DTOTurma)
        Dim CorrMisi As New J_CorrespondensiaMISI
        CorrMisi.PopulateForm(_CurrentRowTurma)
        ' Closing the MISI dialog reloads the whole control.
        AddHandler CorrMisi.Closed, AddressOf PopulateForm
        CorrMisi.ShowDialog()

    End Sub

    Private Sub btnGuardaDT_Click(sender As Object, e As EventArgs) Handles btnGuardaDT.Click
        ' With no director chosen, only a warning is shown and nothing is saved.
        If cmbDT.SelectedValue Is Nothing Then
            MyMsg.W("Tem que selecionar um mediador antes de o tentar guardar")
            cmbDT.SelectedValue = Nothing
            Exit Sub
        End If

        ' Loads the class record by its key column, sets the director and saves it.
        Dim Turma As New Turma(DALEducacaoFormacaoAdultos.Turma.Columns.Pk_Turma, _CurrentRowTurma.Pk_Turma)
        Turma.Fk_ProfessorDirectorTurma = cmbDT.SelectedValue
        Turma.Save()
        ' The cached DTO is updated too, so the director check on the next click of this row sees
        ' the new value.
        _CurrentRowTurma.Fk_DirectorTurma = cmbDT.SelectedValue
        MyMsg.W("Mediador guardado!")


    End Sub

    Private Sub btRecuperarModulos_Click(sender As Object, e As EventArgs) Handles btRecuperarModulos.Click

        Dim RecuperaModulos As New JRecuperaModulos
        RecuperaModulos.PopulateForm(_Pk_Turma)
        ' Recovered modules are shown by reloading the discipline module list with the cached
        ' class, levels and discipline.
        AddHandler RecuperaModulos.ModulosRecuperados, AddressOf PreencheDGVModulos
        RecuperaModulos.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim RecuperaModulos As New JRecuperaModulosEscolares
        ' Opens school module recovery for the clicked class; no refresh handler is attached.
        RecuperaModulos.PopulateForm(_CurrentRowTurma.Pk_Turma)
        RecuperaModulos.ShowDialog()

    End Sub

    Private Sub btApagaModEscolar_Click(sender As Object, e As EventArgs) Handles btApagaModEscolar.Click
        If DGAreasPorCurso.CurrentRow Is Nothing Then Exit Sub
        Dim AlunosIncritos As Boolean = Service.VerificaAlunosIncritos(_Pk_Turma)

        ' Same rule as for professional modules: only Inovar users get past enrolled students,
        ' through the password dialog.
        If UserHelper.TipoUtilizadorProgramaInovar Then
            If AlunosIncritos Then
                Dim janelapss As New JAskPassword
                AddHandler janelapss.Runit, AddressOf ApagaModuloEscolar
                janelapss.ShowDialog()
                Exit Sub
            End If
        End If
        If AlunosIncritos = True Then
            MyMsg.W("Não pode apagar o módulo pois há alunos matriculados nesta turma.")
        Else
            MyMsg.YN("Tem a certeza que quer apagar o modulo?", AddressOf ApagaModuloEscolar)
        End If
    End Sub
    ''' <summary>
    ''' Works like ApagaModulo, but deletes through ApagarModuloEscolar.
    ''' </summary>
    Private Sub ApagaModuloEscolar()

        Dim ModuloDG As DataGridViewRow = DGUnidadesPorArea.CurrentRow
        If ModuloDG Is Nothing Then Exit Sub
        Dim ModuloTagDTO As DTOModulos = CType(ModuloDG.Tag, DTOModulos)
        Dim DadoPK_ModuloTurma As Int32 = ModuloTagDTO.Pk_ModuloTurma


        Dim Resultado As String = Service.ApagarModuloEscolar(DadoPK_ModuloTurma)

        If Resultado <> "" Then
            MyMsg.W(Resultado)
        Else
            DGUnidadesPorArea.Rows.Remove(ModuloDG)
            DGAreasPorCurso.CurrentRow.Cells(1).Value = CInt(DGAreasPorCurso.CurrentRow.Cells(1).Value) - ModuloTagDTO.Horas
        End If

    End Sub

    Private Sub ckbTermos_CheckedChanged(sender As Object, e As EventArgs) Handles ckbTermos.CheckedChanged
        ' Only the class grid is refilled; the area and module grids keep their contents.
        PreencheDGVTurmas()

    End Sub

    ''' <summary>
    ''' JAddModulo raises GuardaModulo with the chosen Cursos_Ufcd, which SaveModulo then adds to
    ''' the class.
    ''' </summary>
    Private Sub btAddModulo_Click(sender As Object, e As EventArgs) Handles btAddModulo.Click
        Dim forms As New JAddModulo
        AddHandler forms.GuardaModulo, AddressOf SaveModulo

        forms.ShowDialog()

    End Sub


    ''' <summary>
    ''' Adds the UFCD to the cached class and reloads the FM list, the only branch that shows
    ''' btAddModulo.
    ''' </summary>
    Private Sub SaveModulo(u As DALMISI.Cursos_Ufcd)

        Service.AdicionaModuloTurma(_Pk_Turma, u)
        CarregaModulosFM()

    End Sub

End Class
