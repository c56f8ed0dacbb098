' Loads one meeting record (acta) for a class into this control, lets the user edit it, saves it
' and can email a convocation for it. PopulateForm loads the record whose key was set through
' _PK_Acta. It then fills the room combo, the president and secretary combos, two grids and the
' text, and locks or unlocks the controls according to whether the record is closed. Each grid row
' keeps its DTO in Tag, so click, delete and save handlers read that DTO back from the row. Saving
' validates the form, copies it into cActa, sends it to ActasService, keeps the returned key,
' clears the form and raises FazRefresh. Sending email first runs that save and only goes on when
' the save cleared the form.
Imports Gizmox.WebGUI.Forms
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.EMAIL
Imports InovarServices.EnsinoBasico
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarServices.GLOBAL_
Imports SubSonic

Public Class ConvocatoriaEFA
    Inherits UserControlBase

    ''' <summary>
    ''' Raised after each save has gone through, once Clean has already emptied and locked the form.
    ''' </summary>
    Public Event FazRefresh()
    ''' <summary>
    ''' Key of the record to load. The host sets it through _PK_Acta before PopulateForm, and a save
    ''' replaces it with the key the service returns so the email step can use it.
    ''' </summary>
    Dim pkacta As Integer

#Region "Variaveis Gerais"
    Dim sActa As New ActasService
    Dim dirtyWarning As New WarningOnDirty
    ''' <summary>
    ''' Class key received by PopulateForm and passed unchanged to the save.
    ''' </summary>
    Dim idTurma As Integer
#End Region

#Region "Variaveis de Objecto"
    ''' <summary>
    ''' Record loaded by PopulateForm. Other handlers read its ActaBloqueada flag, and saving writes
    ''' the edited form back into it before calling the service.
    ''' </summary>
    Dim cActa As DTOActas
    ''' <summary>
    ''' cElemento and cTrabalho hold the Tag DTO of the last clicked row in each grid. The delete
    ''' buttons refuse to act while theirs is Nothing.
    ''' </summary>
    Dim cElemento As DTOElemento
    Dim cTrabalho As DTOTrabalho
#End Region

