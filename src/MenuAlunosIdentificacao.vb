' Edits a student's identification record in a web form. PopulateForm fills the lookup combos,
' then either clears every field for a new student (process number 0) or loads the stored record
' and hides the personal-data panels under RGPD rules. The district, municipality and parish
' combos cascade, so each selection reloads the next list. btGravar checks name and sex, copies
' the controls back into the shared AlunoIdent entity and saves it through AlunoService, after
' which NovoAluno turns False. The Load handler has to run before PopulateForm, because it creates
' the RGPD service that PopulateForm uses, and Disposed releases that service.
Option Strict On

Imports System.Data.SqlClient
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources

Imports Dao = InovarDal.DALIDENT
Imports Dao1 = InovarDal.DALMISI
Imports System.Collections.Generic


Imports InovarServices.GLOBAL_
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Web
Imports InovarMais.Core.Web.StaticInfo
Imports InovarMais.Core.Web.Extensions.UI
Imports MembershipRolesProfiles.RGPD
Imports InovarMais.Core

Public Class MenuAlunosIdentificacao
    Inherits UserControlBase

    ''' <summary>
    ''' While True, the four district and municipality SelectedValueChanged handlers return at once,
    ''' so combo values can be set without reloading the dependent lists.
    ''' </summary>
    Public Inicio As Boolean

    Dim ServicoUtil As UtilService
    Dim AlunoService As AlunoService
    Dim AlunoIdent As Dao.IdentAluno
    ''' <summary>
    ''' Chooses between a blank IdentAluno and a stored one in DadosAluno, and is passed to
    ''' GravaAlunoEFA. LimpaCampos sets it to True and a successful save sets it back to False.
    ''' </summary>
    Public NovoAluno As Boolean

    ''' <summary>
    ''' Process number given to PopulateForm; 0 means a new student. GravaIdentificacao writes it
    ''' back as NumeroProcesso.
    ''' </summary>
    Private _Processo As Integer
    Dim ServicoSige3 As New Sige3_36Service
    Dim ServicoSige2 As New Sige2Service

    ''' <summary>
    ''' Tracks edits so btGravar can warn about unsaved changes. PopulateForm turns it off while
    ''' controls are filled in code, so that loading does not count as an edit.
    ''' </summary>
    Private dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' _rgpdService exists only after the Load handler has run, so it is checked before disposing.
    ''' </summary>
    Private Sub MenuAlunosIdentificacao_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If Not (_rgpdService Is Nothing) Then
            _rgpdService.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The order of steps matters. The services must exist before PreencheCombos, which uses
    ''' ServicoUtil. The combos must be filled before DadosAluno assigns SelectedValue. _rgpdService
    ''' must already be created by the Load handler, or Reset and SetRGPD hit a null reference.
    ''' </summary>
    Public Sub PopulateForm(ByVal Processo As Integer)
        dirtyWarning.SetWarningsToEnableTo(False)

        ' Stores the current look of the warning control, so that it can be shown again once edits
        ' are detected.
        dirtyWarning.SetOriginalWarningControlTemplate()

        ServicoUtil = New UtilService
        AlunoIdent = New Dao.IdentAluno
        AlunoService = New AlunoService

        PreencheCombos()
        _Processo = Processo

        If Processo = 0 Then
            LimpaCampos()
            _rgpdService.Reset()
        Else
            DadosAluno()
            SetRGPD(AlunoIdent)
        End If

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

