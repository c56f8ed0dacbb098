' Edits the identification record of the current school. PopulateForm loads the Escola row for
' UserHelper.IDDaEscola and fills the lookup combos, with Inicio set so the selection handlers
' stay idle. It then copies some values into controls by hand and binds the rest to the entity,
' with the dirty warning switched off until it finishes. District, concelho and freguesia combos
' cascade through their SelectedValueChanged handlers. A DRE choice sets the CAE and the region
' flags in UserHelper, and ValidaEscola uses those flags to pick the school-code lookup. btGravar
' checks the NIF, writes every control back into EscolaDados, saves it, and passes on the
' tipoEnsino that ValidaEscola found.
Imports System.Math
Imports InovarTasks
Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Imports InovarDal.DALIDENT
Imports InovarDal
Imports System.Data
Imports System.Data.SqlClient
Imports SubSonic
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms
Imports System

Partial Public Class DadosEscola
    Inherits UserControlBase
    ''' <summary>
    ''' The services are created in PopulateForm, so every handler that uses them depends on
    ''' PopulateForm having run first.
    ''' </summary>
    Private ServicoUtil As UtilService
    Private ServicoEscola As EscolaService
    ''' <summary>
    ''' This is the entity loaded in PopulateForm; PreencheBindings binds controls to it and
    ''' btGravar writes into it before Save.
    ''' </summary>
    Private EscolaDados As InovarDal.DALIDENT.Escola
    ''' <summary>
    ''' Loaded from Fk_EscolaMISI, replaced by ValidaEscola and written back by btGravar; 0 means no
    ''' school was found or the lookup was skipped.
    ''' </summary>
    Private _IDEscolaMISI As Integer
    ''' <summary>
    ''' Set only by ValidaEscola from the third field of the lookup result and passed on save, so it
    ''' stays 0 unless a code lookup succeeded in this session.
    ''' </summary>
    Private tipoEnsino As Integer
    ''' <summary>
    ''' Once set, PopulateForm returns at once; nothing in this class clears it, so the form is
    ''' filled only once.
    ''' </summary>
    Dim Preenchido As Boolean
    ''' <summary>
    ''' True only while PreencheCombos runs, so the district, concelho and DRE handlers ignore
    ''' selection changes caused by the filling.
    ''' </summary>
    Dim Inicio As Boolean

    ''' <summary>
    ''' Load registers the controls it watches; PopulateForm switches it off while filling so
    ''' programmatic changes are not taken as user edits.
    ''' </summary>
    Dim dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm()
        ' Repeat calls return here, which keeps the user's unsaved edits from being overwritten.
        If Preenchido Then Exit Sub

        ' Warnings are disabled before any control is touched and re-enabled only at the end of
        ' the method.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        ServicoUtil = New UtilService
        ServicoEscola = New EscolaService
        EscolaDados = New InovarDal.DALIDENT.Escola(1)
        _IDEscolaMISI = 0
        ' Inicio wraps only PreencheCombos; the bindings and the concelho and freguesia
        ' assignments below run with it false, so their selection changes do fire the cascade.
        Inicio = True
        EscolaDados = New InovarDal.DALIDENT.Escola(UserHelper.IDDaEscola)
        PreencheCombos()
        Inicio = False

        ' Code and name may be DBNull and are copied only when present; they are not bound because
        ' ValidaEscola can overwrite the name.
        If EscolaDados.CodigoEscola IsNot DBNull.Value Then
            txt1ParteCodigoMISI.Text = EscolaDados.CodigoEscola
        End If
        If EscolaDados.NomeEscola IsNot DBNull.Value Then
            txt2ParteCodigoMISI.Text = EscolaDados.NomeEscola
        End If
        ' Kept in the field instead of bound, so a later ValidaEscola can replace it and btGravar
        ' writes it back.
        If EscolaDados.Fk_EscolaMISIHasValue Then _IDEscolaMISI = EscolaDados.Fk_EscolaMISI
        If EscolaDados.DataPortariaHasValue Then mkbDataPortaria.Text = EscolaDados.DataPortaria.ToShortDateString
        'Codigo postal
        Dim DTOCP As DTOCodigoPostal = ServicoUtil.DaDadosCodigoPostal(ServicoUtil.TryGetValue(Of Integer)(EscolaDados.Fk_CodigoPostal, 0))
        ' The postal record is looked up from Fk_CodigoPostal, with 0 passed when it has no value;
        ' CP4, CP3 and Localidade fill the first part, second part and locality boxes.
        txt1ParteCodigoPostalEscola.Text = DTOCP.CP4
        txt2ParteCodigoPostalEscola.Text = DTOCP.CP3
        txtLocalidadeEscola.Text = DTOCP.Localidade

        ' Any value other than "M", including empty, checks the feminine radio, so one radio of
        ' the pair always ends checked.
        If EscolaDados.SexoOrgaoGestao = "M" Then
            rbtOrgaoGestaoMasculino.Checked = True
        Else
            rbtOrgaoGestaoFeminino.Checked = True
        End If
        ' The same rule holds here: anything but "M" checks the feminine radio.
        If EscolaDados.SexoServicosAdm = "M" Then
            rbtServicoAdministrativoMasculino.Checked = True
        Else
            rbtServicoAdministrativoFeminino.Checked = True
        End If

        If EscolaDados.InicioActividadeHasValue Then mkbDataInicioActividade.Text = CStr(EscolaDados.InicioActividade)
        ' Bindings go on after PreencheCombos has filled the combos, because the SelectedValue
        ' bindings need their lists present.
        PreencheBindings()

        ' Concelho is set before freguesia because each concelho change reloads cmbFreguesia
        ' through cmbConcelho_SelectedValueChanged; in the other order the freguesia choice would
        ' be lost in that reload.
        cmbConcelho.SelectedValue = EscolaDados.Fk_Concelho
        cmbFreguesia.SelectedValue = EscolaDados.Fk_Freguesia

        ' Re-enabled only after every programmatic change, so the dirty state afterwards reflects
        ' user edits alone.
        dirtyWarning.SetWarningsToEnableTo(True)
        Preenchido = True
    End Sub
    ''' <summary>
    ''' Shows each freguesia's name and keeps its Pk_FreguesiasMISI as the value, so SelectedValue
    ''' is the key stored in Fk_Freguesia.
    ''' </summary>
    Public Sub PreencheComboFreguesia(ByVal cmb As ComboBox, ByVal IDConcelho As Long)
        'Freguesias
        Me.Cursor = Cursors.WaitCursor
        Dim dts As DataTable = ServicoUtil.DaFreguesias(CInt(IDConcelho))
        Gui.FillCombo(cmb, dts, InovarDal.DALMISI.Freguesias_Misi.Columns.Freguesia, InovarDal.DALMISI.Freguesias_Misi.Columns.Pk_FreguesiasMISI)
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Loads the district's concelhos. When the DataSet has a table, it clears the selection and
    ''' then picks the first row, which through cmbConcelho_SelectedValueChanged loads that
    ''' concelho's freguesias.
    ''' </summary>
    Public Sub PreencheComboConcelho(ByVal cmb As ComboBox, ByVal IDDistrito As Long)
        'Concelhos
        Me.Cursor = Cursors.WaitCursor
        Dim dts As DataSet = ServicoUtil.DaConcelhos(CInt(IDDistrito))
        If dts.Tables.Count > 0 Then Gui.FillCombo(cmb, dts, InovarDal.DALMISI.Concelhos_Misi.Columns.Concelho, InovarDal.DALMISI.Concelhos_Misi.Columns.Pk_ConcelhosMISI)
        cmbConcelho.SelectedItem = Nothing
        If (dts.Tables.Count > 0) Then cmbConcelho.SelectedIndex = 0
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Each binding is cleared before it is added, so a repeat call does not stack a second binding
    ''' on the same property. Text boxes bind "text" and combos bind "SelectedValue" to the Fk
    ''' columns of EscolaDados.
    ''' </summary>
    Private Sub PreencheBindings()
        txtNumeroCliente.DataBindings.Clear()
        txtDescricaoPortaria.DataBindings.Clear()
        txtObservacoesPortaria.DataBindings.Clear()
        cmbEquipaApoioEscolas.DataBindings.Clear()
        cmbDireccaoRegionalEducacao.DataBindings.Clear()
        txtNomeEscolaImpressoes.DataBindings.Clear()
        txtMoradaEscola.DataBindings.Clear()
        txtTelefone.DataBindings.Clear()
        txtTelemovel.DataBindings.Clear()
        txtFax.DataBindings.Clear()
        txtEmail.DataBindings.Clear()
        cmbDistrito.DataBindings.Clear()
        cmbConcelho.DataBindings.Clear()
        cmbFreguesia.DataBindings.Clear()
        cmbTipoOrgaoGestao.DataBindings.Clear()
        txtNomeOrgaoGestao.DataBindings.Clear()
        cmbTipoServicoAdministrativo.DataBindings.Clear()
        txtNomeServicoAdministrativo.DataBindings.Clear()
        txtNIF.DataBindings.Clear()
        mkbNIB.DataBindings.Clear()
        txtAlvara.DataBindings.Clear()

        txtNumeroCliente.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.CodCliente)
        txtDescricaoPortaria.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.PortariaEscola)
        txtObservacoesPortaria.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.ObsPortaria)
        cmbEquipaApoioEscolas.DataBindings.Add("SelectedValue", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Fk_Cae)
        cmbDireccaoRegionalEducacao.DataBindings.Add("SelectedValue", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Fk_Dre)
        txtNomeEscolaImpressoes.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.NomeImpressao)
        txtMoradaEscola.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Morada)
        txtTelefone.DataBindings.Add("Text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Telefone)
        txtTelemovel.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Telemovel)
        txtFax.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Fax)
        txtEmail.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Email)
        cmbDistrito.DataBindings.Add("SelectedValue", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Fk_Distrito)
        cmbConcelho.DataBindings.Add("SelectedValue", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Fk_Concelho)
        cmbFreguesia.DataBindings.Add("SelectedValue", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Fk_Freguesia)
        cmbTipoOrgaoGestao.DataBindings.Add("SelectedValue", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Fk_OrgaoGestao)
        txtNomeOrgaoGestao.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.NomeOrgaoGestao)
        cmbTipoServicoAdministrativo.DataBindings.Add("SelectedValue", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Fk_ServicosAdm)
        txtNomeServicoAdministrativo.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.NomeServicosAdm)
        txtNIF.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Nif)
        mkbNIB.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.Nib)
        txtAlvara.DataBindings.Add("text", EscolaDados, InovarDal.DALIDENT.Escola.Columns.NumAlvara)
    End Sub
    ''' <summary>
    ''' DRE, CAE, OrgaoGestao and SAE are read through the "SubSonicProviderIdentificacao" provider
    ''' and districts through "SubSonicProviderMISI". Each combo shows the description, keeps the
    ''' primary key as its value and starts with nothing selected. Concelho and freguesia are not
    ''' filled here; they follow the district selection.
    ''' </summary>
    Private Sub PreencheCombos()
        Dim dtsFreguesia As DataSet
        Dim dtsDistrito As DataSet
        'DRE
        Dim dts As DataSet = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderIdentificacao", Tables.Dre, Dre.Columns.Pk_Dre, Dre.Columns.Descricao, "", Dre.Columns.Descricao)
        Gui.FillCombo(cmbDireccaoRegionalEducacao, dts, Dre.Columns.Descricao, Dre.Columns.Pk_Dre)
        cmbDireccaoRegionalEducacao.SelectedItem = Nothing
        'CAES
        dtsFreguesia = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderIdentificacao", Tables.Cae, Cae.Columns.Pk_Cae, Cae.Columns.Descricao, "", Cae.Columns.Descricao)
        Gui.FillCombo(cmbEquipaApoioEscolas, dtsFreguesia, Cae.Columns.Descricao, Cae.Columns.Pk_Cae)
        cmbEquipaApoioEscolas.SelectedItem = Nothing
        'Distritos       
        dtsDistrito = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderMISI", InovarDal.DALMISI.Tables.Distritos_Misi, InovarDal.DALMISI.Distritos_Misi.Columns.Pk_DistritosMISI, InovarDal.DALMISI.Distritos_Misi.Columns.Distrito, "", InovarDal.DALMISI.Distritos_Misi.Columns.Distrito)
        Gui.FillCombo(cmbDistrito, dtsDistrito, InovarDal.DALMISI.Distritos_Misi.Columns.Distrito, InovarDal.DALMISI.Distritos_Misi.Columns.Pk_DistritosMISI)
        cmbDistrito.SelectedItem = Nothing
        'OrgaõGestao
        Dim dtsOrgao As DataSet = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderIdentificacao", Tables.OrgaoGestao, OrgaoGestao.Columns.Pk_OrgaoGestao, OrgaoGestao.Columns.Descricao, "", OrgaoGestao.Columns.Descricao)
        Gui.FillCombo(cmbTipoOrgaoGestao, dtsOrgao, OrgaoGestao.Columns.Descricao, OrgaoGestao.Columns.Pk_OrgaoGestao)
        cmbTipoOrgaoGestao.SelectedItem = Nothing
        'SAE
        Dim dtsSae As DataSet = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderIdentificacao", Tables.Sae, Sae.Columns.Pk_Sae, Sae.Columns.Descricao, "", Sae.Columns.Descricao)
        Gui.FillCombo(cmbTipoServicoAdministrativo, dtsSae, Sae.Columns.Descricao, Sae.Columns.Pk_Sae)
        cmbTipoServicoAdministrativo.SelectedItem = Nothing
    End Sub
    ''' <summary>
    ''' Ignores a cleared selection and anything during loading; otherwise it reloads concelhos for
    ''' the chosen district, which cascades on to the freguesias.
    ''' </summary>
    Private Sub cmbDistrito_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDistrito.SelectedValueChanged
        If cmbDistrito.SelectedItem Is Nothing Or Inicio Then Exit Sub
        PreencheComboConcelho(cmbConcelho, CLng(cmbDistrito.SelectedValue))
    End Sub
    ''' <summary>
    ''' Reloads the freguesias of the chosen concelho unless the selection was cleared or loading is
    ''' running.
    ''' </summary>
    Private Sub cmbConcelho_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbConcelho.SelectedValueChanged
        If cmbConcelho.SelectedItem Is Nothing Or Inicio Then Exit Sub
        PreencheComboFreguesia(cmbFreguesia, CLng(cmbConcelho.SelectedValue))
    End Sub
    ''' <summary>
    ''' Clears the second part and locality, then validates the first part alone; a non-empty result
    ''' supplies the second part at index 2 and the locality at index 3.
    ''' </summary>
    Private Sub txt1ParteCodigoPostalEscola_EnterKeyDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1ParteCodigoPostalEscola.EnterKeyDown
        Dim LimitesCodigoPostal As New List(Of String) 'Guarda a parte de cima e de baixo da verificacao su existirem registos
        txt2ParteCodigoPostalEscola.Text = ""
        txtLocalidadeEscola.Text = ""
        LimitesCodigoPostal = ServicoUtil.ValidaCodigoPostal(txt1ParteCodigoPostalEscola.Text, "", "")
        If LimitesCodigoPostal.Count <> 0 Then
            txt2ParteCodigoPostalEscola.Text = LimitesCodigoPostal(2)
            txtLocalidadeEscola.Text = LimitesCodigoPostal(3)
        End If
    End Sub
    ''' <summary>
    ''' Keeps the first part and validates both parts; only the locality at index 3 is taken from a
    ''' non-empty result.
    ''' </summary>
    Private Sub txt2ParteCodigoPostalEscola_EnterKeyDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt2ParteCodigoPostalEscola.EnterKeyDown
        Dim LimitesCodigoPostal As New List(Of String) 'Guarda a parte de cima e de baixo da verificacao su existirem registos
        txtLocalidadeEscola.Text = ""
        LimitesCodigoPostal = ServicoUtil.ValidaCodigoPostal(txt1ParteCodigoPostalEscola.Text, txt2ParteCodigoPostalEscola.Text, "")
        If LimitesCodigoPostal.Count <> 0 Then
            txtLocalidadeEscola.Text = LimitesCodigoPostal(3)
        End If
    End Sub
    ''' <summary>
    ''' The NIF is checked for blank, then non-numeric, then ValidaNIF; any failure warns and exits
    ''' before EscolaDados is changed.
    ''' </summary>
    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        If Trim(txtNIF.Text) = "" Then
            MyMsg.W("O Número de Contribuinte é inválido.")
            Exit Sub
        ElseIf Not IsNumeric(Trim(txtNIF.Text)) Then
            MyMsg.W("O Número de Contribuinte é inválido.")
            Exit Sub
        Else
            If Utils.ValidaNIF(CInt(txtNIF.Text)) = False Then
                MyMsg.W("O Número de Contribuinte é inválido.")
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        EscolaDados.Fk_EscolaMISI = _IDEscolaMISI
        Dim IDConcelho As Integer = 0
        Dim IDFreguesia As Integer = 0
        ' A combo with no selected item gives 0 for its key.
        If cmbConcelho.SelectedItem IsNot Nothing Then IDConcelho = CInt(cmbConcelho.SelectedValue)
        If cmbFreguesia.SelectedItem IsNot Nothing Then IDFreguesia = CInt(cmbFreguesia.SelectedValue)
        EscolaDados.Fk_Concelho = IDConcelho
        EscolaDados.Fk_Freguesia = IDFreguesia

        EscolaDados.CodigoEscola = txt1ParteCodigoMISI.Text
        EscolaDados.NomeEscola = txt2ParteCodigoMISI.Text

        ' "__-__-____" is the empty mask text; either it or "" clears the date through HasValue
        ' False, and any other text is parsed with Utils.CDateMinha.
        If mkbDataPortaria.Text = "__-__-____" Or mkbDataPortaria.Text = "" Then
            EscolaDados.DataPortariaHasValue = False
        Else
            EscolaDados.DataPortaria = Utils.CDateMinha(mkbDataPortaria.Text)
        End If
        Dim classe2 As New List(Of String) 'Guarda a parte de cima e de baixo da verificacao su existirem registos
        ' All three postal fields are validated together; the first element of a non-empty result
        ' becomes Fk_CodigoPostal, and an empty result clears the key.
        classe2 = ServicoUtil.ValidaCodigoPostal(txt1ParteCodigoPostalEscola.Text, txt2ParteCodigoPostalEscola.Text, txtLocalidadeEscola.Text)
        If classe2.Count <> 0 Then
            EscolaDados.Fk_CodigoPostal = CInt(classe2(0))
        Else
            EscolaDados.Fk_CodigoPostalHasValue = False
        End If

        If rbtOrgaoGestaoFeminino.Checked Then EscolaDados.SexoOrgaoGestao = "F"
        If rbtOrgaoGestaoMasculino.Checked Then EscolaDados.SexoOrgaoGestao = "M"
        If rbtServicoAdministrativoFeminino.Checked Then EscolaDados.SexoServicosAdm = "F"
        If rbtServicoAdministrativoMasculino.Checked Then EscolaDados.SexoServicosAdm = "M"
        ' The hyphens from the mask are removed, so "12-34" is stored as "1234".
        EscolaDados.Nib = Replace(mkbNIB.Text, "-", "")
        If mkbDataInicioActividade.Text = "__-__-____" Or mkbDataInicioActividade.Text = "" Then
            EscolaDados.InicioActividadeHasValue = False
        Else
            EscolaDados.InicioActividade = Utils.CDateMinha(mkbDataInicioActividade.Text)
        End If

        ' Every bound field is written again from its control, so the saved values come from the
        ' controls even if a binding has not pushed its value. CInt of a Nothing SelectedValue
        ' yields 0.
        EscolaDados.CodCliente = txtNumeroCliente.Text
        EscolaDados.PortariaEscola = txtDescricaoPortaria.Text
        EscolaDados.ObsPortaria = txtObservacoesPortaria.Text
        EscolaDados.Fk_Cae = CInt(cmbEquipaApoioEscolas.SelectedValue)
        EscolaDados.Fk_Dre = CInt(cmbDireccaoRegionalEducacao.SelectedValue)
        EscolaDados.NomeImpressao = txtNomeEscolaImpressoes.Text
        EscolaDados.Morada = txtMoradaEscola.Text
        EscolaDados.Telefone = txtTelefone.Text
        EscolaDados.Telemovel = txtTelemovel.Text
        EscolaDados.Fax = txtFax.Text
        EscolaDados.Email = txtEmail.Text
        EscolaDados.Fk_Distrito = CInt(cmbDistrito.SelectedValue)
        EscolaDados.Fk_Concelho = CInt(cmbConcelho.SelectedValue)
        EscolaDados.Fk_Freguesia = CInt(cmbFreguesia.SelectedValue)
        EscolaDados.Fk_OrgaoGestao = CInt(cmbTipoOrgaoGestao.SelectedValue)
        EscolaDados.NomeOrgaoGestao = txtNomeOrgaoGestao.Text
        EscolaDados.Fk_ServicosAdm = CInt(cmbTipoServicoAdministrativo.SelectedValue)
        EscolaDados.NomeServicosAdm = txtNomeServicoAdministrativo.Text
        EscolaDados.Nif = txtNIF.Text
        EscolaDados.Nib = Replace(mkbNIB.Text, "-", "")
        EscolaDados.NumAlvara = txtAlvara.Text

        ' Save comes first so Pk_Escola is set before the grouping check uses it together with
        ' tipoEnsino and the current user name.
        EscolaDados.Save()
        ServicoEscola.VerificaPrecisaInserirEscolasAgrupamento(tipoEnsino, EscolaDados.Pk_Escola, UserHelper.NomeUtilizador, "")
        Me.Cursor = Cursors.Default
        MyMsg.W("Dados Alterados com sucesso.")
    End Sub
    ''' <summary>
    ''' Opens the date dialog seeded with the current text. The NovaData handler is attached before
    ''' ShowDialog so a date chosen in the dialog reaches mkbDataPortaria.
    ''' </summary>
    Private Sub mkbDataPortaria_Click(sender As Object, e As EventArgs) Handles mkbDataPortaria.Click
        Dim insDt As New JInsereData
        insDt.PopulateForm("Portaria", mkbDataPortaria.Text, False)
        AddHandler insDt.NovaData, AddressOf NovaDataPortaria
        insDt.ShowDialog()
    End Sub
    ''' <summary>
    ''' The same dialog pattern as mkbDataPortaria_Click, but for the activity start date.
    ''' </summary>
    Private Sub mkbDataInicioActividade_Click(sender As Object, e As EventArgs) Handles mkbDataInicioActividade.Click
        Dim insDt As New JInsereData
        insDt.PopulateForm("Início da Actividade", mkbDataInicioActividade.Text, False)
        AddHandler insDt.NovaData, AddressOf NovaDataActividade
        insDt.ShowDialog()
    End Sub
    Private Sub NovaDataPortaria(Data As String)
        mkbDataPortaria.Text = Data
    End Sub
    Private Sub NovaDataActividade(Data As String)
        mkbDataInicioActividade.Text = Data
    End Sub
    ''' <summary>
    ''' A non-zero CAE found for the DRE is set on both the entity and the combo; 0 leaves the CAE
    ''' alone. Key 6 sets the Açores flag, key 7 sets the Madeira flag and any other key sets the
    ''' Continente flag, so exactly one flag ends true. ValidaEscola reads these flags.
    ''' </summary>
    Private Sub cmbDireccaoRegionalEducacao_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbDireccaoRegionalEducacao.SelectedValueChanged
        If cmbDireccaoRegionalEducacao.SelectedItem Is Nothing Or Inicio Then Exit Sub
        Dim IDCae As Integer = ServicoEscola.DaIDCaePeloDRE(CInt(cmbDireccaoRegionalEducacao.SelectedValue))
        If IDCae <> 0 Then
            EscolaDados.Fk_Cae = IDCae
            cmbEquipaApoioEscolas.SelectedValue = IDCae
        End If

        ' Altera tipo de escola conforme a região.
        Select Case CInt(cmbDireccaoRegionalEducacao.SelectedValue)
            Case 6
                UserHelper.EscolaEscolaContinente = False
                UserHelper.EscolaEscolaAcores = True
                UserHelper.EscolaEscolaMadeira = False
                Label1.Text = "Código da Escola :"
            Case 7
                UserHelper.EscolaEscolaContinente = False
                UserHelper.EscolaEscolaAcores = False
                UserHelper.EscolaEscolaMadeira = True
                Label1.Text = "Código da Escola :"
            Case Else
                UserHelper.EscolaEscolaContinente = True
                UserHelper.EscolaEscolaAcores = False
                UserHelper.EscolaEscolaMadeira = False
                Label1.Text = "Código da Escola (MISI) :"
        End Select
    End Sub

    ''' <summary>
    ''' Opens the date dialog titled "Data Portaria" and writes the chosen date back through
    ''' RefreshDataPortaria.
    ''' </summary>
    Private Sub mkbDataPortaria_Click_1(sender As Object, e As EventArgs)
        Dim data = New JInsereData
        data.PopulateForm("Data Portaria", mkbDataPortaria.Text, False)
        AddHandler data.NovaData, AddressOf RefreshDataPortaria
        data.ShowDialog()
    End Sub

    Private Sub RefreshDataPortaria(ByVal data As String)
        mkbDataPortaria.Text = data
    End Sub

    ''' <summary>
    ''' Opens the activity start date dialog and writes the chosen date back through
    ''' RefreshInicioActividade.
    ''' </summary>
    Private Sub mkbDataInicioActividade_Click_1(sender As Object, e As EventArgs)
        Dim data = New JInsereData
        data.PopulateForm("Início da Actividade", mkbDataInicioActividade.Text, False)
        AddHandler data.NovaData, AddressOf RefreshInicioActividade
        data.ShowDialog()
    End Sub

    Private Sub RefreshInicioActividade(ByVal data As String)
        mkbDataInicioActividade.Text = data
    End Sub

    ''' <summary>
    ''' Blank or non-numeric codes are ignored without a message; otherwise the code is looked up.
    ''' </summary>
    Private Sub txt1ParteCodigoMISI_EnterKeyDown(sender As Object, e As EventArgs) Handles txt1ParteCodigoMISI.EnterKeyDown
        If Trim(txt1ParteCodigoMISI.Text) = "" Or Not IsNumeric(Trim(txt1ParteCodigoMISI.Text)) Then
            Exit Sub
        End If
        ValidaEscola()
    End Sub
    'Verifica se o codigo da escola inserido existe
    Private Function ValidaEscola() As Boolean
        ' tipoEnsino is reset first, so a failed or skipped lookup leaves it at 0.
        tipoEnsino = 0
        ' Madeira schools and non-numeric codes skip the lookup, set the MISI id to 0 and count as
        ' valid.
        If Not IsNumeric(txt1ParteCodigoMISI.Text) OrElse UserHelper.EscolaEscolaMadeira = True Then
            _IDEscolaMISI = 0
            Return True
        End If
        Dim DadosEscola As New List(Of String)
        Dim escola = True
        ' escola is True, so each branch runs when its region flag is set: Continente looks up by
        ' the text code and Açores by the integer code.
        If escola = UserHelper.EscolaEscolaContinente Then
            DadosEscola = ServicoEscola.DaDadosEscolaPeloCodigo(txt1ParteCodigoMISI.Text)
        ElseIf escola = UserHelper.EscolaEscolaAcores Then
            DadosEscola = ServicoEscola.DaDadosEscolaAcoresPeloCodigo(CInt(txt1ParteCodigoMISI.Text))
        End If

        ' The result holds the id at index 0, the name at index 1 and tipoEnsino at index 2. An id
        ' of 0 warns and returns False, leaving the name box and tipoEnsino (0) unchanged.
        _IDEscolaMISI = CInt(DadosEscola(0))
        If _IDEscolaMISI = 0 Then
            MyMsg.W("Código de Escola Inválido.")
            Return False
        End If
        txt2ParteCodigoMISI.Text = DadosEscola(1)
        tipoEnsino = CInt(DadosEscola(2))
        Return True
    End Function

    Private Sub DadosEscola_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' btGravar is registered as the warning control before every control in this user control
        ' is hooked for dirty tracking.
        Me.dirtyWarning.SetWarningControl(Me.btGravar)

        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

End Class
