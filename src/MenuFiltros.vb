' Loads a student identification and enrolment dataset into a Cube and lets the user set, for each
' column in a filter grid, its visibility, position, ordering, operator and value, then shows or
' exports the filtered result. PopulateForm runs once: it sets the cube's fixed columns, builds
' the personal-data field lists and the visibility combo, and passes SetData and
' KeepPopulationForm to an ASyncTask. KeepPopulationForm needs the loaded cube columns to build
' the filter rows. Each time filtered data is read, rows carrying the id columns are logged
' against the visible personal-data fields before those ids are stripped. The field lists must
' exist before FillFilters, which tags each row as personal data or not.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Auxilio
Imports InovarMais.Core
Imports InovarMais.Core.Analise
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Shared.DownloadContentType
Imports InovarMais.Core.Web
Imports InovarServices
Imports InovarServices.RGPD_Helper
Imports MembershipRolesProfiles
Imports MembershipRolesProfiles.RGPD
Imports InovarMais.Core.Web.Extensions.UI
Imports InovarDal.SubSonicHelper.DataBaseName
Imports InovarServices.EducacaoFormacaoAdultos

Public Class MenuFiltros
    Inherits UserControlBase

    ''' <summary>
    ''' Holds the loaded data and the column filters; every filtered result comes from it.
    ''' </summary>
    Private _Cubo As New Cube
    ''' <summary>
    ''' Writable copy of the query result; while it is non-null, PopulateForm returns at once.
    ''' </summary>
    Private _baseData As DataTable
    Private _alunosAfectados As List(Of IdsAlunoMatricula) = New List(Of IdsAlunoMatricula)()
    ''' <summary>
    ''' Maps each entity type to the column captions that hold its personal data. Matching elsewhere
    ''' uses exact string comparison, so these captions must equal the dataset's column names.
    ''' </summary>
    Private _camposRGPD As Dictionary(Of TipoEntidadeRGPD, List(Of String)) = New Dictionary(Of TipoEntidadeRGPD, List(Of String))()
    ''' <summary>
    ''' Id columns needed to build the access log. They are fixed in the cube, get no row in the
    ''' filter grid, and are removed from the output after logging.
    ''' </summary>
    Private _camposFixos As List(Of String) = {"IdAluno", "IdMatricula", "IdEE", "IdAplicacao"}.ToList()
    ''' <summary>
    ''' Kept fixed so SaveRGPDLog can tell whether the guardian is the student. It is dropped from
    ''' the output only when its visibility box is unchecked.
    ''' </summary>
    Private Const _campoParentesco As String = "Parentesco do E. Edu."
    ''' <summary>
    ''' Second guard for PopulateForm, set before the asynchronous load, so a repeat call during
    ''' loading also returns.
    ''' </summary>
    Dim populated As Boolean = False
    Private _nomeUtilizador As String
    Private _info As Info

    Private Class ASyncTaskObj
        Public Property UserName As String
        Public Property IP As String
        Public Property MostraApelido As Boolean
    End Class

    Private Structure Info
        ''' <summary>
        ''' NumRegistos is held per instance of MenuFiltros; UltimaActualizacao is Shared.
        ''' </summary>
        Public Property NumRegistos As Integer
        Public Shared Property UltimaActualizacao As DateTime
    End Structure


    ''' <summary>
    ''' Integer values are the combo keys; the combo also carries -1 as a placeholder entry.
    ''' </summary>
    Private Enum TipoVisibilidadeFiltros
        Todos = 1
        TodosNaoRGPD = 2
        TodosRGPD = 3
        Nenhum = 0
    End Enum

    ''' <summary>
    ''' Rebuilds the dictionary from scratch, so calling it again replaces the lists rather than
    ''' merging them.
    ''' </summary>
    Private Sub SetCamposRGPD()

        Dim camposRGPDAluno As List(Of String) = {"Nome", "Apelido", "Sexo", "Email", "Telefone", "Telemovel", "Data Nascimento", "Doc. Ident.", "NIF", "Iban", "Residência", "Observações Identificação", "Nº Seg. Social", "Nº Serv. Saúde", "NIB"}.ToList()
        Dim camposRGPDMatricula As List(Of String) = {"Usa Transporte Escolar", "Zona", "Observações Matricula", "NEE", "Reduz Turma", "PIEF", "CEI", "Curr. Alternativo", "Saída Livre", "Saída Almoço", "Saída Último Tempo", "Transporte"}.ToList()
        Dim camposRGPDEnc As List(Of String) = {"Enc. Educação", "NIF do E.Edu.", "Telefone do E. Edu.", "Telemovel do E. Edu.", "Email do E.Edu.", "Morada do E. Edu.", "Data Nascimento do E. Edu.", "Doc. Ident. do E. Edu."}.ToList()
        Dim camposRGPDPai As List(Of String) = {"Nome do Pai", "Telemovel do Pai", "Email do Pai", "NIF do Pai", "Data Nascimento do Pai", "Doc. Ident. do Pai"}.ToList()
        Dim camposRGPDMae As List(Of String) = {"Nome da Mãe", "Telemovel da Mãe", "Email da Mãe", "NIF da Mãe", "Data Nascimento da Mãe", "Doc. Ident. da Mãe"}.ToList()

        _camposRGPD = New Dictionary(Of TipoEntidadeRGPD, List(Of String))()
        _camposRGPD(TipoEntidadeRGPD.Aluno) = camposRGPDAluno
        _camposRGPD(TipoEntidadeRGPD.Matricula) = camposRGPDMatricula
        _camposRGPD(TipoEntidadeRGPD.Pai) = camposRGPDPai
        _camposRGPD(TipoEntidadeRGPD.Mae) = camposRGPDMae
        _camposRGPD(TipoEntidadeRGPD.EncEdu) = camposRGPDEnc

    End Sub

    Private Function IsCampoRGPD(campo As String) As Boolean

        Return _camposRGPD.Values.SelectMany(Function(x) x).ContainsToLower(campo)

    End Function

    ''' <summary>
    ''' Returns with no log if any id column is absent, if no personal-data field is visible, or if
    ''' no row has a usable application id.
    ''' </summary>
    Private Sub SaveRGPDLog(dt As DataTable)
        If dt.ColumnNames.ContainsAll(_camposFixos.ToArray()) = False Then Return

        Dim camposSelecionados As List(Of String) = GetCamposRGPDSelecionados()
        If camposSelecionados.Any() = False Then Return

        Dim alunos As New List(Of IdsAlunoMatricula)
        For Each lin As DataRow In dt.Rows
            ' A missing IdAplicacao falls back to -1, and such rows are left out of the log.
            Dim IdApp = lin.Try("IdAplicacao", -1)
            If IdApp <> -1 Then

                ' The guardian flag is true only when the relationship text, lowercased, equals
                ' "próprio".
                Dim Aluno As New IdsAlunoMatricula(lin.Try("IdAluno", 0), lin.Try("IdMatricula", 0), lin.Try("IdEE", 0), lin.Try(Of String)(_campoParentesco, "").ToLower = "próprio", CType(IdApp, AppItem))

                alunos.Add(Aluno)

            End If
        Next

        If alunos.Any() = False Then Return

        ' Read once, so every log entry in this batch carries the same caller IP.
        Dim ip As String = Me.GetCallerIP()

        ' Each flag tells GetEntidadesAlunos which kinds of entity to resolve, so only entities
        ' whose personal fields were shown are fetched.
        Dim entidadesAluno As Boolean = EntidadeTemCamposRGPD(TipoEntidadeRGPD.Aluno, camposSelecionados)
        Dim entidadesMatricula As Boolean = EntidadeTemCamposRGPD(TipoEntidadeRGPD.Matricula, camposSelecionados)
        Dim entidadesEncEdu As Boolean = EntidadeTemCamposRGPD(TipoEntidadeRGPD.EncEdu, camposSelecionados)
        Dim entidadesPai As Boolean = EntidadeTemCamposRGPD(TipoEntidadeRGPD.Pai, camposSelecionados)
        Dim entidadesMae As Boolean = EntidadeTemCamposRGPD(TipoEntidadeRGPD.Mae, camposSelecionados)

        Dim entidades As Dictionary(Of TipoEntidadeRGPD, List(Of RGPD_LOG_Entidade)) = InovarServices.RGPD_Helper.GetEntidadesAlunos(alunos, entidadesAluno, entidadesMatricula, entidadesPai, entidadesMae, entidadesEncEdu, True)
        Dim lstLog As List(Of RGPD_Log) = BuildLogsByTipoEntidade(entidades, camposSelecionados, ip)
        ' Nothing is saved when every entity type lacked overlapping fields.
        If lstLog.Any() Then
            InovarServices.RGPD_Helper.SaveRGPDLogsAsParallel(lstLog)
        End If

    End Sub
    ''' <summary>
    ''' Builds one log per entity type, limited to that type's visible personal fields; types with
    ''' no overlap are skipped. Example: selected {"Nome","Email do Pai"} gives an Aluno log with
    ''' ["Nome"] and a Pai log with ["Email do Pai"], and no Mae log.
    ''' </summary>
    Private Function BuildLogsByTipoEntidade(entidades As Dictionary(Of TipoEntidadeRGPD, List(Of RGPD_LOG_Entidade)), allCampos As List(Of String), ip As String) As List(Of RGPD_Log)

        Dim lstLogs As List(Of RGPD_Log) = New List(Of RGPD_Log)()

        ' Origin label recorded in every log built here.
        Dim pKOrigem As String = "Área Gestão-Filtros"

        Dim campos As List(Of String)

        Dim entidadesLst As List(Of RGPD_LOG_Entidade)

        For Each kvp In entidades

            Dim tipoEntidade = kvp.Key
            entidadesLst = kvp.Value
            campos = FiltrarCamposRGPD(tipoEntidade, allCampos)
            If campos.Any() = False Then Continue For
            lstLogs.Add(RGPD_Helper.BuildLog(UserHelper.NomeUtilizador, UserHelper.NomeTipoUtilizadorPrograma, UserHelper.IDUtilizadorPrograma, UserHelper.UtilizadorProgramaPKProfessor, ip, pKOrigem, entidadesLst, campos))

        Next

        Return lstLogs

    End Function

    ''' <summary>
    ''' True when at least one of the type's fields appears in campos; an unknown type gives False.
    ''' </summary>
    Private Function EntidadeTemCamposRGPD(tipoEnt As TipoEntidadeRGPD, campos As List(Of String)) As Boolean
        If _camposRGPD.ContainsKey(tipoEnt) = False Then Return False
        Return _camposRGPD(tipoEnt).Any(Function(x) campos.Contains(x))
    End Function

    ''' <summary>
    ''' Keeps the dictionary's order and drops duplicates; an unknown type yields an empty list.
    ''' </summary>
    Private Function FiltrarCamposRGPD(tipoEnt As TipoEntidadeRGPD, campos As List(Of String)) As List(Of String)
        If _camposRGPD.ContainsKey(tipoEnt) = False Then Return New List(Of String)
        Return _camposRGPD(tipoEnt).Intersect(campos).ToList
    End Function


    ''' <summary>
    ''' Reads the filter grid rather than the data table: a field counts when its visibility box is
    ''' checked and its row Tag, set by FillFilters, marks it as personal data.
    ''' </summary>
    Private Function GetCamposRGPDSelecionados() As List(Of String)

        If _camposRGPD Is Nothing OrElse Not _camposRGPD.Any Then Return New List(Of String)

        Dim allCampos As List(Of String) = _camposRGPD.Values.SelectMany(Function(x) x).ToList()

        Return dgvFiltros.Rows.Cast(Of DataGridViewRow).
            Where(Function(r) CBool(r.Cells(colVisivel.Index).Value) AndAlso CBool(r.Tag)).
                Select(Function(r) CStr(r.Cells(colCampo.Index).Value)).ToList()

    End Function


    ''' <summary>
    ''' Runs at most once per instance; later reloads go through btnUpdate_Click.
    ''' </summary>
    Public Sub PopulateForm()

        If _baseData IsNot Nothing Then Return
        If populated Then Return

        populated = True

        _Cubo.UsaVisibilidadeColunas = True
        ' The fixed set is the four id columns plus the relationship column, five names in all.
        _Cubo.FixedColumns = _camposFixos.Union(New String() {_campoParentesco}).ToList()

        ' This date is formatted into the SQL by SetData, so it must be set before the load
        ' starts.
        dtpFiltro.Value = EFAService.GetDataBaseParaFilros()

        SetCamposRGPD()
        SetComboVisibilidadeFiltros()

        Dim t As New ASyncTask(300, "", Nothing)
        t.Run(AddressOf SetData, AddressOf KeepPopulationForm)

    End Sub

    ''' <summary>
    ''' Binds both combo columns to Id/Text items, then rebuilds the filter rows and reapplies them.
    ''' Because it follows every load, any filter settings the user made are reset. The ordering
    ''' list is requested with colOperacao's member names, which are the same "Id"/"Text".
    ''' </summary>
    Private Sub KeepPopulationForm()
        colOperacao.ValueMember = "Id"
        colOperacao.DisplayMember = "Text"
        colOperacao.DataSource = _Cubo.GetOperacoes(colOperacao.ValueMember, colOperacao.DisplayMember)

        colOrdenacao.ValueMember = "Id"
        colOrdenacao.DisplayMember = "Text"
        colOrdenacao.DataSource = _Cubo.GetOrdenacoes(colOperacao.ValueMember, colOperacao.DisplayMember)

        dgvDados.AutoGenerateColumns = True
        FillFilters()
        Filter()
    End Sub

    ''' <summary>
    ''' Logging must happen before the id columns are removed, because SaveRGPDLog reads them from
    ''' this table.
    ''' </summary>
    Private Function GetFilteredData() As DataTable

        Dim dadosFiltrados As DataTable = _Cubo.GetFilteredData()
        SaveRGPDLog(dadosFiltrados)

        For Each ColuntaFixa As String In _camposFixos

            If dadosFiltrados.Columns.Contains(ColuntaFixa) Then _
                dadosFiltrados.Columns.Remove(ColuntaFixa)

        Next


        'limpar parentesco se coluna não visivel
        For Each r As Gizmox.WebGUI.Forms.DataGridViewRow In dgvFiltros.Rows
            ' The relationship column is always fixed in the cube, so here it is removed
            ' explicitly when its row is unchecked.
            If CStr(r.Cells(colCampo.Index).Value) = _campoParentesco AndAlso Not CBool(r.Cells(colVisivel.Index).Value) Then
                dadosFiltrados.Columns.Remove(_campoParentesco)
            End If
        Next

        Return dadosFiltrados

    End Function

    ''' <summary>
    ''' Fills the embedded SQL template with two database names and the chosen date, runs it against
    ''' the Sys database, and hands the cube a copy whose columns are made writable.
    ''' </summary>
    Private Sub SetData()

        Dim sqlTemplate = EmbededResourceLoader.LoadEmbeddedText("IdentificacaoMatriculaTurma.txt")
        Dim ds As DataTable


        Dim query = sqlTemplate.FormatWith(SubsonicProviderHelpers.Efa, SubsonicProviderHelpers.Ident, dtpFiltro.Value.ToSqlDate)
        ds = SQL.Q(BdItem.Sys, query)


        _baseData = ds.Copy()

        For Each dc As DataColumn In _baseData.Columns
            dc.ReadOnly = False
        Next

        _Cubo.LoadData(_baseData)

    End Sub

    ''' <summary>
    ''' Used by the update button to reload with the date currently in dtpFiltro.
    ''' </summary>
    Private Sub SetUpdatedData()

        SetData()

    End Sub


    ''' <summary>
    ''' Reloads the data and then resets the filter grid through KeepPopulationForm.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click

        _nomeUtilizador = UserHelper.NomeTipoUtilizadorPrograma

        Dim t As New ASyncTask(300, "", Nothing)

        t.Run(Sub() SetUpdatedData(), AddressOf KeepPopulationForm)

    End Sub

    ''' <summary>
    ''' Adds one row per cube column except the id columns; the relationship column gets a row, so
    ''' its visibility can be toggled. Personal-data rows start unchecked, coloured like the legend
    ''' and given its tooltip. They are read-only when TipoUtilizadorProgramaInovar is true.
    ''' </summary>
    Private Sub FillFilters()

        dgvFiltros.Clear()

        Dim rgpdColunas = _camposRGPD.Values.SelectMany(Function(x) x).ToList()

        For Each c In _Cubo.Colunas.Where(Function(x) _camposFixos.Contains(x) = False)

            Dim idx = dgvFiltros.Rows.Add()

            Dim isRGPDColumn As Boolean = rgpdColunas.Contains(c)

            ' The Tag is the only record of a row's personal-data status;
            ' GetCamposRGPDSelecionados and the visibility combo read it back.
            dgvFiltros.Rows(idx).Tag = isRGPDColumn

            dgvFiltros.AddValue(idx, colVisivel.Index, Not isRGPDColumn)
            If isRGPDColumn Then
                dgvFiltros.Rows(idx).Cells(colVisivel.Index).Style.BackColor = ckbLegendaVisibilidade.BackColor
                dgvFiltros.Rows(idx).Cells(colVisivel.Index).ToolTipText = lblLegendaRGPD.Text
                If UserHelper.TipoUtilizadorProgramaInovar Then dgvFiltros.Rows(idx).Cells(colVisivel.Index).ReadOnly = True
            End If
            ' New rows start with position 0, ordering 0, operator 0 and an empty value.
            dgvFiltros.AddValue(idx, colPosicao.Index, 0)
            dgvFiltros.AddValue(idx, colOrdenacao.Index, 0)
            dgvFiltros.AddValue(idx, colCampo.Index, c)
            dgvFiltros.AddValue(idx, colOperacao.Index, 0)
            dgvFiltros.AddValue(idx, colValores.Index, "")

        Next

    End Sub

    ''' <summary>
    ''' Items are keyed by enum value, with -1 as "&lt;Selecionar&gt;". The handler is detached
    ''' while index 0 is selected, so the initial selection does not run it.
    ''' </summary>
    Private Sub SetComboVisibilidadeFiltros()
        Dim fonte As New Dictionary(Of Integer, String)

        fonte.Add(-1, "<Selecionar>")
        fonte.Add(TipoVisibilidadeFiltros.Nenhum, "Nenhum")
        fonte.Add(TipoVisibilidadeFiltros.TodosNaoRGPD, "Todos os campos de dados não pessoais")
        fonte.Add(TipoVisibilidadeFiltros.TodosRGPD, "Apenas campos de dados pessoais")
        fonte.Add(TipoVisibilidadeFiltros.Todos, "Todos")

        Gui.FillCombo(cmbSelectFiltros, fonte.ToList, "Value", "Key")

        RemoveHandler cmbSelectFiltros.SelectedValueChanged, AddressOf cmbSelectFiltros_SelectedValueChanged
        cmbSelectFiltros.SelectedIndex = 0
        AddHandler cmbSelectFiltros.SelectedValueChanged, AddressOf cmbSelectFiltros_SelectedValueChanged
    End Sub

    Private Sub cmbSelectFiltros_SelectedValueChanged(sender As Object, e As EventArgs)
        If cmbSelectFiltros.SkipSelectedValueChanged(Of Integer)(False) Then Return

        Dim visibilidade As TipoVisibilidadeFiltros = CType(cmbSelectFiltros.SelectedValue, TipoVisibilidadeFiltros)

        ' Index 0 is the placeholder, so resetting it at the end re-enters this handler and stops
        ' here.
        If cmbSelectFiltros.SelectedIndex = 0 Then Return
        If visibilidade = -1 Then Return

        dgvFiltros.Visible = False

        For Each row As DataGridViewRow In dgvFiltros.Rows

            Dim isRgpd As Boolean = CBool(row.Tag)

            row.Cells(colVisivel.Index).Value = (visibilidade = TipoVisibilidadeFiltros.Todos OrElse
                                       (visibilidade = TipoVisibilidadeFiltros.TodosNaoRGPD AndAlso Not isRgpd) OrElse
                                       (visibilidade = TipoVisibilidadeFiltros.TodosRGPD AndAlso isRgpd))
        Next

        dgvFiltros.Visible = True
        cmbSelectFiltros.SelectedIndex = 0

    End Sub

    Private Sub btnFilter_Click(sender As Object, e As EventArgs) Handles btnFilter.Click
        Filter()
    End Sub

    ''' <summary>
    ''' Clears the cube's filters and re-registers every grid row, so the cube always mirrors the
    ''' whole grid.
    ''' </summary>
    Private Sub Filter()
        _Cubo.ClearFilters()
        Dim columnName As String
        Dim filterOperator As FilterOperator
        Dim orderDirection As OrderDirection
        Dim columnIndex As Integer
        For Each row As DataGridViewRow In dgvFiltros.Rows
            columnIndex = CInt(row.Cells(colPosicao.Name).Value)
            columnName = CStr(row.Cells(colCampo.Name).Value)
            Dim filterValue As String = CStr(row.Cells(colValores.Name).Value)
            filterOperator = CType(row.Cells(colOperacao.Name).Value, FilterOperator)
            orderDirection = CType(row.Cells(colOrdenacao.Name).Value, OrderDirection)
            Dim visibility = CBool(row.Cells(colVisivel.Name).Value)

            ' A value typed with operator N_Igual is promoted to Igual and written back to the
            ' grid. Example: value "5" with N_Igual becomes Igual "5".
            If filterValue <> "" AndAlso
                filterOperator = FilterOperator.N_Igual Then

                filterOperator = FilterOperator.Igual
                row.Cells(colOperacao.Name).Value = CInt(filterOperator)

            End If

            _Cubo.SetColumnFilter(columnName, filterOperator, filterValue, columnIndex, orderDirection, visibility)

        Next

        dgvDados.DataSource = Nothing
        dgvDados.DataSource = GetFilteredData()

        ' The count comes from the bound grid's rows after the fixed columns were removed.
        SetInfoResultCount(dgvDados.Rows.Count)
    End Sub

    ''' <summary>
    ''' Rebuilds the filter rows with their default settings and reapplies them, so the full dataset
    ''' is shown again.
    ''' </summary>
    Private Sub btLimpar_Click(sender As Object, e As EventArgs) Handles btLimpar.Click
        _Cubo.ClearFilters()
        FillFilters()
        Filter()
    End Sub

    ''' <summary>
    ''' Exports what the cube currently holds, which are the last applied filters, not unapplied
    ''' grid edits. It goes through GetFilteredData, so each export is logged too.
    ''' </summary>
    Private Sub btExcel_Click(sender As Object, e As EventArgs) Handles btExcel.Click

        Dim dadosFiltrados As DataTable = GetFilteredData()
        SendFile(dadosFiltrados.ExportToNewByteArrayExcel(), "DadosFiltrados.xls", Excel)

    End Sub

    ''' <summary>
    ''' Choosing N_Igual clears the row's value, the counterpart of the promotion in Filter.
    ''' </summary>
    Private Sub dgvFiltros_CellValueChanged(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles dgvFiltros.CellValueChanged
        If e.ColumnIndex = -1 Then Return
        If e.RowIndex = -1 Then Return

        Dim column = dgvFiltros.Columns(e.ColumnIndex)
        If column Is colOperacao Then
            Dim row = dgvFiltros.Rows(e.RowIndex)
            Dim cell = row.Cells(e.ColumnIndex)
            Dim filterOperator As FilterOperator = CType(cell.Value, FilterOperator)
            If filterOperator = FilterOperator.N_Igual Then
                row.Cells(colValores.Name).Value = ""
            End If

        End If
    End Sub

    ''' <summary>
    ''' Releases the loaded table and unbinds both grids when the control is disposed.
    ''' </summary>
    Private Sub MenuFiltros_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        If _baseData IsNot Nothing Then
            _baseData.Dispose()
            _baseData = Nothing
        End If
        _Cubo = Nothing
        dgvFiltros.DataSource = Nothing
        dgvDados.DataSource = Nothing
    End Sub

    Private Sub MenuFiltros_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Shows the user the filter formats expected for date and boolean columns.
        lblLegenda.Text = "(Filtro para campos Data : #aaaa-mm-dd#)" & vbCrLf & "(Filtro para campos Booleanos : Sim ou Não)"

    End Sub


    ''' <summary>
    ''' Stores the row count and refreshes the info label.
    ''' </summary>
    Private Sub SetInfoResultCount(count As Integer)
        _info.NumRegistos = count
        FillInfo()
    End Sub


    Private Sub FillInfo()
        Me.lblInfo.Text = "Registos: {0}".FormatWith(_info.NumRegistos)
    End Sub

End Class