#Region "Propriedades dos Forms"

    ''' <summary>
    ''' Write-only. It must be set before PopulateForm, which loads the record by this key.
    ''' </summary>
    <System.ComponentModel.Browsable(False)> _
    Public WriteOnly Property _PK_Acta() As Integer
        Set(ByVal value As Integer)
            pkacta = value
        End Set
    End Property

#End Region

#Region "Carregar"

    Public Sub PopulateForm(pkTurma As Integer)
        Me.Cursor = Cursors.WaitCursor
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        idTurma = pkTurma

        'popular combo de salas
        PreencheSalas()

        ' Must come before PreencheComboPresidenteSecretario, which picks its rows from
        ' cActa.ActaBloqueada and the stored names.
        cActa = sActa.DaActaEquipaPedagogica(pkacta)

        'Preenche Combos PresidenteSecretario
        PreencheComboPresidenteSecretario(idTurma)

        'Preenche Convocatoria
        txtData.Text = cActa.Data.To_ddmmyyyy_ZeroPadded
        txtHora.Text = cActa.Hora
        txtNumAta.Text = cActa.NumeroAta
        ckbEncerrada.Checked = cActa.ActaBloqueada
        ' Selection works only when the id is among the combo rows. For a closed record those rows
        ' are exactly the stored president and secretary.
        cmbPresidente.SelectedValue = cActa.idPresidente
        cmbSecretario.SelectedValue = cActa.idSecretario
        cmbSala.SelectedValue = cActa.FK_Sala
        'Popula as Grids
        DGOutrosElemtosActa.Clear()
        ' The Tag keeps the DTO with its id (0 for rows never saved), which survives cell edits
        ' and is read back by the delete and save handlers.
        For Each e As DTOElemento In cActa.Constituintes
            DGOutrosElemtosActa.Rows.Add(e.NomeElemento, e.NomeDisciplina)
            DGOutrosElemtosActa.LastRow.Tag = e
        Next
        DGOutrosElemtosActa.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGOutrosElemtosActa.AutoResizeRows()

        'DGOrdemTrabalhos
        DGOrdemTrabalhos.Clear()
        For Each e As DTOTrabalho In cActa.OrdemTrabalhos
            DGOrdemTrabalhos.Rows.Add(e.TextoTrabalho)
            DGOrdemTrabalhos.LastRow.Tag = e
        Next
        DGOrdemTrabalhos.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DGOrdemTrabalhos.AutoResizeRows()

        'popula campos
        TxtTextoActa.Text = cActa.TextoActa

        ' Runs only after every control holds loaded data, so the lock state applies to the filled
        ' form.
        PopulateAgain()

        'Activa Handler
        dirtyWarning.SetWarningsToEnableTo(True)
        Me.Cursor = Cursors.Default
    End Sub

    'popular combo de salas
    Private Sub PreencheSalas()

        ' Builds a PK/Sala table with a placeholder row first, then one row per room with its
        ' abbreviation as display text.
        Dim listaSalas As IEnumerable(Of DTOHorarioSala)
        listaSalas = SalasService.DaListaDeSalas(True)


        Dim dt As New DataTable
        dt.Columns.Add("PK", GetType(Integer))
        dt.Columns.Add("Sala", GetType(String))
        dt.AcceptChanges()

        ' Key 0 placeholder: a record whose FK_Sala is 0 selects it, and saving with it selected
        ' stores 0.
        dt.Rows.Add(0, "<Sala>")

        listaSalas.ToList.ForEach(Sub(x As DTOHorarioSala)
                                      dt.Rows.Add(x.Pk_Sala, x.Abreviatura)
                                  End Sub)

        cmbSala.DataSource = dt
        cmbSala.DisplayMember = "Sala"
        cmbSala.ValueMember = "PK"
    End Sub

    ''' <summary>
    ''' Administrators and EFA coordinators can always toggle the closed checkbox, so they can
    ''' reopen a closed record. Other users can only close an open one.
    ''' </summary>
    Private Sub PopulateAgain()

        If UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA Then
            ckbEncerrada.Enabled = True
        Else
            ckbEncerrada.Enabled = Not cActa.ActaBloqueada
        End If

        ' An open record gives ObjectBlock(True, False), so inputs and buttons are enabled and the
        ' grids are editable. A closed record gives ObjectBlock(False, True), which disables them
        ' and makes the grids and text read-only.
        ObjectBlock(Not cActa.ActaBloqueada, cActa.ActaBloqueada)
    End Sub

#End Region

#Region "Limpar Campos"
    ''' <summary>
    ''' Empties the inputs, detaches the three combo sources and locks everything. txtNumAta and
    ''' cActa keep their values. After a save this disables BtGravar, which
    ''' EnviaConvocatoriaPorEmail relies on.
    ''' </summary>
    Public Sub Clean()
        txtData.Text = ""
        txtHora.Text = ""
        ckbEncerrada.Checked = False

        cmbPresidente.DataSource = Nothing
        cmbSecretario.DataSource = Nothing
        cmbSala.DataSource = Nothing
        DGOutrosElemtosActa.Clear()
        DGOrdemTrabalhos.Clear()

        TxtTextoActa.Text = ""

        ObjectBlock(False, True)
    End Sub
