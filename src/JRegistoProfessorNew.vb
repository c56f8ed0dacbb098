' A popup form for linking professors to one module of a class, each link with start and end dates
' and an active flag. PopulateForm must run first: it stores the class period, module keys and
' type, fills the combo with professors not marked Apagado, and fills the grid from the service.
' Double-clicking a row loads it for editing, while BtNovo starts an empty entry prefilled with
' the class dates. Saving checks the dates against the class period, calls Service.GuardaDocentes,
' publishes a ProfessorModuloAlterado message and closes the form.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports InovarDal.DALIDENT

Public Class JRegistoProfessorNew
    Inherits InovarMais.Core.Web.FormBase
    ''' <summary>
    ''' One service instance reads, saves and deletes every link shown in this form.
    ''' </summary>
    Private Service As InovarServices.EducacaoFormacaoAdultos.EFAService = New InovarServices.EducacaoFormacaoAdultos.EFAService
    ''' <summary>
    ''' Key of the link being edited: 0 after BtNovo, or Pk_ProfessorModulo of the double-clicked
    ''' row; it is passed to GuardaDocentes.
    ''' </summary>
    Private _Pk_Docente As Integer
    Private _Fk_ModuloTurma As Integer
    Private _Fk_Turma As Integer
    Private _TipoModulo As String
    Private _TipoTurma As String
    ''' <summary>
    ''' The class period as text; it prefills a new entry and bounds the dates accepted on save.
    ''' </summary>
    Private _DataInicio As String
    Private _DataFim As String
    Private _Pk_Modulo As Integer
    Dim _ListaModulos As List(Of InovarServices.DALDTOs.DTOModulos)


    'Para confirmar se o data grid view foi modificado
    Dim dirtyWarning As New WarningOnDirty

    Public Sub PopulateForm(ByVal Fk_Modulo As Integer, ByVal Fk_ModuloTurma As Integer, ByVal Pk_Turma As Integer, ByVal TipoModulo As String, ByVal TipoTurma As String, ByVal DataInicio As String, ByVal DataFim As String, ByVal NomeTurma As String, ByVal Aria As String, ByVal Lista As List(Of InovarServices.DALDTOs.DTOModulos))
        ' Warnings stay off while the form is filled in code, so the values loaded here do not
        ' count as user edits.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()


        _ListaModulos = Lista
        _Pk_Modulo = Fk_Modulo
        LblTurma.Text = NomeTurma
        LblNomeArea.Text = Aria
        _DataFim = DataFim
        _DataInicio = DataInicio
        _TipoModulo = TipoModulo
        _TipoTurma = TipoTurma
        _Fk_Turma = Pk_Turma
        ' 196 is the height for the list-only layout; BtNovo and the double-click shrink the grid
        ' to 126 for editing, and BTVoltarATras restores 196.
        DGRegistoProfessor.Height = 196
        BtApagar.Enabled = True
        BtNovo.Enabled = True
        _Fk_ModuloTurma = Fk_ModuloTurma
        PreencheComboProfessores()
        PreencheDGVComProfModulos(Fk_ModuloTurma)

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub
    Private Sub PreencheDGVComProfModulos(ByVal Fk_ModuloTurma As Integer)
        Dim ListProfessores As List(Of InovarServices.DALDTOs.DTOProfessorModulo) = Service.DaDadosRegistoProfessores(Fk_ModuloTurma, _TipoModulo)
        ' When the service returns Nothing the grid is left as it was, not cleared.
        If ListProfessores Is Nothing Then Exit Sub

        DGRegistoProfessor.Clear()

        For Each Prof As InovarServices.DALDTOs.DTOProfessorModulo In ListProfessores
            Me.DGRegistoProfessor.Rows.Add(Prof.Docente, Prof.Inicio, Prof.Fim, Prof.Activo)
            ' The DTO kept in Tag lets the double-click and delete handlers read the row's keys
            ' without another query.
            DGRegistoProfessor.LastRow.Tag = Prof
        Next
    End Sub
    Private Sub PreencheComboProfessores()

        Dim dt As New DataTable
        dt.Columns.Add("PK_Professor", GetType(Integer))
        dt.Columns.Add("NomeProfessor", GetType(String))
        dt.AcceptChanges()

        ' Only professors whose Apagado column equals 0 are offered.
        Dim ProfCol As InovarDal.DALIDENT.ProfessorCollection = InovarDal.DALIDENT.DB.Select().From(Professor.Schema).Where(Professor.Columns.Apagado).IsEqualTo(0).ExecuteAsCollection(Of InovarDal.DALIDENT.ProfessorCollection)()
        For Each prof As Professor In ProfCol
            dt.Rows.Add(prof.Pk_Professor, prof.Nome)
            dt.AcceptChanges()
        Next

        CmbProfessor.DataSource = InovarServices.GLOBAL_.UtilService.SortDataTable(dt, "NomeProfessor", True)
        CmbProfessor.DisplayMember = "NomeProfessor"
        CmbProfessor.ValueMember = "PK_Professor"
        ' Index -1 leaves no professor selected until the user picks one or a row is loaded.
        CmbProfessor.SelectedIndex = -1
    End Sub

    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click

        Dim erros As String = ""
        ' Messages accumulate, and the period check below runs only when both texts parse as
        ' dates.
        If Not IsDate(mskDataInicio.Text) Then erros = "Data inicio invalida." & vbNewLine
        If Not IsDate(mskDataFim.Text) Then erros = erros + "Data fim invalida."

        If erros = "" Then

            Dim dataINIT As Date = Utils.CDateMinha(_DataFim)
            Dim dataFIM As Date = Utils.CDateMinha(_DataInicio)


            'Valida se as datas selecionadas ultrapassam o limite imposto pelas datas da turma
            If Utils.CDateMinha(mskDataFim.Text) > dataINIT Or Utils.CDateMinha(mskDataFim.Text) < dataFIM Then erros = "Data fim inválida." & vbNewLine
            If Utils.CDateMinha(mskDataInicio.Text) > dataINIT Or Utils.CDateMinha(mskDataInicio.Text) < dataFIM Then erros = erros & "Data inicio inválida."
        End If

        If erros <> "" Then
            MyMsg.W(erros, "")
            Exit Sub
        End If
        GuardaSoParaEsteModulo()
    End Sub
    Private Sub GuardaSoParaEsteModulo()

        ' ValidaDatas checks the texts again and shows a warning for an unparseable date; saving
        ' continues only when it returns True.
        Dim oki As Boolean = ValidaDatas()

        If oki = False Then Exit Sub
        Service.GuardaDocentes(_Pk_Modulo, _Pk_Docente, _Fk_ModuloTurma, CInt(CmbProfessor.SelectedValue), mskDataInicio.Text, mskDataFim.Text, chkActivo.Checked, _TipoModulo)

        'Dispara evento para atualizar GridView do exterior caso estejamos num ecra que tem essa funcionalidade
        'O parametro sessionId serve de filtro para possivel componente que consuma o Publisher, para conseguir distinguir
        'chamadas de diferentes instancias da mesma popup
        Bus.Publish(New EducacaoFormacaoAdultos.Msg.ProfessorModuloAlterado(SessionId, _Fk_Turma, _Fk_ModuloTurma, CmbProfessor.GetItemText(CmbProfessor.SelectedItem)))
        Me.Close()
        ' The form is disposed right after closing, so it cannot be shown again.
        Me.Dispose()

    End Sub
    Private Function ValidaDatas() As Boolean
        Dim erros As String = ""
        ValidaDatas = True

        If Not IsDate(mskDataInicio.Text) Then erros = "Data inicio invalida." & vbNewLine
        If Not IsDate(mskDataFim.Text) Then erros = "Data fim invalida"

        If erros <> "" Then
            MyMsg.W(erros, "")
            ValidaDatas = True
        End If
    End Function
    Private Sub BtNovo_Click(sender As Object, e As EventArgs) Handles BtNovo.Click
        ' A new period has no record yet, whatever row was opened before.
        _Pk_Docente = 0
        DGRegistoProfessor.Height = 126
        mskDataInicio.Text = _DataInicio
        mskDataFim.Text = _DataFim
        BtApagar.Enabled = False
        BtNovo.Enabled = False

    End Sub

    ''' <summary>
    ''' Cancels editing by restoring the list layout and clearing the inputs; _Pk_Docente is reset
    ''' only by BtNovo.
    ''' </summary>
    Private Sub BTVoltarATras_Click(sender As Object, e As EventArgs) Handles BTVoltarATras.Click
        DGRegistoProfessor.Height = 196
        BtApagar.Enabled = True
        BtNovo.Enabled = True
        CmbProfessor.SelectedIndex = -1
        mskDataInicio.Text = ""
        mskDataFim.Text = ""
        chkActivo.Checked = False
    End Sub

    Private Sub BtFechar_Click(sender As Object, e As EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub DGRegistoProfessor_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGRegistoProfessor.CellDoubleClick
        dirtyWarning.SetWarningsToEnableTo(False)

        Dim prof As InovarServices.DALDTOs.DTOProfessorModulo = DGRegistoProfessor.CurrentRow.Tag
        _Pk_Docente = prof.Pk_ProfessorModulo
        ' Setting SelectedValue raises SelectedValueChanged, which ticks chkActivo, so the stored
        ' Activo value must be assigned after this line.
        CmbProfessor.SelectedValue = prof.Fk_Professor
        mskDataFim.Text = prof.Fim
        mskDataInicio.Text = prof.Inicio
        chkActivo.Checked = prof.Activo
        DGRegistoProfessor.Height = 126
        BtApagar.Enabled = False
        BtNovo.Enabled = False
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub BtApagar_Click(sender As Object, e As EventArgs) Handles BtApagar.Click
        ' With no current row there is nothing to delete.
        If DGRegistoProfessor.CurrentRow Is Nothing Then Exit Sub
        Dim modulo As InovarServices.DALDTOs.DTOProfessorModulo = DGRegistoProfessor.CurrentRow.Tag
        Dim Tipo As String = _TipoModulo
        Service.ApagaProfessorModulo(Tipo, modulo.Pk_ProfessorModulo)
        ' The grid is reloaded from the service, so it shows the state after the deletion.
        PreencheDGVComProfModulos(_Fk_ModuloTurma)
    End Sub

    Private Sub CmbProfessor_SelectedValueChanged(sender As Object, e As EventArgs) Handles CmbProfessor.SelectedValueChanged
        ' Any change of professor, including one made in code, marks the link as active.
        chkActivo.Checked = True
    End Sub

    Private Sub JRegistoProfessorNew_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' BtGravar is the control tied to the dirty warning, and changes to the controls in
        ' PADados mark the form as modified.
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(PADados)
    End Sub
End Class
