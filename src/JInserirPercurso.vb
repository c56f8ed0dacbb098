' Lets the user create a class on a training track, or edit an existing one, and then save it.
' PopulateForm (new) or PopulateToEdit (edit) fills the combos for tracks, foreign languages,
' active schools and active classes. Choosing a track shows or hides fields and sets _CodigoMISI.
' Looking up a course code sets the course name label and nivelDoCursoPro. On save the inputs are
' validated, and the class is either created directly through CriaCursoPPT or packed into a
' DTOSaveTurma that is handed to JAdicionarModulosOpcionais. The hash and opcaoporcurso
' dictionaries filled by PreenchePercurso are shared by the change handler and the save path, so
' one populate method must run before the user acts.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarServices.DALDTOs

Public Class JInserirPercurso
    Inherits InovarMais.Core.Web.FormBase
    Dim _inicio As Boolean
    ''' <summary>
    ''' Kept False while a combo's DataSource is being bound, so cmbPercurso_SelectedValueChanged
    ''' ignores binding-time events; it also starts False, so the handler does nothing before the
    ''' first PreenchePercurso.
    ''' </summary>
    Dim Preenche As Boolean

    ''' <summary>
    ''' Stays 0 when the form is filled through PopulateForm; PopulateToEdit sets it to the class
    ''' being edited, and it is passed both to the active-class query and to the save calls.
    ''' </summary>
    Dim _Pk_Turma As Integer = 0
    Dim Editar As Boolean
    Dim Service As New EFAService

    Private _percurso As DTOCurso

    Dim _agrupa As Boolean
    ''' <summary>
    ''' Maps each track's Pk_Curso to its Opcoes value, read when the optional-modules form is
    ''' opened on save.
    ''' </summary>
    Dim opcaoporcurso As New Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' Keyed by Pk_Curso converted to text (for example 7 becomes "7"), so lookups with the combo's
    ''' SelectedValue match after conversion to String.
    ''' </summary>
    Dim hash As New Dictionary(Of String, DTOCurso)
    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Level of the professional course last resolved by a code lookup or a popup choice; it is
    ''' sent unchanged in DTOSaveTurma.
    ''' </summary>
    Dim nivelDoCursoPro As Integer = 0

    Dim _CodigoMISI As Integer = 0

    ''' <summary>
    ''' All filling happens between switching dirtyWarning's warnings off and back on; calling this
    ''' on an instance that was already populated throws, because PreenchePercurso adds the same
    ''' keys to the dictionaries again.
    ''' </summary>
    Public Sub PopulateForm()
        'mark the form as being warning-able
        dirtyWarning.SetWarningsToEnableTo(False)

        'used to evaluate the original warning values
        'remark this line if you don't need it
        dirtyWarning.SetOriginalWarningControlTemplate()

        _inicio = True

        'Preencher os percursos
        PreenchePercurso()

        'Preencher L.E.
        PreencheLEstrageira()

        PreencheComboDeEscolasAgrupamento()

        PreencheTurmas()

        Editar = False

        _inicio = False

        ' Selections are cleared after filling, so the user has to pick a track and language; the
        ' save checks for a missing track.
        PAProfissional.Visible = False
        cmbLinguaEstrangeira.SelectedIndex = -1
        cmbPercurso.SelectedIndex = -1

        'mark the form as being warning-able
        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    Public Sub PopulateToEdit(ByVal Pk_Turma As Integer, ByVal Percurso As Integer, ByVal Disciplina As String, _
                               ByVal Inicio As String, ByVal Fim As String, ByVal CodigoReferenciaUFCD As Integer, _
                               ByVal Designacao As String, ByVal NomeDaTurma As String, ByVal Financiamento As Boolean, _
                               ByVal termo As Boolean, ByVal fkEscola As Integer, ByVal expMisi As Boolean, ByVal agrupa As Boolean, _
                               ByVal idTurmaExp As Integer, ByVal consulta As Boolean, comFCT As Boolean)

        'mark the form as being warning-able
        dirtyWarning.SetWarningsToEnableTo(False)

        'used to evaluate the original warning values
        'remark this line if you don't need it
        dirtyWarning.SetOriginalWarningControlTemplate()

        _agrupa = agrupa

        _inicio = True
        'Criar opções do formulário
        Editar = True
        'Preencher os percursos
        PreenchePercurso()
        'Preencher L.E.
        PreencheLEstrageira()
        PreencheComboDeEscolasAgrupamento()

        ' Must be set before PreencheTurmas so the active-class query receives the edited class's
        ' key instead of 0.
        _Pk_Turma = Pk_Turma

        PreencheTurmas()

        _inicio = False

        ' The track cannot be changed while editing; only its dependent fields remain editable.
        cmbPercurso.Enabled = False

        lblNomeCursoProf.Text = Designacao
        ckbFinanciamento.Checked = Financiamento
        chkTermo.Checked = termo
        ckbExpMISI.Checked = expMisi
        ckbConsulta.Checked = consulta
        ckbFCT.Checked = comFCT
        txtDataFim.Text = Fim
        txtDataInicio.Text = Inicio
        txtCodigoCurso.Text = CodigoReferenciaUFCD
        txtNomeTurma.Text = NomeDaTurma

        cmbPercurso.SelectedValue = Percurso
        cmbLinguaEstrangeira.SelectedValue = Disciplina
        cmbEscola.SelectedValue = fkEscola

        Dim MY_TURMA_FROM_DAL As New InovarDal.DALEducacaoFormacaoAdultos.Curso(Pk_Turma)

        ckbAgrupar.Checked = agrupa
        cmbTurma.SelectedValue = idTurmaExp

        PAProfissional.Visible = False
        ' A nonzero course reference replaces the passed Designacao with the name the service
        ' returns for that code.
        If CodigoReferenciaUFCD <> 0 Then
            lblNomeCursoProf.Text = Service.DaNomeCursoUFCD(CodigoReferenciaUFCD)
        End If

        ' Track 1 has no foreign language, so its label and combo are hidden; the change handler
        ' hides the same fields for tracks 1 and 2.
        If Percurso = 1 Then
            'Percurso é apenas um curso.
            lblLE.Visible = False
            cmbLinguaEstrangeira.Visible = False
        End If

        'mark the form as being warning-able
        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.Close()
        Dispose()

    End Sub