#End Region

    ''' <summary>
    ''' enabled sets Enabled on the inputs and buttons. onlyRead sets ReadOnly on both grids and the
    ''' text box. Every caller passes opposite values.
    ''' </summary>
    Private Sub ObjectBlock(ByVal enabled As Boolean, ByVal onlyRead As Boolean)
        txtData.Enabled = enabled
        txtHora.Enabled = enabled
        cmbPresidente.Enabled = enabled
        cmbSecretario.Enabled = enabled

        DGOutrosElemtosActa.ReadOnly = onlyRead
        BtNovo.Enabled = enabled
        BtApagar.Enabled = enabled

        DGOrdemTrabalhos.ReadOnly = onlyRead
        btNovoTrabalho.Enabled = enabled
        btApagarTrabalho.Enabled = enabled

        BtGravar.Enabled = enabled
        TxtTextoActa.ReadOnly = onlyRead
        btnSend.Enabled = enabled
        cmbSala.Enabled = enabled
    End Sub

    ''' <summary>
    ''' Fills one IDProfessor/Professor table, then gives each combo its own copy, so the two combos
    ''' are not bound to the same table.
    ''' </summary>
    Private Sub PreencheComboPresidenteSecretario(ByVal pkTurma As Integer)

        'Monta datatable duma via que funciona para qualquer combo
        Dim dt As New DataTable
        dt.Columns.Add("IDProfessor", GetType(Integer))
        dt.Columns.Add("Professor", GetType(String))
        dt.AcceptChanges()
        ' A closed record gets only its two stored people, which is enough because ObjectBlock
        ' disables both combos in that state.
        If cActa.ActaBloqueada Then
            'Se a acta estiver bloqueada vamos buscar o presidente e secretario à propria acta (cActa)
            dt.Rows.Add(cActa.idPresidente, cActa.NomePresidente)
            dt.Rows.Add(cActa.idSecretario, cActa.NomeSecretario)
            dt.AcceptChanges()
        Else
            'Se a acta não estiver bloqueada vamos buscar a lista de professores
            For Each prof As DTOProfessores In New ProfessorService().DaListaProfessores(1, True)
                dt.Rows.Add(prof.PK_Professor, prof.Nome)
                dt.AcceptChanges()
            Next
        End If
        'Torna datatable copiavel e preenche especificos
        Gui.FillCombo(cmbPresidente, dt.Copy, "Professor", "IDProfessor")
        ' Each combo starts with nothing selected. PopulateForm then sets SelectedValue from
        ' cActa, and BadDataOn rejects a combo that is still empty.
        cmbPresidente.SelectedItem = Nothing
        Gui.FillCombo(cmbSecretario, dt.Copy, "Professor", "IDProfessor")
        cmbSecretario.SelectedItem = Nothing

    End Sub

    'Outros Elementos

#Region "Outros Elementos Grid"

#Region "Button"

    ''' <summary>
    ''' A new row carries a DTO with id 0, so deleting it only drops the row and saving sends it as
    ''' a new element. BtApagar stays off until a cell click selects a row again.
    ''' </summary>
    Private Sub BtNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtNovo.Click

        Dim newdto As New DTOElemento(0, "", "")
        DGOutrosElemtosActa.Rows.Add(newdto.NomeElemento, newdto.NomeDisciplina)

        DGOutrosElemtosActa.LastRow.Tag = newdto

        DGOutrosElemtosActa.Focus()
        BtApagar.Enabled = False
    End Sub

    Private Sub btNovoTrabalho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btNovoTrabalho.Click
        Dim newdto As New DTOTrabalho(0, "")

        DGOrdemTrabalhos.Rows.Add(newdto.TextoTrabalho)

        DGOrdemTrabalhos.LastRow.Tag = newdto

        ' Moves the current cell to the new row so typing goes into it and a delete would target
        ' it.
        DGOrdemTrabalhos.CurrentCell = DGOrdemTrabalhos.LastRow.Cells(dgtOrdem.Name)
        DGOrdemTrabalhos.Focus()
        btApagarTrabalho.Enabled = False
    End Sub
#End Region