#Region " RGPD "

    ''' <summary>
    ''' Created in the Load handler from the main database connection string and disposed in the
    ''' Disposed handler.
    ''' </summary>
    Private _rgpdService As RGPD_UI.ControlsHidder

    ''' <summary>
    ''' Content is hidden only when the user is not of the Inovar program user type. Both panels
    ''' share one personal-data log; the contacts panel uses a clone relabelled "Aluno-Contactos",
    ''' so each reveal is logged under its own section.
    ''' </summary>
    Private Sub SetRGPD(dados As Dao.IdentAluno)
        Dim ocultar As Boolean = Not UserHelper.TipoUtilizadorProgramaInovar
        Dim logDadosPessoais As RGPD_Log = RGPD_Helper.BuildLog_Aluno(UserHelper.NomeUtilizador, UserHelper.NomeTipoUtilizadorPrograma, UserHelper.IDUtilizadorPrograma, UserHelper.UtilizadorProgramaPKProfessor, General.GetCallerIP(Me), "Aluno-Identificação", dados)
        _rgpdService.HideContent(ocultar, pnlAluno, grpAlunos, 90, RGPD_UI.LogConfig.ComDetalhesAutomaticos(logDadosPessoais), _
                                 RGPD_UI.ButtonConfig.LargeRightAligned(40, 6))

        ' Contactos
        Dim logContactos As RGPD_Log = logDadosPessoais.Clone("Aluno-Contactos")
        _rgpdService.HideContent(ocultar, pnlContactos, grpContactos, 60, RGPD_UI.LogConfig.ComDetalhesAutomaticos(logContactos), _
                                 RGPD_UI.ButtonConfig.SmallLeftAligned(0, 6))
    End Sub

#End Region



    ''' <summary>
    ''' Opens the locality search with the current postal-code text as its starting filter. The
    ''' handler is attached before ShowDialog, so a chosen code is written back through
    ''' InsereCodigoPostal.
    ''' </summary>
    Private Sub btProcurarLocalidade_Click(sender As Object, e As EventArgs) Handles btProcurarLocalidade.Click
        Dim frm As New JLocalidades

        frm.ValorCP4 = txtCodPostal4.Text
        frm.ValorCP3 = txtCodPostal3.Text
        frm.ValorLocalidade = txtLocalidade.Text

        frm.PopulateForm()

        AddHandler frm.EscolheuCodigoPostal, AddressOf InsereCodigoPostal
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' ID is not used here. GravaIdentificacao finds the postal-code record again from the three
    ''' text fields through Utils.ValidaCodigoPostal.
    ''' </summary>
    Private Sub InsereCodigoPostal(ID As Integer, CP4 As Integer, CP3 As String, Localidade As String)
        txtCodPostal4.Text = CStr(CP4)
        txtCodPostal3.Text = CP3
        txtLocalidade.Text = Localidade
    End Sub

    ''' <summary>
    ''' The combo is filled only when the service returns at least one table; otherwise it keeps its
    ''' previous items. The wait cursor is set around the lookup.
    ''' </summary>
    Public Sub PreencheComboConcelho(ByVal cmb As Gizmox.WebGUI.Forms.ComboBox, ByVal IDDistrito As Long)
        Dim Ds As DataSet
        Me.Cursor = Cursors.WaitCursor
        Ds = ServicoUtil.DaConcelhos(CInt(IDDistrito))
        If Ds.Tables.Count > 0 Then
            Gui.FillCombo(cmb, Ds, Dao1.Concelhos_Misi.Columns.Concelho, Dao1.Concelhos_Misi.Columns.Pk_ConcelhosMISI)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Unlike PreencheComboConcelho, this fills the combo with whatever table the service returns,
    ''' with no emptiness check.
    ''' </summary>
    Public Sub PreencheComboFreguesia(ByVal cmb As Gizmox.WebGUI.Forms.ComboBox, ByVal IDConcelho As Long)
        Dim Dt As DataTable

        Me.Cursor = Cursors.WaitCursor
        Dt = ServicoUtil.DaFreguesias(CInt(IDConcelho))
        Gui.FillCombo(cmb, Dt, Dao1.Freguesias_Misi.Columns.Freguesia, Dao1.Freguesias_Misi.Columns.Pk_FreguesiasMISI)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Cascade step from municipality to parishes. It is skipped when nothing is selected, for
    ''' example after LimpaCampos sets SelectedItem to Nothing, or while Inicio is True. Or does not
    ''' short-circuit, so both conditions are always evaluated.
    ''' </summary>
    Private Sub cmbConcelho_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbConcelho.SelectedValueChanged
        If cmbConcelho.SelectedItem Is Nothing Or _
           Inicio = True Then
            Exit Sub
        End If
        PreencheComboFreguesia(cmbFreguesia, CLng(cmbConcelho.SelectedValue))
    End Sub

    ''' <summary>
    ''' Cascade step from district to municipalities. Choosing a municipality in that list then
    ''' reloads the parishes through cmbConcelho_SelectedValueChanged.
    ''' </summary>
    Private Sub cmbDistrito_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDistrito.SelectedValueChanged
        If cmbDistrito.SelectedItem Is Nothing Or _
           Inicio = True Then
            Exit Sub
        End If
        PreencheComboConcelho(cmbConcelho, CLng(cmbDistrito.SelectedValue))
    End Sub

    ''' <summary>
    ''' Residence copy of the municipality-to-parish cascade, with the same guards as the birthplace
    ''' combos.
    ''' </summary>
    Private Sub cmbConcelhoResidencia_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbConcelhoResidencia.SelectedValueChanged
        If cmbConcelhoResidencia.SelectedItem Is Nothing Or _
           Inicio = True Then
            Exit Sub
        End If
        PreencheComboFreguesia(cmbFreguesiaResidencia, CLng(cmbConcelhoResidencia.SelectedValue))
    End Sub

    ''' <summary>
    ''' Residence copy of the district-to-municipality cascade.
    ''' </summary>
    Private Sub cmbDistritoResidencia_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbDistritoResidencia.SelectedValueChanged
        If cmbDistritoResidencia.SelectedItem Is Nothing Or _
           Inicio = True Then
            Exit Sub
        End If
        PreencheComboConcelho(cmbConcelhoResidencia, CLng(cmbDistritoResidencia.SelectedValue))
    End Sub

    ''' <summary>
    ''' Prepares the form for a new student and sets NovoAluno so the next save creates a record.
    ''' The sex buttons, the identification type and txtProcesso are not reset here.
    ''' </summary>
    Private Sub LimpaCampos()
        txtNomeAluno.Text = ""
        msktxtDataNascimento.Text = ""
        txtNIdentificacao1.Text = ""
        txtCodIdent2.Text = ""
        msktxtValidade.Text = ""
        txtNIF.Text = ""
        txtNIB.Text = ""
        txtNumeroIdentificativoAbonoFamilia.Text = ""
        txtNumeroElementosAgregadoFamiliar.Text = ""
        txtPercursoEmMinutos.Text = ""
        txtNumeroBeneficiario.Text = ""

        txtResidencia.Text = ""
        txtCodPostal4.Text = ""
        txtCodPostal3.Text = ""
        txtLocalidade.Text = ""
        txtTelefone.Text = ""
        txtTelemovel.Text = ""
        txtFax.Text = ""
        txtCorreioElectronico.Text = ""

        txtSIGO.Text = ""

        ' Clearing the district and municipality selections fires their SelectedValueChanged
        ' handlers, which return early because SelectedItem is Nothing, so the dependent lists are
        ' not reloaded.
        cmbNumeroIdentificativoAbonoFamilia.SelectedItem = Nothing

        cmbNaturalidade.SelectedItem = Nothing
        cmbNacionalidade.SelectedItem = Nothing

        cmbDistrito.SelectedItem = Nothing
        cmbDistritoResidencia.SelectedItem = Nothing
        cmbConcelho.SelectedItem = Nothing
        cmbConcelhoResidencia.SelectedItem = Nothing
        cmbFreguesia.SelectedItem = Nothing
        cmbFreguesiaResidencia.SelectedItem = Nothing

        cmbTipoTransporte.SelectedItem = Nothing

        cmbSistemaDeSaude.SelectedItem = Nothing
        NovoAluno = True
    End Sub

    ''' <summary>
    ''' Each binding is added and removed straight away. This serves as a one-time load of the
    ''' AlunoIdent value into the control, and afterwards the control is not linked to the entity.
    ''' GravaIdentificacao therefore copies every field back by hand.
    ''' </summary>
    Private Sub Preenchedados()
        'Identificação
        txtNomeAluno.DataBindings.Add("text", AlunoIdent, Dao.IdentAluno.Columns.Nome, True, DataSourceUpdateMode.OnPropertyChanged)
        txtNIdentificacao1.DataBindings.Add("text", AlunoIdent, Dao.IdentAluno.Columns.OutroDocIdent, True, DataSourceUpdateMode.OnPropertyChanged)
        txtNIdentificacao1.DataBindings.Clear()
        txtNomeAluno.DataBindings.Clear()

        txtSIGO.DataBindings.Add("text", AlunoIdent, Dao.IdentAluno.Columns.NumSigo, True, DataSourceUpdateMode.OnPropertyChanged)
        txtSIGO.DataBindings.Clear()

        txtResidencia.DataBindings.Add("text", AlunoIdent, Dao.IdentAluno.Columns.Residencia, True, DataSourceUpdateMode.OnPropertyChanged)
        txtNIF.DataBindings.Add("text", AlunoIdent, Dao.IdentAluno.Columns.NFiscal, True, DataSourceUpdateMode.OnPropertyChanged)
        txtNIB.DataBindings.Add("text", AlunoIdent, Dao.IdentAluno.Columns.Nib, True, DataSourceUpdateMode.OnPropertyChanged)

        ' Selection combos bind SelectedValue, so the stored foreign key selects the matching item
        ' in a list filled by PreencheCombos. This is why PreencheCombos must run first.
        cmbNumeroIdentificativoAbonoFamilia.DataBindings.Add("SelectedValue", AlunoIdent, Dao.IdentAluno.Columns.SubsidioEntidade, True, DataSourceUpdateMode.OnPropertyChanged)
        txtNumeroIdentificativoAbonoFamilia.DataBindings.Add("text", AlunoIdent, Dao.IdentAluno.Columns.SubsidioNumero, True, DataSourceUpdateMode.OnPropertyChanged)

        cmbNaturalidade.DataBindings.Add("SelectedValue", AlunoIdent, Dao.IdentAluno.Columns.Id_NaturalidadePais, True, DataSourceUpdateMode.OnPropertyChanged)
        cmbNacionalidade.DataBindings.Add("SelectedValue", AlunoIdent, Dao.IdentAluno.Columns.Id_Nacionalidade, True, DataSourceUpdateMode.OnPropertyChanged)

        txtResidencia.DataBindings.Clear()
        txtNIB.DataBindings.Clear()
        txtNIF.DataBindings.Clear()
        cmbNumeroIdentificativoAbonoFamilia.DataBindings.Clear()
        txtNumeroIdentificativoAbonoFamilia.DataBindings.Clear()
        cmbNaturalidade.DataBindings.Clear()
        cmbNacionalidade.DataBindings.Clear()

        txtNumeroElementosAgregadoFamiliar.DataBindings.Add("text", AlunoIdent, Dao.IdentAluno.Columns.NElementosAgregado, True, DataSourceUpdateMode.OnPropertyChanged)
        cmbTipoTransporte.DataBindings.Add("SelectedValue", AlunoIdent, Dao.IdentAluno.Columns.Codigo_Transporte, True, DataSourceUpdateMode.OnPropertyChanged)
        txtPercursoEmMinutos.DataBindings.Add("text", AlunoIdent, Dao.IdentAluno.Columns.Tempo_Percurso, True, DataSourceUpdateMode.OnPropertyChanged)
        cmbSistemaDeSaude.DataBindings.Add("SelectedValue", AlunoIdent, Dao.IdentAluno.Columns.Id_Servico_Social, True, DataSourceUpdateMode.OnPropertyChanged)
        txtNumeroBeneficiario.DataBindings.Add("text", AlunoIdent, Dao.IdentAluno.Columns.N_Benef, True, DataSourceUpdateMode.OnPropertyChanged)

        txtNumeroElementosAgregadoFamiliar.DataBindings.Clear()
        cmbTipoTransporte.DataBindings.Clear()
        txtPercursoEmMinutos.DataBindings.Clear()
        cmbSistemaDeSaude.DataBindings.Clear()
        txtNumeroBeneficiario.DataBindings.Clear()
    End Sub

    ''' <summary>
    ''' Fills every lookup combo that does not depend on another selection. The municipality and
    ''' parish lists are filled later, from a district or municipality, by the cascade methods.
    ''' </summary>
    Private Sub PreencheCombos()
        Dim DsDistritos As DataSet
        Dim DsNacionalidades As DataSet
        Dim DsTipoTransporte As DataSet
        Dim DsSistemaSaude As DataSet
        Dim AbonoFamilia As DataSet
        ' Local UtilService instance, used only for the identification-type list. All other lists
        ' come from the ServicoUtil field.
        Dim ServicoTipos As New UtilService

        With cmbTipoIdentificacao
            .DataSource = ServicoTipos.DaTipoIdentificacao(True)
            .ValueMember = "PKTipoIdent"
            .DisplayMember = "TipoIdent"
        End With

        ' Abono de Família
        AbonoFamilia = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderMISI", Dao1.Tables.TipoAbonoFamilium, Dao1.TipoAbonoFamilium.Columns.Pk_TipoAbonoFamilia, Dao1.TipoAbonoFamilium.Columns.Descricao, "", Dao1.TipoAbonoFamilium.Columns.Descricao)
        Gui.FillCombo(cmbNumeroIdentificativoAbonoFamilia, AbonoFamilia, Dao1.TipoAbonoFamilium.Columns.Descricao, Dao1.TipoAbonoFamilium.Columns.Pk_TipoAbonoFamilia)

        ' Nacionalidades
        DsNacionalidades = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderMISI", Dao1.Tables.Nacionalidade_Misi, Dao1.Nacionalidade_Misi.Columns.Pk_NacionalidadeMISI, Dao1.Nacionalidade_Misi.Columns.Nacionalidade, "", Dao1.Nacionalidade_Misi.Columns.Nacionalidade)
        ' Each combo gets its own copy of the dataset. Two combos bound to the same data source
        ' would share one position, and choosing a nationality would also move the birthplace
        ' country.
        Gui.FillCombo(cmbNaturalidade, DsNacionalidades.Copy, Dao1.Nacionalidade_Misi.Columns.Nacionalidade, Dao1.Nacionalidade_Misi.Columns.Pk_NacionalidadeMISI)
        Gui.FillCombo(cmbNacionalidade, DsNacionalidades.Copy, Dao1.Nacionalidade_Misi.Columns.Nacionalidade, Dao1.Nacionalidade_Misi.Columns.Pk_NacionalidadeMISI)

        ' Distritos
        DsDistritos = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderMISI", Dao1.Tables.Distritos_Misi, Dao1.Distritos_Misi.Columns.Pk_DistritosMISI, Dao1.Distritos_Misi.Columns.Distrito, "", Dao1.Distritos_Misi.Columns.Distrito)
        ' Copies are used for the same reason as the nationality lists, so the birth and residence
        ' districts can differ.
        Gui.FillCombo(cmbDistrito, DsDistritos.Copy, Dao1.Distritos_Misi.Columns.Distrito, Dao1.Distritos_Misi.Columns.Pk_DistritosMISI)
        Gui.FillCombo(cmbDistritoResidencia, DsDistritos.Copy, Dao1.Distritos_Misi.Columns.Distrito, Dao1.Distritos_Misi.Columns.Pk_DistritosMISI)

        ' Tipo Transporte
        DsTipoTransporte = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderMISI", Dao1.Tables.TipoTransporte, Dao1.TipoTransporte.Columns.Pk_TipoTransporte, Dao1.TipoTransporte.Columns.Designacao, "", Dao1.TipoTransporte.Columns.Designacao)
        Gui.FillCombo(cmbTipoTransporte, DsTipoTransporte, Dao1.TipoTransporte.Columns.Designacao, Dao1.TipoTransporte.Columns.Pk_TipoTransporte)

        ' Sistema Saúde
        DsSistemaSaude = ServicoUtil.PreencheDSComboBoxes("SubSonicProviderMISI", Dao1.Tables.SistemaSaude, Dao1.SistemaSaude.Columns.Pk_SistemaSaude, Dao1.SistemaSaude.Columns.Nome, "", Dao1.SistemaSaude.Columns.Nome)
        Gui.FillCombo(cmbSistemaDeSaude, DsSistemaSaude, Dao1.SistemaSaude.Columns.Nome, Dao1.SistemaSaude.Columns.Pk_SistemaSaude)
    End Sub

    ''' <summary>
    ''' Loads the student for the current school and school year. It sets the non-bound controls
    ''' directly, rebuilds both location cascades from stored parish IDs, and then calls
    ''' Preenchedados for the remaining fields.
    ''' </summary>
    Private Sub DadosAluno()
        Dim Ent As New Entidade
        Dim Cdp4 As String
        Dim Cdp3 As String
        Dim Cdpt As String
        Dim Cdpt2 As String
        Dim Dtl As DTOCodigoPostal
        Dim IDEscola As Integer = UserHelper.IDDaEscola
        Dim IDAluno As Integer = Ent.DaPKAlunoPeloProcesso(_Processo, IDEscola)
        Ent.LoadAluno(IDAluno, UserHelper.AnoLectivoInteiro)

        ' NovoAluno is False unless LimpaCampos or outside code has set it. A new student gets a
        ' blank entity carrying only the PK, and an existing one is read from AlunoService.
        If NovoAluno Then
            AlunoIdent = New Dao.IdentAluno(Ent.PK_Alunos)
        Else
            AlunoIdent = AlunoService.LerIdentificacao(Ent.PK_Alunos)
        End If

        msktxtDataNascimento.Text = VerificaCampoNuloVemDaBaseDados(True, AlunoIdent.Nascimento, "")
        ' Any value other than "F", including an empty one, selects masculine, so an existing
        ' record always shows a sex.
        If Trim(AlunoIdent.Sexo) = "F" Then
            rbtSexoFeminino.Checked = True
        Else
            rbtSexoMasculino.Checked = True
        End If
        msktxtValidade.Text = VerificaCampoNuloVemDaBaseDados(True, AlunoIdent.ValidadeDocIdent, "")

        ' Naturalidade (MISSI)
        Cdpt = ServicoUtil.DaCodFreguesia(ServicoUtil.TryGetValue(Of Integer)(AlunoIdent.Id_Naturalidade, 0))
        Cdp4 = Mid(Cdpt, 1, 4)
        Cdp3 = Mid(Cdpt, 1, 2)
        cmbTipoIdentificacao.SelectedValue = AlunoIdent.Id_TipoDocIdent
        ' Each level is selected before the next list is filled, and each list is filled before
        ' its value is set, or the ID would match no item. If no district matches, CInt(Nothing)
        ' is 0 and the municipalities are requested for ID 0.
        cmbDistrito.SelectedValue = ServicoUtil.DaIDDistrito(Cdp3)
        PreencheComboConcelho(cmbConcelho, CInt(cmbDistrito.SelectedValue))
        cmbConcelho.SelectedValue = ServicoUtil.DaIDConcelho(Cdp4)
        PreencheComboFreguesia(cmbFreguesia, CInt(cmbConcelho.SelectedValue))
        cmbFreguesia.SelectedValue = ServicoUtil.DaIDFreguesia(Cdpt)

        ' Residência (MISSI)
        Cdpt2 = ServicoUtil.DaCodFreguesia(ServicoUtil.TryGetValue(Of Integer)(AlunoIdent.Id_Freguesia_Residencia, 0))
        Cdp4 = Mid(Cdpt2, 1, 4)
        Cdp3 = Mid(Cdpt2, 1, 2)
        cmbDistritoResidencia.SelectedValue = ServicoUtil.DaIDDistrito(Cdp3)
        PreencheComboConcelho(cmbConcelhoResidencia, CInt(cmbDistritoResidencia.SelectedValue))
        cmbConcelhoResidencia.SelectedValue = ServicoUtil.DaIDConcelho(Cdp4)
        PreencheComboFreguesia(cmbFreguesiaResidencia, CInt(cmbConcelhoResidencia.SelectedValue))
        cmbFreguesiaResidencia.SelectedValue = ServicoUtil.DaIDFreguesia(Cdpt2)

        ' The postal code is shown as three text fields from a single stored ID, and a missing ID
        ' is looked up as 0.
        Dtl = ServicoUtil.DaDadosCodigoPostal(ServicoUtil.TryGetValue(Of Integer)(AlunoIdent.Id_Codigo_Postal, 0))
        txtCodPostal4.Text = Dtl.CP4
        txtCodPostal3.Text = Dtl.CP3
        txtLocalidade.Text = Dtl.Localidade

        txtTelefone.Text = AlunoIdent.TELEFONE1
        txtTelemovel.Text = AlunoIdent.Telemovel
        txtFax.Text = AlunoIdent.Fax
        txtCorreioElectronico.Text = AlunoIdent.Email

        txtProcesso.Text = AlunoIdent.NumeroProcesso.ToString
        txtSIGO.Text = AlunoIdent.NumSigo

        Preenchedados()
    End Sub

    ''' <summary>
    ''' Copies the controls into AlunoIdent and saves it. For most nullable fields the HasValue flag
    ''' is cleared first and a value is set only when the converted selection is positive. An empty
    ''' combo or text box therefore saves as null instead of keeping the old value. Every exit path
    ''' restores the default cursor.
    ''' </summary>
    Private Sub GravaIdentificacao()
        Me.Cursor = Cursors.WaitCursor
        Dim CodPost As List(Of String)
        Dim IDNumeroIDAbono As Integer
        Dim IDNacionalidade As Integer
        Dim IDNaturalidade As Integer
        Dim IDTipoTransporte As Integer
        Dim IDSistemaSaude As Integer
        Dim Nif As Integer
        Dim IDFreguesiaIdent As Integer
        Dim IDFreguesiaResidencia As Integer

        AlunoIdent.Nome = Trim(txtNomeAluno.Text)
        AlunoIdent.NumeroProcesso = _Processo
        ' Both sex checks are independent. BadDataOn has already ensured that one button is
        ' checked, so Sexo is always overwritten here.
        AlunoIdent.Nascimento = CDateMinha(msktxtDataNascimento.Text)
        If rbtSexoFeminino.Checked Then
            AlunoIdent.Sexo = "F"
        End If
        If rbtSexoMasculino.Checked Then
            AlunoIdent.Sexo = "M"
        End If

        AlunoIdent.Nib = txtNIB.Text
        AlunoIdent.Id_NaturalidadeHasValue = False
        IDFreguesiaIdent = CInteger(cmbFreguesia.SelectedValue)
        If IDFreguesiaIdent > 0 Then
            AlunoIdent.Id_Naturalidade = IDFreguesiaIdent
        End If
        AlunoIdent.Id_Freguesia_ResidenciaHasValue = False
        IDFreguesiaResidencia = CInteger(cmbFreguesiaResidencia.SelectedValue)
        If IDFreguesiaResidencia > 0 Then
            AlunoIdent.Id_Freguesia_Residencia = IDFreguesiaResidencia
        End If
        AlunoIdent.Id_Codigo_PostalHasValue = False
        ' The postal code is stored only when the three fields match a record; the first item in
        ' the returned list is used as its ID. An empty list leaves Id_Codigo_Postal null.
        CodPost = Utils.ValidaCodigoPostal(txtCodPostal4.Text, txtCodPostal3.Text, txtLocalidade.Text, "SubSonicProviderMISI")
        If CodPost.Count <> 0 Then
            AlunoIdent.Id_Codigo_Postal = CInt(CodPost(0))
        End If
        AlunoIdent.Fk_Escola = UserHelper.IDDaEscola

        ' Documento Identificação
        AlunoIdent.Id_TipoDocIdent = CInt(cmbTipoIdentificacao.SelectedValue)
        AlunoIdent.OutroDocIdent = txtNIdentificacao1.Text
        ' A text that is not a date leaves ValidadeDocIdent with its previous value rather than
        ' clearing it.
        If IsDate(msktxtValidade.Text) Then
            AlunoIdent.ValidadeDocIdent = CDateMinha(msktxtValidade.Text)
        End If
        ' Only type 1 converts the number to an integer, and the save stops with a message if the
        ' text is not a whole number.
        ' Types 2 and 3 copy the text, and any other type keeps it only in OutroDocIdent.
        Select Case AlunoIdent.Id_TipoDocIdent
            Case 1
                Dim biNum As Integer
                If Not Integer.TryParse(AlunoIdent.OutroDocIdent, biNum) Then
                    MyMsg.W("O número de identificação deve ser numérico.")
                    Me.Cursor = Cursors.Default
                    ' This exit leaves the values already copied above on AlunoIdent, though
                    ' nothing is saved.
                    Exit Sub
                End If
                AlunoIdent.Bi = biNum
            Case 2
                AlunoIdent.Cedula = AlunoIdent.OutroDocIdent
            Case 3
                AlunoIdent.Passaporte = AlunoIdent.OutroDocIdent
        End Select
        AlunoIdent.NFiscalHasValue = False
        ' Nif is reused below as a temporary variable for the household size.
        Nif = CInteger(txtNIF.Text)
        If Nif > 0 Then
            AlunoIdent.NFiscal = Nif
        End If
        AlunoIdent.SubsidioEntidadeHasValue = False
        IDNumeroIDAbono = CInteger(cmbNumeroIdentificativoAbonoFamilia.SelectedValue)
        If IDNumeroIDAbono > 0 Then
            AlunoIdent.SubsidioEntidade = IDNumeroIDAbono
        End If
        AlunoIdent.SubsidioNumero = txtNumeroIdentificativoAbonoFamilia.Text
        AlunoIdent.Id_NaturalidadePaisHasValue = False
        IDNaturalidade = CInteger(cmbNaturalidade.SelectedValue)
        If IDNaturalidade > 0 Then
            AlunoIdent.Id_NaturalidadePais = IDNaturalidade
        End If
        AlunoIdent.Id_NacionalidadeHasValue = False
        IDNacionalidade = CInteger(cmbNacionalidade.SelectedValue)
        If IDNacionalidade > 0 Then
            AlunoIdent.Id_Nacionalidade = IDNacionalidade
        End If
        AlunoIdent.NElementosAgregadoHasValue = False
        Nif = CInteger(txtNumeroElementosAgregadoFamiliar.Text)
        If Nif > 0 Then
            AlunoIdent.NElementosAgregado = Nif
        End If
        AlunoIdent.Codigo_TransporteHasValue = False
        IDTipoTransporte = CInteger(cmbTipoTransporte.SelectedValue)
        If IDTipoTransporte > 0 Then
            AlunoIdent.Codigo_Transporte = IDTipoTransporte
        End If
        ' Unlike the surrounding fields, the travel time has no HasValue reset, so it is always
        ' assigned the converted text.
        AlunoIdent.Tempo_Percurso = CInteger(txtPercursoEmMinutos.Text)
        AlunoIdent.Id_Servico_SocialHasValue = False
        IDSistemaSaude = CInteger(cmbSistemaDeSaude.SelectedValue)
        If IDSistemaSaude > 0 Then
            AlunoIdent.Id_Servico_Social = IDSistemaSaude
        End If
        AlunoIdent.N_Benef = txtNumeroBeneficiario.Text
        AlunoIdent.Residencia = txtResidencia.Text
        AlunoIdent.TELEFONE1 = txtTelefone.Text
        AlunoIdent.Telemovel = txtTelemovel.Text
        AlunoIdent.Fax = txtFax.Text
        AlunoIdent.Email = txtCorreioElectronico.Text
        AlunoIdent.NumSigo = txtSIGO.Text

        ' The NovoAluno flag tells the service whether to create a record or update one. The
        ' caller's school, user type and IP address are also passed. A Nothing result is treated
        ' as failure.
        Dim alunoRes As Dao.IdentAluno = AlunoService.GravaAlunoEFA(AlunoIdent, UserHelper.IDDaEscola, NovoAluno, UserHelper.NomeTipoUtilizadorPrograma, General.GetCallerIP(Me), "D6189049-46EF-4215-BDD8-829F3FAC39A4")

        If alunoRes Is Nothing Then
            MyMsg.W("Ocorreu um erro ao tentar criar a identificação.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        ' After the first successful save, later saves from the same form update the record
        ' instead of creating another.
        NovoAluno = False
        MyMsg.W("Dados gravados com sucesso.")
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Validation runs first, so GravaIdentificacao can assume a name and a sex are present.
    ''' </summary>
    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        If BadDataOn() Then
            Exit Sub
        End If
        GravaIdentificacao()
    End Sub

    ''' <summary>
    ''' Collects every problem before showing anything. With an empty name and no sex selected, the
    ''' user sees both lines in one message. Returns True when at least one problem was found.
    ''' </summary>
    Private Function BadDataOn() As Boolean
        Dim Cad As String

        Cad = ""
        If Trim(txtNomeAluno.Text) = "" Then Cad = Cad + "Não introduziu o nome do aluno." + vbCrLf
        ' Uses And rather than AndAlso, which is harmless here because both operands are plain
        ' property reads.
        If rbtSexoFeminino.Checked = False And rbtSexoMasculino.Checked = False Then Cad = Cad + "Não indicou o sexo do(a) aluno(a)." + vbCrLf
        If Cad = "" Then
            BadDataOn = False
            Exit Function
        End If
        MyMsg.W(Cad)
        BadDataOn = True
    End Function

    ''' <summary>
    ''' Edits the date through a dialog seeded with the current text. The NovaData handler writes
    ''' the chosen value back into the masked box.
    ''' </summary>
    Private Sub msktxtDataNascimento_Click(sender As Object, e As EventArgs) Handles msktxtDataNascimento.Click
        Dim frm As New JInsereData

        frm.PopulateForm("Data de Nascimento", msktxtDataNascimento.Text, True)
        AddHandler frm.NovaData, AddressOf RefreshDataDeNascimento
        frm.ShowDialog()
    End Sub

    Private Sub RefreshDataDeNascimento(ByVal Data As String)
        msktxtDataNascimento.Text = Data
    End Sub

    Private Sub msktxtValidade_Click(sender As Object, e As EventArgs) Handles msktxtValidade.Click
        Dim frm As New JInsereData

        frm.PopulateForm("Data de Validade", msktxtValidade.Text, False)
        AddHandler frm.NovaData, AddressOf RefreshDataDeValidade
        frm.ShowDialog()
    End Sub

    Private Sub RefreshDataDeValidade(ByVal Data As String)
        msktxtValidade.Text = Data
    End Sub

    ''' <summary>
    ''' Ignores the clear and non-numeric values that the combo can report while its data source is
    ''' being bound. Type 1 shows the second code box and narrows the number field from 136 to 95,
    ''' so both boxes fit in the same space.
    ''' </summary>
    Private Sub cmbTipoIdentificacao_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbTipoIdentificacao.SelectedValueChanged
        If cmbTipoIdentificacao.SelectedValue Is Nothing Then Exit Sub
        If Not (IsNumeric(cmbTipoIdentificacao.SelectedValue)) Then Exit Sub
        If CInt(cmbTipoIdentificacao.SelectedValue) <> 1 Then
            txtCodIdent2.Visible = False
            txtNIdentificacao1.Width = 136
        Else
            txtCodIdent2.Visible = True
            txtNIdentificacao1.Width = 95
        End If
    End Sub

    ''' <summary>
    ''' Export is not done from this form; the button only shows a message.
    ''' </summary>
    Private Sub btSige_Click(sender As Object, e As EventArgs) Handles btSige.Click
        MyMsg.W("A exportação para o SIGE deve ser feita no Inovar Alunos.")
    End Sub

    ''' <summary>
    ''' The warning is tied to btGravar and to edit handlers on every child control. The RGPD
    ''' service is created here, so this handler must run before PopulateForm.
    ''' </summary>
    Private Sub MenuAlunosIdentificacao_Load(sender As Object, e As EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)

        _rgpdService = New RGPD_UI.ControlsHidder(SQL.GetConnectionString(InovarMais.Core.Shared.BdItem.DB))
    End Sub
End Class