#Region "Preencher Combos"
    Private Sub PreencheTurmas()
        Dim MyTurmaCollection As TurmaCollection = New InovarServices.EducacaoFormacaoAdultos.EFAService().DaTurmasActivas(_Pk_Turma)

        Dim new_dt_turmas As New DataTable
        Dim grid_dv_turmas As DataView
        new_dt_turmas.Columns.Add("Key", GetType(Integer))
        new_dt_turmas.Columns.Add("Value", GetType(String))
        new_dt_turmas.AcceptChanges()

        For Each turma As InovarDal.DALEducacaoFormacaoAdultos.Turma In MyTurmaCollection
            new_dt_turmas.Rows.Add(turma.Pk_Turma, turma.Nome)
        Next

        ' Rows are sorted by the class name in the Value column before binding, with Key holding
        ' Pk_Turma as the combo's value.
        grid_dv_turmas = InovarServices.GLOBAL_.UtilService.SortDataTable(new_dt_turmas, "Value", True)
        Preenche = False
        cmbTurma.DataSource = grid_dv_turmas
        cmbTurma.DisplayMember = "Value"
        cmbTurma.ValueMember = "Key"
        Preenche = True
    End Sub

    'Escola da Agrupadora do IDENT
    Private Sub PreencheComboDeEscolasAgrupamento()
        ' Only schools whose Activa column is True are loaded.
        Dim MyEscolasAgrupamentos = (New InovarDal.DALIDENT.EscolasAgrupamentoCollection().Where(InovarDal.DALIDENT.EscolasAgrupamento.Columns.Activa, True)).Load()

        Dim dt As New DataTable
        dt.Columns.Add("idEscola", GetType(Integer))
        dt.Columns.Add("Escola", GetType(String))
        dt.AcceptChanges()
        For Each escola As InovarDal.DALIDENT.EscolasAgrupamento In MyEscolasAgrupamentos
            dt.Rows.Add(escola.Pk_EscolaAgrupamento, escola.NomeEscola)
        Next

        dt.AcceptChanges()
        cmbEscola.DataSource = dt.DefaultView
        cmbEscola.DisplayMember = "Escola"
        cmbEscola.ValueMember = "idEscola"

        ' No school is preselected; the save refuses to continue while cmbEscola has no value.
        cmbEscola.SelectedIndex = -1
    End Sub


    Private Sub btGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGuardar.Click
        Dim Agrupa As Boolean
        Dim Msg As String = ""
        Dim coursesIDRequired As New List(Of Integer)
        ' Track keys for which a course code is mandatory; for example, track 11 with an empty
        ' code box adds "Tem que escolher um curso." to the messages.
        coursesIDRequired.AddRange({7, 9, 11, 14, 16})
        If cmbPercurso.SelectedValue Is Nothing Then
            MyMsg.W("Não escolheu o percurso.")
            Exit Sub
        End If
        ' The selected track is read again here, so the save uses whatever is selected now rather
        ' than relying on the change handler.
        _percurso = hash(cmbPercurso.SelectedValue.ToString())

        ' For a professional track, a typed code is checked against the service before any other
        ' validation; if nothing is found the box is cleared and the save stops.
        If txtCodigoCurso.Text <> "" And _percurso.Profissional Then
            Dim listTypes As New List(Of Integer)

            ' Tracks 2, 7 and 9 search reference type 2; tracks 11, 14 and 16 search types 3, 4
            ' and 5; other tracks pass an empty type list.
            Select Case CInt(cmbPercurso.SelectedValue)
                Case 2, 7, 9
                    listTypes.Add(2)
                Case 11, 14, 16
                    listTypes.Add(3)
                    listTypes.Add(4)
                    listTypes.Add(5)
            End Select

            Dim listaDeRefencias = Service.PesquisaCodigoUFCD(Trim(txtCodigoCurso.Text), listTypes)

            If listaDeRefencias.Count = 0 OrElse listaDeRefencias Is Nothing Then
                MyMsg.W("Não existe este código de curso.")
                txtCodigoCurso.Text = ""
                Exit Sub
            End If
        End If

        If cmbPercurso.SelectedValue Is Nothing Then Msg = "Não escolheu o percurso." & vbNewLine

        If Not IsDate(txtDataInicio.Text) Then Msg &= "Data de inicio inválida." & vbNewLine
        If Not IsDate(txtDataFim.Text) Then Msg &= "Data de fim inválida." & vbNewLine

        ' An invalid date falls back to MinValue for the start and MaxValue for the end, so the
        ' order check below never fires on top of an invalid-date message.
        Dim dtStart As DateTime = If(IsDate(txtDataInicio.Text), Utils.CDateMinha(txtDataInicio.Text), DateTime.MinValue)
        Dim dtEnd As DateTime = If(IsDate(txtDataFim.Text), Utils.CDateMinha(txtDataFim.Text), DateTime.MaxValue)
        If dtStart > dtEnd Then Msg &= "Data de fim anterior à data de início." & vbNewLine

        If txtNomeTurma.Text = "" Then Msg &= "Nome da turma inválido." & vbNewLine
        If cmbEscola.SelectedValue Is Nothing Then Msg &= "Tem que escolher uma escola."
        If coursesIDRequired.Contains(CInt(cmbPercurso.SelectedValue)) And txtCodigoCurso.Text = "" Then Msg &= "Tem que escolher um curso."

        ' All messages gathered above are shown together in one warning, and nothing is saved.
        If Msg <> "" Then
            MyMsg.W(Msg)
            Exit Sub
        End If

        Dim MyCodigo As String = txtCodigoCurso.Text
        Dim MyNome As String = ""
        Dim Termo As Boolean = False
        ' SelectedValue is converted to String here; when nothing is selected it is replaced with
        ' an empty string below.
        Dim MyIdLinguaEstrangeira As String = cmbLinguaEstrangeira.SelectedValue
        ' An empty course box is stored as the code "0", which also means no course name is sent
        ' (see the check below).
        If txtCodigoCurso.Text = "" Then
            MyCodigo = "0"
        End If
        If cmbLinguaEstrangeira.SelectedValue Is Nothing Then
            MyIdLinguaEstrangeira = ""
        End If

        If chkTermo.Checked Then
            Termo = True
        End If
        ' Professional tracks take the MISI code from the last class of the same course code,
        ' replacing the 0 that the change handler set.
        If _percurso.Profissional Then
            _CodigoMISI = Service.DaCodigoMISIDaUltimaTurmaDoMesmoCurso(MyCodigo)
        End If

        If MyCodigo <> "0" Then
            MyNome = lblNomeCursoProf.Text
        End If
        Dim DeExportacaoNova As Integer
        ' Grouping counts only when the box is checked and a class with a positive key is
        ' selected; CInt of Nothing is 0, so no selection gives 0.
        If ckbAgrupar.Checked AndAlso CInt(cmbTurma.SelectedValue) > 0 Then
            DeExportacaoNova = 1
        Else
            DeExportacaoNova = 0
        End If
        ' The integer is converted to Boolean: 1 becomes True and 0 becomes False.
        Agrupa = DeExportacaoNova

        ' Same designations as in cmbPercurso_SelectedValueChanged, in a different order; both
        ' lists must hold the same set. These tracks are created directly from the parsed dates
        ' and skip the optional-modules step.
        If New List(Of String) From {"PPT - A1", "PPT - A2", "PPT - B1", "PPT - B2", "A1+2 - PFOL", "B1+2 - PFOL", "AFCB"}.Contains(_percurso.Designacao) Then

            Dim new_percurso As New InovarServices.EducacaoFormacaoAdultos.CursosService
            new_percurso.CriaCursoPPT(_Pk_Turma, _percurso.Pk_Curso, dtStart, dtEnd, txtNomeTurma.Text, _
                                      cmbEscola.SelectedValue, ckbExpMISI.Checked, Agrupa, _
                                      cmbTurma.SelectedValue, ckbFinanciamento.Checked, chkTermo.Checked, ckbConsulta.Checked)

            Fechate(Me, Nothing)
            Exit Sub
        End If

        ' Unlike the direct path above, this DTO receives the raw date strings from the text
        ' boxes, not the parsed dtStart and dtEnd.
        Dim MyDTOSaveTurma As New DTOSaveTurma(_Pk_Turma, _percurso.Pk_Curso, MyCodigo, MyIdLinguaEstrangeira, _
                                                MyNome, txtDataInicio.Text, txtDataFim.Text, txtNomeTurma.Text, Termo, _
                                                _CodigoMISI, ckbFinanciamento.Checked, cmbEscola.SelectedValue, nivelDoCursoPro, _
                                                ckbExpMISI.Checked, Agrupa, cmbTurma.SelectedValue, ckbConsulta.Checked, _
                                                ckbFCT.Checked, False)


        Dim MyForm As New JAdicionarModulosOpcionais
        ' Hooking Fechate to the child's FormClosed means closing the optional-modules dialog also
        ' closes this form; when the child reports nothing to save, this form closes at once.
        MyForm.PopulateForm(opcaoporcurso(_percurso.Pk_Curso), MyDTOSaveTurma, Editar)
        AddHandler MyForm.FormClosed, AddressOf Fechate
        If MyForm._FazSaveModulosOpcionais Then
            MyForm.ShowDialog()
        Else
            Fechate(Me, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Also used as the FormClosed handler of the child dialog, so its signature matches that
    ''' event.
    ''' </summary>
    Private Sub Fechate(sender As Object, e As Gizmox.WebGUI.Forms.FormClosedEventArgs)
        Me.Close()
        Dispose()
    End Sub

    Private Sub PreenchePercurso()

        Dim Percursos As List(Of DTOCurso) = (New InovarServices.EducacaoFormacaoAdultos.EFAService()).DaCursos

        Dim new_dt_percursos As New DataTable
        Dim grid_dv_percursos As DataView
        new_dt_percursos.Columns.Add("Key", GetType(Integer))
        new_dt_percursos.Columns.Add("Value", GetType(String))
        new_dt_percursos.AcceptChanges()

        For Each curso As DTOCurso In Percursos
            ' Dictionary.Add throws on a repeated key, so each Pk_Curso returned by DaCursos must
            ' be unique.
            opcaoporcurso.Add(curso.Pk_Curso, curso.Opcoes)
            hash.Add(curso.Pk_Curso, curso)
            new_dt_percursos.Rows.Add(curso.Pk_Curso, curso.Designacao)
        Next
        grid_dv_percursos = InovarServices.GLOBAL_.UtilService.SortDataTable(new_dt_percursos, "Value", True)
        Preenche = False
        cmbPercurso.DataSource = grid_dv_percursos
        cmbPercurso.DisplayMember = "Value"
        cmbPercurso.ValueMember = "Key"
        Preenche = True

    End Sub

    ''' <summary>
    ''' The Value column holds unaccented keys that are saved, and List holds the display text; for
    ''' example, "Francês" is shown and "Frances" is stored.
    ''' </summary>
    Private Sub PreencheLEstrageira()
        Dim dt As New DataTable
        dt.Columns.Add("Value", GetType(String))
        dt.Columns.Add("List", GetType(String))
        dt.AcceptChanges()
        dt.Rows.Add("Ingles", "Ingles")
        dt.Rows.Add("Frances", "Francês")
        dt.Rows.Add("Espanhol", "Espanhol")
        dt.Rows.Add("Alemao", "Alemão")

        cmbLinguaEstrangeira.DataSource = dt.DefaultView
        cmbLinguaEstrangeira.DisplayMember = "List"
        cmbLinguaEstrangeira.ValueMember = "Value"
    End Sub

#End Region

    'PEGA no CODIGO COLOCA na CAIXA
    Private Sub txtCodigoCurso_EnterKeyDown(sender As Object, e As System.EventArgs) Handles txtCodigoCurso.EnterKeyDown
        ' Non-numeric input is ignored silently; zero matches warn and clear the box, several
        ' matches open a chooser, and one match fills the label and level directly.
        If Not IsNumeric(Trim(Me.txtCodigoCurso.Text)) Then Exit Sub

        Dim listTypes As New List(Of Integer)

        Select Case CInt(cmbPercurso.SelectedValue)
            Case 2, 7, 9
                listTypes.Add(2)
            Case 11, 14, 16
                listTypes.Add(3)
                listTypes.Add(4)
                listTypes.Add(5)
        End Select

        Dim listaDeRefencias = Service.PesquisaCodigoUFCD(Trim(txtCodigoCurso.Text), listTypes)

        If listaDeRefencias.Count = 0 OrElse listaDeRefencias Is Nothing Then
            MyMsg.W("Não existe este código de curso.")
            txtCodigoCurso.Text = ""
            Exit Sub
        ElseIf listaDeRefencias.Count > 1 Then
            Dim nextForm As New JSelecionaCursos
            nextForm.PopulateForm(listaDeRefencias)
            ' The chooser reports the chosen level and name through PassaNivel, which recebeNivel
            ' writes into the same fields as the single-match branch.
            AddHandler nextForm.PassaNivel, AddressOf recebeNivel
            nextForm.ShowDialog()
        Else
            lblNomeCursoProf.Text = listaDeRefencias(0).Referencial
            nivelDoCursoPro = listaDeRefencias(0).Nivel
        End If


    End Sub


    'Recebe PRAL
    Private Sub recebeNivel(nivel As Integer, nome As String)
        nivelDoCursoPro = nivel
        lblNomeCursoProf.Text = nome
    End Sub

    Private Sub metedadoslable(ByVal Referencia As String, ByVal Area As String)
        lblNomeCursoProf.Text = Referencia & " - " & Area
    End Sub

    Private Sub JAjudaPesquisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JAjudaPesquisa.Click
        Dim FormularioCurriculo As New JResultadosDaProcuraCurriculosNew
        FormularioCurriculo.PopulateForm(cmbPercurso.SelectedValue)
        If FormularioCurriculo._NaoTemCursos Then
            Exit Sub
        Else
            ' The popup returns the chosen code, name and level through EscolheuElemento, which
            ' fills the code box, label and level together.
            AddHandler FormularioCurriculo.EscolheuElemento, AddressOf PassaDadosEscolhidosPopUP
            FormularioCurriculo.ShowDialog()
        End If
    End Sub

    Private Sub PassaDadosEscolhidosPopUP(ByVal Codigo As String, ByVal Nome As String, ByVal Nivel As Integer)
        txtCodigoCurso.Text = Codigo
        lblNomeCursoProf.Text = Nome
        nivelDoCursoPro = Nivel
    End Sub

#Region "Aparece/Esconde L.E."
    Private Sub cmbPercurso_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPercurso.SelectedValueChanged
        ' Skipped when nothing is selected or while a combo is being bound.
        If cmbPercurso.SelectedValue Is Nothing Or Not Preenche Then Exit Sub

        _percurso = hash(cmbPercurso.SelectedValue)

        ' The FCT checkbox is offered only for tracks whose Niveis text is exactly "4".
        ckbFCT.Visible = (_percurso.Niveis = "4")

        If New List(Of String) From {"PPT - A1", "PPT - A2", "PPT - B1", "PPT - B2", "B1+2 - PFOL", "A1+2 - PFOL", "AFCB"}.Contains(_percurso.Designacao) Then

            lblLE.Visible = False
            cmbLinguaEstrangeira.Visible = False
            PAProfissional.Visible = False

            Exit Sub
        End If

        If _percurso.Designacao = "FM" Then
            lblLE.Visible = False
            cmbLinguaEstrangeira.Visible = False
            PAProfissional.Visible = False
            ' Unchecking the export box for FM also hides GroupBox1 through
            ' ckbExpMISI_CheckedChanged.
            ckbExpMISI.Checked = False
            Exit Sub
        End If

        lblLE.Visible = True
        cmbLinguaEstrangeira.Visible = True


        If _percurso.Pk_Curso = 1 Or _percurso.Pk_Curso = 2 Then
            'Percurso é apenas um curso.
            lblLE.Visible = False
            cmbLinguaEstrangeira.Visible = False

        End If
        PAProfissional.Visible = False
        If _percurso.Profissional Then
            PAProfissional.Visible = True
        End If
        ' For non-professional tracks the code depends on the level text: "1", "2", "1 2", "2 3"
        ' or "3" give 990102, and "4" gives 990101. Any other level keeps the previous value.
        ' Professional tracks reset the code to 0 until the save looks it up.
        If Not _percurso.Profissional Then
            Select Case _percurso.Niveis
                Case "1", "2", "1 2", "2 3", "3"
                    _CodigoMISI = 990102
                Case "4"
                    _CodigoMISI = 990101
            End Select
        Else
            _CodigoMISI = 0
        End If
    End Sub

    Private Sub ckbExpMISI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbExpMISI.CheckedChanged
        GroupBox1.Visible = ckbExpMISI.Checked
    End Sub

    Private Sub ckbAgrupar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbAgrupar.CheckedChanged
        ' The class combo and its label are shown only while grouping is checked; the save also
        ' requires this box before using the selected class.
        cmbTurma.Visible = ckbAgrupar.Checked
        lblTurma.Visible = ckbAgrupar.Checked
    End Sub

#End Region


    Private Sub JInserirPercurso_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The save button is registered as dirtyWarning's warning control, and the form itself is
        ' passed to dirtyWarning to hook handlers for the dirty state.
        dirtyWarning.SetWarningControl(btnGuardar)
        'in case there are forms where the dirty state is triggered
        'and you consider the warning not needed
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub
End Class