#Region "ContextMenu"
    ''' <summary>
    ''' The check uses cElemento from the last cell click, but ApagaElemento removes the grid's
    ''' current row. Deletion runs only through the confirmation callback.
    ''' </summary>
    Private Sub BtApagar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtApagar.Click
        If DGOutrosElemtosActa.CurrentRow Is Nothing Or cElemento Is Nothing Then
            MyMsg.W("Não seleccionou o elemento que pretende apagar.", "Apagar Elemento")
            Exit Sub
        Else
            MyMsg.YN("Apagar o Elemento seleccionado?", AddressOf ApagaElemento)
        End If
    End Sub

    Private Sub ApagaElemento()
        Me.Cursor = Cursors.WaitCursor
        ' The row being removed is the current one, which keys or a previous delete may have moved
        ' away from the last clicked row.
        cElemento = DGOutrosElemtosActa.CurrentRow.Tag

        ' An id of 0 means the row was never saved, so only the grid row is removed. A saved
        ' element is deleted in the database at once, whether or not the form is saved afterwards.
        If Not cElemento.idElemento = 0 Then
            ActiveRecord(Of EquipaPedagogicaActasOutrosElementos).Delete(cElemento.idElemento)
        End If
        DGOutrosElemtosActa.Rows.Remove(DGOutrosElemtosActa.CurrentRow)
        DGOutrosElemtosActa.Update()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btApagarTrabalho_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btApagarTrabalho.Click
        If DGOrdemTrabalhos.CurrentRow Is Nothing Or cTrabalho Is Nothing Then
            MyMsg.W("Não seleccionou o item que pretende apagar.", "Apagar Ordem Trabalhos")
            Exit Sub
        Else
            MyMsg.YN("Apagar o item seleccionado?", AddressOf ApagaOrdemTrabalhos)
        End If
    End Sub

    ''' <summary>
    ''' Works like ApagaElemento for the agenda grid. Here an item is deleted in the database only
    ''' when its id is above 0.
    ''' </summary>
    Private Sub ApagaOrdemTrabalhos()
        Me.Cursor = Cursors.WaitCursor
        cTrabalho = DGOrdemTrabalhos.CurrentRow.Tag
        If cTrabalho.idTrabalho > 0 Then
            ActiveRecord(Of EquipaPedagogicaActasOrdemTrabalhos).Delete(cTrabalho.idTrabalho)
        End If
        DGOrdemTrabalhos.Rows.Remove(DGOrdemTrabalhos.CurrentRow)
        DGOrdemTrabalhos.Update()
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#End Region

