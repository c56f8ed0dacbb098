' A form for editing a student enrolment's guardian record and extra enrolment flags. The caller
' sets the public fields and then calls PopulateForm, which fills the lookup combos, loads the
' existing guardian, applies RGPD hiding and copies the contract values into their controls. The
' flags Inicio, PodeMexerDadosEncEdu and jaPreencheuContratoME silence the cascading
' SelectedValueChanged handlers while values are set from code. On save, BtGravar validates,
' stores the guardian through EFAService, writes the returned guardian id and the other fields to
' the Matricula record, then closes and raises DadosAlterados. Option Strict Off lets
' SelectedValue objects flow into Integer, Long and String targets without explicit casts.
Option Strict Off
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarMais.Core.Web.Extensions.UI
Imports InovarServices.GLOBAL_
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarServices.DALDTOs
Imports InovarDal.DALIDENT
Imports SubSonic
Imports InovarMais.Core.SQL
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports EducacaoFormacaoAdultos.JSeleccionarProfissao
Imports EducacaoFormacaoAdultos.JLocalidades
Imports InovarServices.EnsinoBasico
Imports MembershipRolesProfiles.RGPD

Public Class JRegistoDados
    Inherits InovarMais.Core.Web.FormBase

    'variaveis para passar para fora do formulario
    Public PKTurma As Integer
    Public IDAluno As Integer
    ''' <summary>
    ''' PreencheDadosAluno forces this to False while it loads and to True afterwards, so any value
    ''' the caller sets is overwritten; while False, the parentesco handler ignores selection
    ''' changes.
    ''' </summary>
    Public PodeMexerDadosEncEdu As Boolean
    Public IDMatricula As Integer
    ''' <summary>
    ''' Zero means there is no guardian record: nothing is loaded, the guardian RGPD panel is
    ''' skipped, and 0 is passed to the guardian save.
    ''' </summary>
    Public Fk_EncarregadoEdu As Integer
    Public TemPC As Boolean
    Public TemNET As Boolean
    Public NEEs As Boolean
    ''' <summary>
    ''' Pushed into cmbContratoME by PopulateForm; the values 4 and 5 show extra panels and add
    ''' fields to the save.
    ''' </summary>
    Public IDContratoME As Integer
    Public EncOrganismoEstatal As Boolean
    Public EncEncEdu As Boolean
    ''' <summary>
    ''' These three strings only seed mskInicio, mskValidade and txtCapitacao; the save writes the
    ''' controls straight to the Matricula and never back to these fields.
    ''' </summary>
    Public InicioData As String
    Public Validade As String
    Public Capitacao As String
    Public textoPercurso As String
    Public trabEstudante As Boolean

    ''' <summary>
    ''' Raised only at the end of a successful BtGravar, after the form has been closed and
    ''' disposed.
    ''' </summary>
    Public Event DadosAlterados()

    Dim ServicoUtil As New UtilService
    Dim ServicoAluno As New AlunoService
    Dim ServicoMatricula As New MatriculaService
    ''' <summary>
    ''' Kept disabled while PopulateForm fills controls from code, so loading does not count as a
    ''' user edit; the warning button and handlers are attached in Load.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Copy of IDMatricula taken in PopulateForm and sent to the guardian save, while the Matricula
    ''' entity itself is opened with IDMatricula.
    ''' </summary>
    Dim IDMatriculaInterno As Integer
    Dim frm_ProcProf As JSeleccionarProfissao
    ''' <summary>
    ''' While True, the district and concelho handlers do not reload their dependent combos.
    ''' </summary>
    Dim Inicio As Boolean
    ''' <summary>
    ''' False while cmbContratoME is being bound, so the binding's own change events do not toggle
    ''' the contract panels.
    ''' </summary>
    Dim jaPreencheuContratoME As Boolean

    ''' <summary>
    ''' Created in PopulateForm and used by SetRGPD to hide the NEE and guardian sections.
    ''' </summary>
    Private _rgpdService As RGPD_UI.ControlsHidder

    Private Sub JRegistoDados_Disposed(sender As System.Object, e As System.EventArgs) Handles Me.Disposed
        ' The null check covers a form disposed before PopulateForm ever ran.
        If _rgpdService IsNot Nothing Then _rgpdService.Dispose()
    End Sub

    ''' <summary>
    ''' Entry point that the caller uses after setting the public fields. The order matters: the
    ''' RGPD service must exist before PreencheDadosInformacaoMatricula, because it ends in
    ''' PreencheDadosAluno and SetRGPD.
    ''' </summary>
    Public Sub PopulateForm()

        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        _rgpdService = New RGPD_UI.ControlsHidder(InovarMais.Core.SQL.GetConnectionString(InovarMais.Core.Shared.BdItem.RGPD))


        IDMatriculaInterno = Me.IDMatricula
        Inicio = True
        PreencheDadosInformacaoMatricula()
        Me.TxtSegundaParteCodigoPostal.Validator = Utils.PositiveIntegerComVazios()
        Me.TxtPrimeiraParteCodigoPostal.Validator = Utils.PositiveIntegerComVazios()
        Me.TxtNIF.Validator = Utils.PositiveIntegerComVazios()

        PAContratoME.Visible = True ' possivelmente ja pertence a escola, visto que tem de ter contrato com ME de facto.

        Dim servico As New EscolaService
        Dim isPrivada As Boolean

        isPrivada = servico.VerificaEscolaPrivada(UserHelper.EscolaCodigoEscolaMISI)

        If isPrivada Then
            PAContratoME.Visible = True
        End If

        ' jaPreencheuContratoME is already True here, so this assignment runs the change handler
        ' and shows the panel for contract 4 or 5.
        cmbContratoME.SelectedValue = Me.IDContratoME

        rbtEncEncEdu.Checked = Me.EncEncEdu
        rbtEncOrgEstatal.Checked = Me.EncOrganismoEstatal
        mskInicio.Text = Me.InicioData
        mskValidade.Text = Me.Validade
        txtCapitacao.Text = Me.Capitacao
        txtPercurso.Text = Me.textoPercurso

        Inicio = False
        ' Re-enabled only after every programmatic assignment above, so the user starts with a
        ' clean state.
        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    ''' <summary>
    ''' Users for whom TipoUtilizadorProgramaInovar is False get the sections hidden. Each
    ''' HideContent call receives a log built from the current user, the caller IP and the record
    ''' ids. The guardian section is handled only when a guardian id exists, using the DTO loaded by
    ''' PreencheDadosAluno.
    ''' </summary>
    Private Sub SetRGPD(encEdu As DTOEncEducacao)
        Dim logAluno As RGPD_Log
        Dim logEncEdu As RGPD_Log
        Dim Oculta As Boolean

        Oculta = Not UserHelper.TipoUtilizadorProgramaInovar

        logAluno = RGPD_Helper.BuildLog_AlunoDadosMatricula(UserHelper.NomeUtilizador, UserHelper.NomeTipoUtilizadorPrograma, _
                                                                                       UserHelper.IDUtilizadorPrograma, _
                                                                                       UserHelper.UtilizadorProgramaPKProfessor, _
                                                                                       General.GetCallerIP(Me), _
                                                                                       "Aluno-Matricula-SinalizaçõesEnsinoEspecial", _
                                                                                       IDAluno, IDMatricula)

        _rgpdService.HideContent(Oculta, pnlNEE, grpNEE, 15, RGPD_UI.LogConfig.ComDetalhesAutomaticos(logAluno))

        If Fk_EncarregadoEdu <> 0 Then
            logEncEdu = RGPD_Helper.BuildLog_EncEdu(UserHelper.NomeUtilizador, UserHelper.NomeTipoUtilizadorPrograma, _
                                                                                   UserHelper.IDUtilizadorPrograma, _
                                                                                   UserHelper.UtilizadorProgramaPKProfessor, _
                                                                                   General.GetCallerIP(Me), _
                                                                                   encEdu, _
                                                                                   InovarMais.Core.Shared.BdItem.EducacaoAduldos)

            _rgpdService.HideContent(Oculta, pnlEE, grpEE, 60, _
                                     RGPD_UI.LogConfig.ComDetalhesAutomaticos(logEncEdu), RGPD_UI.ButtonConfig.LargeRightAligned(0, 0))
        End If


    End Sub

    ''' <summary>
    ''' Disables every guardian identity, address and contact input and hides the postcode search
    ''' button, leaving the parentesco and profession fields editable.
    ''' </summary>
    Private Sub BloqueaParaEFA()
        TxtNomeEncarregadoEducacao.Enabled = False
        TxtNIF.Enabled = False
        TxtResidencia.Enabled = False
        cmbNacionalidade.Enabled = False
        cmbNaturalidade.Enabled = False
        btnCodigoPostal.Visible = False
        TxtPrimeiraParteCodigoPostal.Enabled = False
        TxtSegundaParteCodigoPostal.Enabled = False
        TxtLocalidade.Enabled = False
        CmbConcelho.Enabled = False
        CmbDistrito.Enabled = False
        CmbFreguesia.Enabled = False
        TxtTelefone.Enabled = False
        TxtTelemovel.Enabled = False
        txtFax.Enabled = False
        TxtEmail.Enabled = False
    End Sub

    ''' <summary>
    ''' The district id arrives as Long and is narrowed with CInt. The combo is filled only when the
    ''' service returns at least one table; otherwise it keeps its old list.
    ''' </summary>
    Private Sub PreencheComboConcelho(ByVal cmb As ComboBox, ByVal IDDistrito As Long)
        Me.Cursor = Cursors.WaitCursor
        Dim ds As DataSet = ServicoUtil.DaConcelhos(CInt(IDDistrito))
        If ds.Tables.Count > 0 Then
            Gui.FillCombo(cmb, ds, InovarDal.DALMISI.Concelhos_Misi.Columns.Concelho, InovarDal.DALMISI.Concelhos_Misi.Columns.Pk_ConcelhosMISI)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same as the concelho fill, but without the table-count check, since a DataTable is returned
    ''' directly.
    ''' </summary>
    Private Sub PreencheComboFreguesia(ByVal cmb As ComboBox, ByVal IDConcelho As Long)
        Me.Cursor = Cursors.WaitCursor
        Dim dt As DataTable = ServicoUtil.DaFreguesias(CInt(IDConcelho))
        Gui.FillCombo(cmb, dt, InovarDal.DALMISI.Freguesias_Misi.Columns.Freguesia, InovarDal.DALMISI.Freguesias_Misi.Columns.Pk_FreguesiasMISI)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each click builds a new picker and replaces frm_ProcProf, which RefreshLinhas then reads
    ''' when the picker raises EscolheuProfissao.
    ''' </summary>
    Private Sub btnProcurarProfissao_Click(sender As Object, e As EventArgs) Handles btnProcurarProfissao.Click
        frm_ProcProf = New JSeleccionarProfissao
        AddHandler frm_ProcProf.EscolheuProfissao, AddressOf RefreshLinhas
        frm_ProcProf.ProfissaoDeQuem = 1  'profissao de outra pessoa
        frm_ProcProf.PopulateForm()
        frm_ProcProf.ShowDialog()
    End Sub

    Public Sub RefreshLinhas()
        ' Only a picker closed with OK changes the profession combo.
        If frm_ProcProf.FezOK Then
            CmbProfissao.SelectedValue = CInt(frm_ProcProf.IDProfissao)
        End If
    End Sub

    ''' <summary>
    ''' Last parentesco value acted on; starts at 0, so reselecting the value just handled is
    ''' ignored.
    ''' </summary>
    Dim cmbParentesco As Integer
    ''' <summary>
    ''' Selecting a new parentesco clears every field except the parentesco combo. Only value 9 then
    ''' copies the student's own identification into the guardian fields and shows btnRefresh; any
    ''' other value leaves the fields blank. For example, switching from 9 to another value empties
    ''' the name, address and contacts.
    ''' </summary>
    Private Sub CmbParentescoEncarregadoEducacao_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbParentescoEncarregadoEducacao.SelectedValueChanged
        If Not PodeMexerDadosEncEdu Or CmbParentescoEncarregadoEducacao.SelectedValue Is Nothing Then
            Exit Sub
        End If
        If cmbParentesco = CInt(CmbParentescoEncarregadoEducacao.SelectedValue) Then
            Exit Sub
        End If

        ' Clearing sets the district and concelho combos to no item, and their handlers exit on a
        ' Nothing SelectedItem instead of reloading.
        LimpaCampos()
        cmbParentesco = CInt(CmbParentescoEncarregadoEducacao.SelectedValue)

        Dim Dados As IdentAluno = ServicoAluno.LerIdentificacao(IDAluno)
        Me.btnRefresh.Visible = False
        Select Case CInt(CmbParentescoEncarregadoEducacao.SelectedValue)
            Case 9  '"O próprio"
                TxtNomeEncarregadoEducacao.Text = Dados.Nome
                TxtResidencia.Text = Dados.Residencia
                txtIDCodigoPostal.Text = ServicoUtil.TryGetValue(Of String)(Dados.Id_Codigo_Postal, "")
                ' A missing postcode id falls back to 0 before the lookup.
                Dim DadosCP As DTOCodigoPostal = ServicoUtil.DaDadosCodigoPostal(ServicoUtil.TryGetValue(Of Integer)(Dados.Id_Codigo_Postal, 0))
                TxtPrimeiraParteCodigoPostal.Text = DadosCP.CP4
                TxtSegundaParteCodigoPostal.Text = DadosCP.CP3
                TxtLocalidade.Text = DadosCP.Localidade
                TxtTelefone.Text = Dados.TELEFONE1
                TxtTelemovel.Text = Dados.Telemovel
                txtFax.Text = Dados.Fax
                TxtEmail.Text = Dados.Email
                TxtNIF.Text = Dados.NFiscal.ToString
                If Dados.Id_NacionalidadeHasValue Then
                    cmbNacionalidade.SelectedValue = Dados.Id_Nacionalidade
                End If
                If Dados.Id_NaturalidadePaisHasValue Then
                    cmbNaturalidade.SelectedValue = Dados.Id_NaturalidadePais
                End If
                Dim FreguesiaCodigo As String = "0"
                Dim ConcelhoCodigo As String = "0"
                Dim DistritoCodigo As String = "0"
                FreguesiaCodigo = ServicoUtil.DaCodFreguesia(ServicoUtil.TryGetValue(Of Integer)(Dados.Id_Freguesia_Residencia, 0))
                ' The concelho and district codes are prefixes of the freguesia code: "123456"
                ' gives concelho "1234" and district "12". A short or empty code gives shorter or
                ' empty prefixes, which become 0 below.
                ConcelhoCodigo = Mid(FreguesiaCodigo, 1, 4)
                DistritoCodigo = Mid(FreguesiaCodigo, 1, 2)

                ' District, concelho and freguesia are set in that order so that each change
                ' handler reloads the child list before its value is selected.
                CmbDistrito.SelectedValue = IIf(DistritoCodigo = "", 0, DistritoCodigo)
                CmbConcelho.SelectedValue = IIf(ConcelhoCodigo = "", 0, ConcelhoCodigo)
                CmbFreguesia.SelectedValue = IIf(FreguesiaCodigo = "", 0, FreguesiaCodigo)
                Me.btnRefresh.Visible = True
        End Select
        ' The labels are always enabled, and the group's inputs are enabled; the parentesco combo
        ' is then enabled explicitly.
        ActivaLabels(Me.grpEE, True)
        CmbParentescoEncarregadoEducacao.Enabled = True

    End Sub

    ''' <summary>
    ''' Walks the control tree recursively. Labels are always enabled, whatever activa is; only
    ''' ComboBox, TextBox and Button controls follow activa, and other control types are left
    ''' unchanged.
    ''' </summary>
    Private Sub ActivaLabels(contr As Control, activa As Boolean)
        For Each ctr As Control In contr.Controls
            If TypeOf (ctr) Is Label Then
                ctr.Enabled = True
            End If
            If TypeOf (ctr) Is ComboBox Then
                ctr.Enabled = activa
            End If
            If TypeOf (ctr) Is TextBox Then
                ctr.Enabled = activa
            End If
            If TypeOf (ctr) Is Button Then
                ctr.Enabled = activa
            End If
            If ctr.HasChildren Then
                ActivaLabels(ctr, activa)
            End If
        Next
    End Sub


    ''' <summary>
    ''' Lista is positional and needs at least 12 entries: name, mobile, email and NIF as text, then
    ''' the ids for nationality, birthplace, district, concelho, freguesia, academic training,
    ''' profession and employment status. An empty id string selects 0. The address and postcode
    ''' come from the student record, not from the list.
    ''' </summary>
    Private Sub PopulateTextBoxes(ByVal Lista As List(Of String), ByVal DadosAluno As InovarDal.DALIDENT.IdentAluno)
        TxtNomeEncarregadoEducacao.Text = Lista.Item(0)
        TxtTelemovel.Text = Lista.Item(1)
        TxtEmail.Text = Lista.Item(2)
        TxtNIF.Text = Lista.Item(3)
        cmbNacionalidade.SelectedValue = IIf(Lista.Item(4) = "", 0, Lista.Item(4))
        cmbNaturalidade.SelectedValue = IIf(Lista.Item(5) = "", 0, Lista.Item(5))
        CmbDistrito.SelectedValue = IIf(Lista.Item(6) = "", 0, Lista.Item(6))
        CmbConcelho.SelectedValue = IIf(Lista.Item(7) = "", 0, Lista.Item(7))
        CmbFreguesia.SelectedValue = IIf(Lista.Item(8) = "", 0, Lista.Item(8))
        CmbFormacaoAcademica.SelectedValue = IIf(Lista.Item(9) = "", 0, Lista.Item(9))
        CmbProfissao.SelectedValue = IIf(Lista.Item(10) = "", 0, Lista.Item(10))
        CmbSituacaoEmprego.SelectedValue = IIf(Lista.Item(11) = "", 0, Lista.Item(11))

        TxtResidencia.Text = DadosAluno.Residencia
        txtIDCodigoPostal.Text = Utils.VerificaCampoNuloVemDaBaseDados(DadosAluno.Id_Codigo_Postal, "")
        Dim DadosCP As DTOCodigoPostal = ServicoUtil.DaDadosCodigoPostal(ServicoUtil.TryGetValue(Of Integer)(DadosAluno.Id_Codigo_Postal, 0))
        TxtPrimeiraParteCodigoPostal.Text = DadosCP.CP4
        TxtSegundaParteCodigoPostal.Text = DadosCP.CP3
        TxtLocalidade.Text = DadosCP.Localidade

    End Sub

    Private Sub cmbDistrito_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbDistrito.SelectedValueChanged
        ' Skipped during Inicio and when the selection was cleared, so that clearing or initial
        ' binding does not trigger a reload.
        If CmbDistrito.SelectedItem Is Nothing Or Me.Inicio Then
            Exit Sub
        End If
        PreencheComboConcelho(Me.CmbConcelho, CmbDistrito.SelectedValue)
    End Sub

    Private Sub cmbConcelho_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbConcelho.SelectedValueChanged
        ' The same guard as for the district combo; a concelho change reloads the freguesia list.
        If CmbConcelho.SelectedItem Is Nothing Or Me.Inicio Then
            Exit Sub
        End If
        PreencheComboFreguesia(Me.CmbFreguesia, CmbConcelho.SelectedValue)

    End Sub

    ''' <summary>
    ''' Every list is read through the "SubSonicProviderMISI" provider, ordered by its text column,
    ''' and then left with no selection. The nationality data feeds two combos, so each one gets its
    ''' own Copy. Concelho and freguesia are not filled here; they come from the district cascade.
    ''' </summary>
    Private Sub PreencheCombos()
        Dim dsNacionalidade As DataSet = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderMISI", InovarDal.DALMISI.Tables.Nacionalidade_Misi, InovarDal.DALMISI.Nacionalidade_Misi.Columns.Pk_NacionalidadeMISI, InovarDal.DALMISI.Nacionalidade_Misi.Columns.Nacionalidade, "", InovarDal.DALMISI.Nacionalidade_Misi.Columns.Nacionalidade)
        Gui.FillCombo(Me.cmbNaturalidade, dsNacionalidade.Copy, InovarDal.DALMISI.Nacionalidade_Misi.Columns.Nacionalidade, InovarDal.DALMISI.Nacionalidade_Misi.Columns.Pk_NacionalidadeMISI)
        cmbNaturalidade.SelectedItem = Nothing
        Gui.FillCombo(Me.cmbNacionalidade, dsNacionalidade.Copy, InovarDal.DALMISI.Nacionalidade_Misi.Columns.Nacionalidade, InovarDal.DALMISI.Nacionalidade_Misi.Columns.Pk_NacionalidadeMISI)
        cmbNacionalidade.SelectedItem = Nothing

        Dim ds As DataSet = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderMISI", InovarDal.DALMISI.Tables.Distritos_Misi, InovarDal.DALMISI.Distritos_Misi.Columns.Pk_DistritosMISI, InovarDal.DALMISI.Distritos_Misi.Columns.Distrito, "", InovarDal.DALMISI.Distritos_Misi.Columns.Distrito)
        Gui.FillCombo(Me.CmbDistrito, ds.Copy, InovarDal.DALMISI.Distritos_Misi.Columns.Distrito, InovarDal.DALMISI.Distritos_Misi.Columns.Pk_DistritosMISI)
        CmbDistrito.SelectedItem = Nothing
        Dim dsFA As DataSet = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderMISI", InovarDal.DALMISI.Tables.FormacaoAcademica_Misi, InovarDal.DALMISI.FormacaoAcademica_Misi.Columns.Pk_FormacaoAcademicaMISI, InovarDal.DALMISI.FormacaoAcademica_Misi.Columns.FormacaoAcademica, "", InovarDal.DALMISI.FormacaoAcademica_Misi.Columns.FormacaoAcademica)
        Gui.FillCombo(Me.CmbFormacaoAcademica, dsFA.Copy, InovarDal.DALMISI.FormacaoAcademica_Misi.Columns.FormacaoAcademica, InovarDal.DALMISI.FormacaoAcademica_Misi.Columns.Pk_FormacaoAcademicaMISI)
        CmbFormacaoAcademica.SelectedItem = Nothing
        Dim dsProfissoes As DataSet = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderMISI", InovarDal.DALMISI.Tables.Profissao_Misi, InovarDal.DALMISI.Profissao_Misi.Columns.Pk_ProfissaoMISI, InovarDal.DALMISI.Profissao_Misi.Columns.Profissao, "", InovarDal.DALMISI.Profissao_Misi.Columns.Profissao)
        Gui.FillCombo(Me.CmbProfissao, dsProfissoes.Copy, InovarDal.DALMISI.Profissao_Misi.Columns.Profissao, InovarDal.DALMISI.Profissao_Misi.Columns.Pk_ProfissaoMISI)
        CmbProfissao.SelectedItem = Nothing
        Dim dsSE As DataSet = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderMISI", InovarDal.DALMISI.Tables.SituacaoEmprego_Misi, InovarDal.DALMISI.SituacaoEmprego_Misi.Columns.Pk_SituacaoEmpregoMISI, InovarDal.DALMISI.SituacaoEmprego_Misi.Columns.SituacaoEmp, "", InovarDal.DALMISI.SituacaoEmprego_Misi.Columns.SituacaoEmp)
        Gui.FillCombo(Me.CmbSituacaoEmprego, dsSE.Copy, InovarDal.DALMISI.SituacaoEmprego_Misi.Columns.SituacaoEmp, InovarDal.DALMISI.SituacaoEmprego_Misi.Columns.Pk_SituacaoEmpregoMISI)
        CmbSituacaoEmprego.SelectedItem = Nothing
    End Sub

    Private Sub PreencheComboTipoEncEdu()
        Dim dt As DataTable = ServicoUtil.DaListaValoresParentesco()
        Gui.FillCombo(Me.CmbParentescoEncarregadoEducacao, dt, "Descricao", "ID")
        ' If PodeMexerDadosEncEdu is True at this point, this also fires the parentesco handler;
        ' PreencheDadosAluno clears the fields again afterwards.
        CmbParentescoEncarregadoEducacao.SelectedValue = 9 ' numero correspondente a "O proprio na tabela"
    End Sub

    ''' <summary>
    ''' Enter on the first postcode part blanks the second part, the locality and the id, then looks
    ''' up using the first part only. A non-empty result is read by position: 0 is the id, 2 the
    ''' second part, 3 the locality. The nonzero Count is treated as True.
    ''' </summary>
    Private Sub TxtPrimeiraParteCodigoPostal_EnterKeyDown(sender As Object, e As EventArgs) Handles TxtPrimeiraParteCodigoPostal.EnterKeyDown
        TxtSegundaParteCodigoPostal.Text = ""
        TxtLocalidade.Text = ""
        txtIDCodigoPostal.Text = "0"
        Dim dados As List(Of String) = ServicoUtil.ValidaCodigoPostal(TxtPrimeiraParteCodigoPostal.Text, "", "")
        If dados.Count Then  'check if codPostal exists, if yes continue with method. otherwise end the method. 
            TxtSegundaParteCodigoPostal.Text = dados.Item(2)
            TxtLocalidade.Text = dados.Item(3)
            txtIDCodigoPostal.Text = dados.Item(0)
        End If
    End Sub

    ''' <summary>
    ''' Keeps both typed parts and looks up with both; only the locality and id are refilled from
    ''' the result.
    ''' </summary>
    Private Sub TxtSegundaParteCodigoPostal_EnterKeyDown(sender As Object, e As EventArgs) Handles TxtSegundaParteCodigoPostal.EnterKeyDown
        TxtLocalidade.Text = ""
        txtIDCodigoPostal.Text = "0"
        Dim dados As List(Of String) = ServicoUtil.ValidaCodigoPostal(TxtPrimeiraParteCodigoPostal.Text, TxtSegundaParteCodigoPostal.Text, "")
        If dados.Count Then  'check if codPostal exists, if yes continue with method. otherwise end the method. 
            TxtLocalidade.Text = dados.Item(3)
            txtIDCodigoPostal.Text = dados.Item(0)
        End If

    End Sub

    ''' <summary>
    ''' The picker is seeded with the current postcode values, and the handler is attached after
    ''' PopulateForm and before the modal ShowDialog.
    ''' </summary>
    Private Sub btnCodigoPostal_Click(sender As Object, e As EventArgs) Handles btnCodigoPostal.Click
        Dim formLoc As New JLocalidades
        formLoc.ValorCP4 = TxtPrimeiraParteCodigoPostal.Text
        formLoc.ValorCP3 = TxtSegundaParteCodigoPostal.Text
        formLoc.ValorLocalidade = TxtLocalidade.Text
        formLoc.PopulateForm()
        AddHandler formLoc.EscolheuCodigoPostal, AddressOf InsereCodigoPostal
        formLoc.ShowDialog()

    End Sub

    ''' <summary>
    ''' The Integer id and CP4 are converted to text implicitly under Option Strict Off.
    ''' </summary>
    Private Sub InsereCodigoPostal(ID As Integer, CP4 As Integer, CP3 As String, Localidade As String)
        TxtPrimeiraParteCodigoPostal.Text = CP4
        TxtSegundaParteCodigoPostal.Text = CP3
        TxtLocalidade.Text = Localidade
        txtIDCodigoPostal.Text = ID

    End Sub

    Private Sub LimpaCampos()
        LimpaCombos(Me)
        LimpaTextBoxes(Me)
        ' The postcode id ends as "0", the same value the Enter handlers leave when no postcode is
        ' found.
        txtIDCodigoPostal.Text = "0"
    End Sub

    Private Sub LimpaCombos(ByVal container As Control)
        For Each ctr As Control In container.Controls
            If TypeOf (ctr) Is ComboBox Then
                Dim combo As ComboBox = CType(ctr, ComboBox)
                ' Skipping the parentesco combo keeps the choice that triggered this clear and
                ' avoids re-entering its handler.
                If combo Is Me.CmbParentescoEncarregadoEducacao Then
                    Continue For
                End If
                combo.SelectedItem = Nothing
            End If
            If ctr.HasChildren Then
                LimpaCombos(ctr)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Recursive, so text boxes inside nested panels and groups are blanked too.
    ''' </summary>
    Private Sub LimpaTextBoxes(ByVal control As Control)
        For Each ctr As Control In control.Controls
            If TypeOf (ctr) Is TextBox Then
                ctr.Text = ""
            End If
            If ctr.HasChildren Then
                LimpaTextBoxes(ctr)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads the existing guardian and matricula flags into the controls. The parentesco handler is
    ''' blocked for the whole load, so assigning Tipo does not wipe and refill the fields. PC and
    ''' Internet map True to 1 and False to 0.
    ''' </summary>
    Private Sub PreencheDadosAluno()
        'Nao permite que comute para autopreenchimento
        PodeMexerDadosEncEdu = False
        'apaga valores anteriores
        LimpaCampos()
        'preenche campos com valores vindo da matricula
        Me.CmbComputador.SelectedValue = If(Me.TemPC, 1, 0)
        Me.CmbInternet.SelectedValue = If(Me.TemNET, 1, 0)
        Me.ckbNecessEsp.Checked = Me.NEEs
        Me.ckbTrabEstudante.Checked = Me.trabEstudante
        ' Starts as an empty DTO; it is replaced by the service result only when a guardian id
        ' exists, and SetRGPD reads it only in that case.
        Dim DadosEncEdu As New DTOEncEducacao
        If Fk_EncarregadoEdu <> 0 Then
            DadosEncEdu = ServicoMatricula.DaDadosEncarregadoEducacao(Fk_EncarregadoEdu)
            If Not DadosEncEdu Is Nothing Then
                Me.TxtNomeEncarregadoEducacao.Text = DadosEncEdu.Nome
                Me.TxtNIF.Text = DadosEncEdu.Nif
                Me.TxtResidencia.Text = DadosEncEdu.Residencia
                Me.txtIDCodigoPostal.Text = DadosEncEdu.Fk_CodigoPostal
                Me.TxtPrimeiraParteCodigoPostal.Text = DadosEncEdu.CP4
                Me.TxtSegundaParteCodigoPostal.Text = DadosEncEdu.CP3
                Me.TxtLocalidade.Text = DadosEncEdu.Localidade
                Me.TxtTelefone.Text = DadosEncEdu.Telefone
                Me.TxtTelemovel.Text = DadosEncEdu.Telemovel
                Me.txtFax.Text = DadosEncEdu.Fax
                Me.TxtEmail.Text = DadosEncEdu.Email
                Me.cmbNacionalidade.SelectedValue = DadosEncEdu.Fk_Nacionalidade
                Me.cmbNaturalidade.SelectedValue = DadosEncEdu.Fk_Naturalidade
                ' Inicio is already False here, so each geographic assignment reloads the next
                ' combo before that combo's value is set.
                Me.CmbDistrito.SelectedValue = DadosEncEdu.Fk_Distrito
                Me.CmbConcelho.SelectedValue = DadosEncEdu.Fk_Concelho
                Me.CmbFreguesia.SelectedValue = DadosEncEdu.Fk_Freguesia
                Me.CmbFormacaoAcademica.SelectedValue = DadosEncEdu.Fk_FormacaoProfissional
                Me.CmbProfissao.SelectedValue = DadosEncEdu.Fk_Profissao
                Me.CmbSituacaoEmprego.SelectedValue = DadosEncEdu.Fk_SituacaoEmprego
                Me.CmbParentescoEncarregadoEducacao.SelectedValue = DadosEncEdu.Tipo
            End If
        End If
        'Permite que comute para autopreenchimento
        PodeMexerDadosEncEdu = True

        ' Runs after the fields are filled, so the hiding covers the loaded data.
        SetRGPD(DadosEncEdu)

    End Sub

    ''' <summary>
    ''' Builds the yes/no list (1 "Sim", 0 "Não"), and each of the PC and Internet combos gets its
    ''' own Copy. Inicio is cleared before PreencheCombos and PreencheDadosAluno, so the geographic
    ''' cascade is active when the saved guardian values are applied.
    ''' </summary>
    Public Sub PreencheDadosInformacaoMatricula()

        Dim dtComputador As New DataTable
        Inicio = True

        dtComputador.Columns.Add("ID", GetType(System.Int32))
        dtComputador.Columns.Add("Valor", GetType(System.String))

        dtComputador.AcceptChanges()

        dtComputador.Rows.Add(1, "Sim")
        dtComputador.Rows.Add(0, "Não")

        dtComputador.AcceptChanges()

        Dim ds_PC As DataTable = dtComputador.Copy()

        CmbComputador.Items.Clear()
        Gui.FillCombo(Me.CmbComputador, ds_PC, "Valor", "ID")
        CmbComputador.SelectedItem = Nothing

        Dim ds_NET As DataTable = dtComputador.Copy()
        CmbInternet.Items.Clear()
        Gui.FillCombo(Me.CmbInternet, ds_NET, "Valor", "ID")
        CmbInternet.SelectedItem = Nothing

        PreencheComboTipoEncEdu()

        Inicio = False
        PreencheCombos()
        PreencheComboContratoME()
        PreencheDadosAluno()
    End Sub

    Private Sub PreencheComboContratoME()
        ' The flag brackets the binding, and the combo's values are the CodME column that the save
        ' and the panel toggling compare with 4 and 5.
        jaPreencheuContratoME = False
        Dim dt As DataTable
        Dim servico As New EFAService
        dt = servico.DaDataTableComDadosContratoME()

        Gui.FillCombo(cmbContratoME, dt, InovarDal.DALMISI.TipoContratoME_Misi.Columns.Descricao, InovarDal.DALMISI.TipoContratoME_Misi.Columns.CodME)
        jaPreencheuContratoME = True
    End Sub

    Private Sub BtGravar_Click(ByVal sender As System.Object, e As EventArgs) Handles BtGravar.Click
        ' Each message maps to True when its check fails; the save stops when Utils.BadDataOn
        ' returns True. Empty phone numbers pass, but "12a" fails IsNumeric and is flagged.
        Dim mensagem As New Dictionary(Of String, Boolean)
        mensagem("Não indicou o Tipo de Encarregado de Educação.") = Me.CmbParentescoEncarregadoEducacao.SelectedItem Is Nothing
        mensagem("Não indicou o Nome do Encarregado de Educação.") = Trim(Me.TxtNomeEncarregadoEducacao.Text) = ""
        mensagem("Nº de telefone inválido.") = Not Trim(Me.TxtTelefone.Text) = "" And Not IsNumeric(Me.TxtTelefone.Text)
        mensagem("Nº de telemóvel inválido.") = Not Trim(Me.TxtTelemovel.Text) = "" And Not IsNumeric(Me.TxtTelemovel.Text)
        If Utils.BadDataOn(mensagem, "Validação de Campos") Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Any combo left without a selection sends 0 for its id.
        Dim fa_ID As Integer = 0
        Dim dr_ID As Integer
        Dim Nacionalidade As Integer = 0
        Dim Naturalidade As Integer = 0
        Dim distrito As Integer = 0
        Dim Concelho As Integer = 0
        Dim Freguesia As Integer = 0
        Dim Prof As Integer = 0
        Dim SE As Integer = 0

        If Not cmbNacionalidade.SelectedItem Is Nothing Then
            Nacionalidade = cmbNacionalidade.SelectedValue
        End If
        If Not cmbNaturalidade.SelectedItem Is Nothing Then
            Naturalidade = cmbNaturalidade.SelectedValue
        End If
        If Not CmbDistrito.SelectedItem Is Nothing Then
            distrito = Me.CmbDistrito.SelectedValue
        End If
        If Not CmbConcelho.SelectedItem Is Nothing Then
            Concelho = Me.CmbConcelho.SelectedValue
        End If
        If Not CmbFreguesia.SelectedItem Is Nothing Then
            Freguesia = Me.CmbFreguesia.SelectedValue
        End If

        If Not CmbFormacaoAcademica.SelectedItem Is Nothing Then
            fa_ID = CmbFormacaoAcademica.SelectedValue
        End If
        If Not CmbProfissao.SelectedItem Is Nothing Then
            Prof = CmbProfissao.SelectedValue
        End If
        If Not CmbSituacaoEmprego.SelectedItem Is Nothing Then
            SE = CmbSituacaoEmprego.SelectedValue
        End If

        Dim servicoEFA As New EFAService
        ' The guardian is saved first, and the id it returns is written to the Matricula below. A
        ' blank NIF is sent as 0. The last five arguments are fixed literals.
        dr_ID = servicoEFA.GuardaDadosMatriculaEncEdu(Me.Fk_EncarregadoEdu, _
                                                Me.IDMatriculaInterno, _
                                                Me.CmbParentescoEncarregadoEducacao.SelectedValue, _
                                                Me.TxtNomeEncarregadoEducacao.Text, _
                                                Me.TxtResidencia.Text, _
                                                Me.txtIDCodigoPostal.Text, _
                                                Me.TxtTelefone.Text, _
                                                Me.TxtTelemovel.Text, Me.txtFax.Text, _
                                                Me.TxtEmail.Text, _
                                                If(Trim(TxtNIF.Text) = "", 0, CInt(TxtNIF.Text)), _
                                                Nacionalidade, Naturalidade, distrito, Concelho, Freguesia, fa_ID, Prof, SE, _
                                                Nothing, 0, "", "F", "")

        Dim iPC As Integer
        Dim iNet As Integer

        ' No selection gives -1. Only 1 saves as True, so both -1 and 0 store False.
        If CmbComputador.SelectedItem Is Nothing Then
            iPC = -1
        Else
            iPC = CmbComputador.SelectedValue
        End If
        If CmbInternet.SelectedItem Is Nothing Then
            iNet = -1
        Else
            iNet = CmbInternet.SelectedValue
        End If

        Dim matricula As New InovarDal.DALEducacaoFormacaoAdultos.Matricula(Me.IDMatricula)

        matricula.Fk_EncarregadoEduc = dr_ID
        matricula.TemComputador = iPC = 1
        matricula.TemInternet = iNet = 1
        matricula.AlunoComNEE = ckbNecessEsp.Checked
        ' The contract code is saved whatever it is; contracts 4 and 5 then add their own fields
        ' below.
        matricula.TipoContratoME = cmbContratoME.SelectedValue

        matricula.TrabEstudante = ckbTrabEstudante.Checked

        Dim servico As New UtilService

        ' Contract 5 saves the forwarding radios and the two dates; text that IsDate rejects
        ' clears the date instead of leaving the old one. Contract 4 saves only the capitation.
        ' Any other contract leaves these fields as they were loaded.
        If CInt(cmbContratoME.SelectedValue) = 5 Then
            matricula.EncaminhadoOrganismoEstatal = rbtEncOrgEstatal.Checked
            matricula.EncaminhadoEncEdu = rbtEncEncEdu.Checked

            If IsDate(mskInicio.Text) Then
                matricula.Inicio = mskInicio.Text
            Else
                matricula.InicioHasValue = False
            End If
            If IsDate(mskValidade.Text) Then
                matricula.Validade = mskValidade.Text
            Else
                matricula.ValidadeHasValue = False
            End If
        ElseIf CInt(cmbContratoME.SelectedValue) = 4 Then ' cooperacao em desenvolvimento
            matricula.CapitacaoAgregadoFamiliar = servico.CDouble(txtCapitacao.Text)
        End If
        'campo percurso aluno
        matricula.PercursoAluno = txtPercurso.Text
        matricula.Save()

        Me.Cursor = Cursors.Default
        ' DadosAlterados is raised after Close and Dispose, so its handlers run with this form
        ' already disposed.
        Me.Close()
        Dispose()
        RaiseEvent DadosAlterados()
    End Sub

    ''' <summary>
    ''' Closes and disposes without saving.
    ''' </summary>
    Private Sub BtFechar_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Re-copies the student's identification into the guardian fields; the button is shown only
    ''' after parentesco 9 is chosen. Does nothing when no student id is set.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        If Me.IDAluno = 0 Then
            Exit Sub
        End If
        Dim Dados As New IdentAluno(Me.IDAluno)
        txtIDCodigoPostal.Text = ServicoUtil.TryGetValue(Of String)(Dados.Id_Codigo_Postal, "")
        Dim DadosCP As DTOCodigoPostal = ServicoUtil.DaDadosCodigoPostal(ServicoUtil.TryGetValue(Of Integer)(Dados.Id_Codigo_Postal, 0))
        TxtPrimeiraParteCodigoPostal.Text = DadosCP.CP4
        TxtSegundaParteCodigoPostal.Text = DadosCP.CP3
        TxtLocalidade.Text = DadosCP.Localidade

        TxtNomeEncarregadoEducacao.Text = Dados.Nome
        TxtNIF.Text = Dados.NFiscal.ToString
        TxtResidencia.Text = Dados.Residencia
        ' The raw ids are assigned first and then overwritten when the HasValue flags are set,
        ' with naturalidade taken from Id_NaturalidadePais.
        cmbNacionalidade.SelectedValue = Dados.Id_Nacionalidade
        cmbNaturalidade.SelectedValue = Dados.Id_Naturalidade
        If Dados.Id_NacionalidadeHasValue Then
            cmbNacionalidade.SelectedValue = Dados.Id_Nacionalidade
        End If
        If Dados.Id_NaturalidadePaisHasValue Then
            cmbNaturalidade.SelectedValue = Dados.Id_NaturalidadePais
        End If
        Dim FreguesiaCodigo As String = "0"
        Dim ConcelhoCodigo As String = "0"
        Dim DistritoCodigo As String = "0"
        FreguesiaCodigo = ServicoUtil.DaCodFreguesia(ServicoUtil.TryGetValue(Of Integer)(Dados.Id_Freguesia_Residencia, 0))
        ' The same prefix split as the parentesco handler: concelho is the first 4 characters and
        ' district the first 2, applied district first so the cascade loads each child list.
        ConcelhoCodigo = Mid(FreguesiaCodigo, 1, 4)
        DistritoCodigo = Mid(FreguesiaCodigo, 1, 2)

        CmbDistrito.SelectedValue = IIf(DistritoCodigo = "", 0, DistritoCodigo)
        CmbConcelho.SelectedValue = IIf(ConcelhoCodigo = "", 0, ConcelhoCodigo)
        CmbFreguesia.SelectedValue = IIf(FreguesiaCodigo = "", 0, FreguesiaCodigo)

        TxtTelefone.Text = Dados.TELEFONE1
        TxtTelemovel.Text = Dados.Telemovel
        txtFax.Text = Dados.Fax
        TxtEmail.Text = Dados.Email

    End Sub

    Private Sub cmbContratoME_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbContratoME.SelectedValueChanged
        If Not jaPreencheuContratoME Then
            Exit Sub
        End If
        ' Both panels are hidden first, so at most one is visible: 4 shows PADesenvolvimento (the
        ' capitation saved for contract 4) and 5 shows PACooperacao (the dates saved for contract
        ' 5).
        PADesenvolvimento.Visible = False
        PACooperacao.Visible = False
        If CInt(Me.cmbContratoME.SelectedValue) = 4 Then ' cooperacao em desenvolvimento
            PADesenvolvimento.Visible = True
        ElseIf CInt(Me.cmbContratoME.SelectedValue) = 5 Then ' Cooperacao no quadro do desenvolvimento
            PACooperacao.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Sets up the capitation validator, makes BtGravar the dirty-warning target, and attaches the
    ''' change handlers to this form's controls.
    ''' </summary>
    Private Sub JRegistoDados_Load(sender As Object, e As EventArgs) Handles Me.Load
        txtCapitacao.Validator = Utils.PositiveDecimal()
        Me.dirtyWarning.SetWarningControl(BtGravar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub

End Class