#Region "Gravar"
    ''' <summary>
    ''' Collects both grids, writes the form into cActa, sends the values to
    ''' GravaActaEquipaPegagogica, then clears the form and raises FazRefresh. Any exit before Clean
    ''' leaves BtGravar enabled.
    ''' </summary>
    Private Sub BtGravar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtGravar.Click
        If BadDataOn() Then Exit Sub
        Me.Cursor = Cursors.WaitCursor


        'Grid OrdemTrabalhos
        Dim cActasOrdemTrabalho As List(Of DTOActasOrdemTrabalho) = New List(Of DTOActasOrdemTrabalho)
        Dim cListOrdemTrabalho As List(Of DTOTrabalho) = New List(Of DTOTrabalho)
        Dim modified As Boolean

        ' Each row's text is copied back into its tagged DTO. Blank items stay in
        ' cListOrdemTrabalho, which goes into cActa, but are left out of the list sent to the
        ' service. Example: rows "A", "  ", "B" send two items while cActa gets three.
        For Each Trabalho As DataGridViewRow In DGOrdemTrabalhos.Rows
            Dim ordemTrabalho = CType(Trabalho.Tag, DTOTrabalho)
            ordemTrabalho.TextoTrabalho = Trabalho.Cells(dgtOrdem.Name).Value.ToString
            If Trim(ordemTrabalho.TextoTrabalho) <> "" Then
                cActasOrdemTrabalho.Add(New DTOActasOrdemTrabalho(ordemTrabalho.idTrabalho, ordemTrabalho.TextoTrabalho))
            End If
            cListOrdemTrabalho.Add(ordemTrabalho)
        Next

        ' BadDataOn only counts rows, so this catches a grid whose rows are all blank.
        If cActasOrdemTrabalho.Count = 0 Then
            Me.Cursor = Cursors.Default
            MyMsg.W("Não indicou nenhuma Ordem de Trabalhos.", "Validação de Campos")
            DGOrdemTrabalhos.Focus()
            Exit Sub
        End If

        'Grid OutrosElementos
        Dim cActasOutrosElementos As List(Of DTOActasOutrosElementos) = New List(Of DTOActasOutrosElementos)
        Dim cListOutrosElementos As List(Of DTOElemento) = New List(Of DTOElemento)

        ' An element is sent only when both its discipline and its name are non-blank. Half-filled
        ' rows are kept only in cActa.Constituintes.
        For Each linhaElemento As DataGridViewRow In DGOutrosElemtosActa.Rows
            Dim elemento = CType(linhaElemento.Tag, DTOElemento)
            elemento.NomeDisciplina = linhaElemento.Cells(dgtDisciplina.Name).Value.ToString
            elemento.NomeElemento = linhaElemento.Cells(dgtProfessor.Name).Value.ToString
            If Trim(elemento.NomeDisciplina) <> "" AndAlso Trim(elemento.NomeElemento) <> "" Then
                cActasOutrosElementos.Add(New DTOActasOutrosElementos(elemento.idElemento, elemento.NomeDisciplina, elemento.NomeElemento))
            End If
            cListOutrosElementos.Add(elemento)
        Next

        Dim ActaBloqueada As Boolean = ckbEncerrada.Checked
        Dim TextoActa As String = Trim(TxtTextoActa.Text)

        cActa.ActaBloqueada = ActaBloqueada
        cActa.Constituintes = cListOutrosElementos
        cActa.Data = CDateMinha(txtData.Text)
        cActa.Hora = txtHora.Text
        cActa.idPresidente = cmbPresidente.SelectedValue
        cActa.idSecretario = cmbSecretario.SelectedValue
        cActa.NomePresidente = cmbPresidente.GetItemText(cmbPresidente.SelectedItem)
        cActa.NomeSecretario = cmbSecretario.GetItemText(cmbSecretario.SelectedItem)
        cActa.OrdemTrabalhos = cListOrdemTrabalho
        cActa.TextoActa = TextoActa
        cActa.NumeroAta = CInt(txtNumAta.Text.Trim)
        cActa.FK_Sala = cmbSala.SelectedValue
        ' For a new record cActa.idActa is 0. The key the service returns is stored in the field
        ' for the email step.
        Dim pkacta As Integer = sActa.GravaActaEquipaPegagogica(cActa.idActa, idTurma, CDateMinha(txtData.Text), _
                                                         txtHora.Text, cmbPresidente.SelectedValue, _
                                                         cmbSecretario.SelectedValue, _
                                                         TextoActa, ActaBloqueada, _
                                                         cActasOrdemTrabalho, cActasOutrosElementos, cActa.NumeroAta, cActa.FK_Sala)
        modified = (cActa.idActa = 0)
        Me.pkacta = pkacta
        'Feedback Visual
        Clean()
        RaiseEvent FazRefresh()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Gathers every failed check into one message so all problems show at once. It returns True
    ''' and shows the message when any check fails. An empty date, the bare mask "  -  -", or fewer
    ''' than 8 characters once hyphens are removed all fail before the date parse is tried.
    ''' </summary>
    Private Function BadDataOn() As Boolean
        Dim msgTotal As String = ""
        'Validar Data
        If Trim(txtData.Text) = "" Or txtData.Text = "  -  -" Then
            msgTotal += "Data inválida." & vbNewLine
        ElseIf Len(Trim(Replace(txtData.Text, "-", ""))) < 8 Then
            msgTotal += "Data inválida." & vbNewLine
        ElseIf Not IsDate(txtData.Text) Then
            msgTotal += "Data inválida." & vbNewLine
        ElseIf Not IsDate(CDateMinha(txtData.Text)) Then
            msgTotal += "Data inválida." & vbNewLine
        End If

        ' Must be numeric because the save converts it with CInt.
        If Trim(txtNumAta.Text) = "" OrElse Not IsNumeric(txtNumAta.Text) Then
            msgTotal += "Numero de ata inválido." & vbNewLine
        End If

        'Validar Hora
        If Trim(txtHora.Text) = "" Or txtHora.Text = "  :" Then
            msgTotal += "Hora inválida." & vbNewLine
        End If

        'Validar Combos Presidente e Secretario
        If cmbPresidente.SelectedItem Is Nothing Then
            msgTotal += "Presidente inválido." & vbNewLine
        End If
        If cmbSecretario.SelectedItem Is Nothing Then
            msgTotal += "Secretário inválido." & vbNewLine
        End If

        If DGOrdemTrabalhos.Rows.Count = 0 Then
            msgTotal &= "Não indicou nenhuma Ordem de Trabalhos." & vbNewLine
        End If

        If msgTotal = "" Then Return False

        MyMsg.W(msgTotal, "")
        Return True
    End Function

#End Region

#Region "Checks e Events"

    ''' <summary>
    ''' Unchecking enables only the save button, so a closed record can be reopened and saved
    ''' without unlocking the other inputs. The guard skips changes made before any record is
    ''' loaded.
    ''' </summary>
    Private Sub ckbEncerrada_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ckbEncerrada.CheckedChanged
        If cActa Is Nothing Then Exit Sub
        If ckbEncerrada.Checked = False Then
            BtGravar.Enabled = True
        End If

    End Sub

    Private Sub DGOutrosElemtosActa_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles DGOutrosElemtosActa.CellBeginEdit
    End Sub

    ''' <summary>
    ''' Remembers the clicked row's DTO for the delete check. Delete is re-enabled only while the
    ''' record is open.
    ''' </summary>
    Private Sub DGOutrosElemtosActa_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGOutrosElemtosActa.CellClick
        If DGOutrosElemtosActa.Rows.Count = 0 Or e.RowIndex < 0 Or DGOutrosElemtosActa.CurrentRow Is Nothing Then Exit Sub
        Dim row As DataGridViewRow = Me.DGOutrosElemtosActa.Rows(e.RowIndex)
        cElemento = row.Tag
        If Not cActa.ActaBloqueada Then
            BtApagar.Enabled = True
        End If
    End Sub

    Private Sub DGOrdemTrabalhos_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles DGOrdemTrabalhos.CellBeginEdit
    End Sub

    Private Sub DGOrdemTrabalhos_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DGOrdemTrabalhos.CellClick
        If DGOrdemTrabalhos.Rows.Count = 0 Or e.RowIndex < 0 Or DGOrdemTrabalhos.CurrentRow Is Nothing Then Exit Sub
        Dim row As DataGridViewRow = Me.DGOrdemTrabalhos.Rows(e.RowIndex)
        cTrabalho = row.Tag
        If Not cActa.ActaBloqueada Then
            btApagarTrabalho.Enabled = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The save and the send run only after the user confirms.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        MyMsg.YN("Deseja enviar a convocatória por email a todos os professores da turma?", AddressOf EnviaConvocatoriaPorEmail)
    End Sub

    Private Sub EnviaConvocatoriaPorEmail()
        Me.Cursor = Cursors.WaitCursor

        ' Runs the full save, including validation and the empty-agenda check.
        BtGravar.PerformClick()
        ' A save that went through clears the form and disables "G"; a save that stopped at a
        ' check leaves it enabled, and nothing is sent.
        If BtGravar.Enabled Then Me.Cursor = Cursors.Default : Exit Sub

        ' The service's return picks the message: an empty result shows the success text, anything
        ' else the failure text.
        Dim dicMensagens As New Dictionary(Of Boolean, String)
        dicMensagens(True) = "Email enviado com sucesso."
        dicMensagens(False) = "Não foi possivel enviar o email." & vbNewLine _
                               & "Por favor tente novamente mais tarde."
        Dim ServicoEmail As New EmailService

        ' Uses Me.pkacta, which the save just above set to the stored record's key, together with
        ' the user's SMTP settings from UserHelper.
        Dim ret As String = ServicoEmail.EnviaConvocatoriaAosProfsDaTurmaEFA(Me.pkacta, UserHelper.EmailSMTP, UserHelper.EmailLoginSMTP, UserHelper.EmailPasswSMTP, UserHelper.EmailEnableSSL, UserHelper.EmailPorta)

        Me.Cursor = Cursors.Default

        MyMsg.W(dicMensagens(ret = ""))

    End Sub

    ''' <summary>
    ''' Registers BtGravar as the dirty-warning control and hooks the dirty handler onto this
    ''' control's children. PopulateForm later switches the warnings off and on around its fill.
    ''' </summary>
    Private Sub Convocatoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GroupBox1.ForeColor = Drawing.Color.Black
        GroupBox3.ForeColor = Drawing.Color.Black
        GroupBox1.Update()
        GroupBox3.Update()

        'Gravar
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub


End Class
