<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuFiltros
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Me.pnlLegendaRGPD = New Gizmox.WebGUI.Forms.Panel()
        Me.pnlTiraCursor = New Gizmox.WebGUI.Forms.Panel()
        Me.lblLegendaRGPD = New Gizmox.WebGUI.Forms.Label()
        Me.ckbLegendaVisibilidade = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lblLegenda = New Gizmox.WebGUI.Forms.Label()
        Me.lblInfo = New Gizmox.WebGUI.Forms.Label()
        Me.btExcel = New Gizmox.WebGUI.Forms.Button()
        Me.btnFilter = New Gizmox.WebGUI.Forms.Button()
        Me.btLimpar = New Gizmox.WebGUI.Forms.Button()
        Me.lblUltimaActualizacao = New Gizmox.WebGUI.Forms.Label()
        Me.btnUpdate = New Gizmox.WebGUI.Forms.Button()
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Me.SplitContainer1 = New Gizmox.WebGUI.Forms.SplitContainer()
        Me.dgvFiltros = New Gizmox.WebGUI.Forms.DataGridView()
        Me.colVisivel = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.colPosicao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.colOrdenacao = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.colCampo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.colOperacao = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.colValores = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.cmbSelectFiltros = New Gizmox.WebGUI.Forms.ComboBox()
        Me.dgvDados = New Gizmox.WebGUI.Forms.DataGridView()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.dtpFiltro = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Panel2.SuspendLayout()
        Me.pnlLegendaRGPD.SuspendLayout()
        Panel1.SuspendLayout()
        CType(Me.dgvFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvDados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 20
        '
        'Panel2
        '
        Panel2.Controls.Add(Me.pnlLegendaRGPD)
        Panel2.Controls.Add(Me.lblLegenda)
        Panel2.Controls.Add(Me.lblInfo)
        Panel2.Controls.Add(Me.btExcel)
        Panel2.Controls.Add(Me.btnFilter)
        Panel2.Controls.Add(Me.btLimpar)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Panel2.Location = New System.Drawing.Point(0, 424)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(1000, 35)
        Panel2.TabIndex = 4
        '
        'pnlLegendaRGPD
        '
        Me.pnlLegendaRGPD.Controls.Add(Me.pnlTiraCursor)
        Me.pnlLegendaRGPD.Controls.Add(Me.lblLegendaRGPD)
        Me.pnlLegendaRGPD.Controls.Add(Me.ckbLegendaVisibilidade)
        Me.pnlLegendaRGPD.Location = New System.Drawing.Point(295, 0)
        Me.pnlLegendaRGPD.Name = "pnlLegendaRGPD"
        Me.pnlLegendaRGPD.Size = New System.Drawing.Size(141, 35)
        Me.pnlLegendaRGPD.TabIndex = 4
        '
        'pnlTiraCursor
        '
        Me.pnlTiraCursor.Location = New System.Drawing.Point(9, 5)
        Me.pnlTiraCursor.Name = "pnlTiraCursor"
        Me.pnlTiraCursor.Size = New System.Drawing.Size(117, 27)
        Me.pnlTiraCursor.TabIndex = 2
        '
        'lblLegendaRGPD
        '
        Me.lblLegendaRGPD.CustomTemplate = "TemporarioLegendasLeft"
        Me.lblLegendaRGPD.Location = New System.Drawing.Point(42, 6)
        Me.lblLegendaRGPD.Name = "lblLegendaRGPD"
        Me.lblLegendaRGPD.Size = New System.Drawing.Size(85, 25)
        Me.lblLegendaRGPD.TabIndex = 1
        Me.lblLegendaRGPD.Text = "Dados pessoais"
        '
        'ckbLegendaVisibilidade
        '
        Me.ckbLegendaVisibilidade.BackColor = System.Drawing.Color.Orange
        Me.ckbLegendaVisibilidade.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ckbLegendaVisibilidade.Enabled = False
        Me.ckbLegendaVisibilidade.Location = New System.Drawing.Point(9, 6)
        Me.ckbLegendaVisibilidade.Name = "ckbLegendaVisibilidade"
        Me.ckbLegendaVisibilidade.Size = New System.Drawing.Size(25, 25)
        Me.ckbLegendaVisibilidade.TabIndex = 0
        '
        'lblLegenda
        '
        Me.lblLegenda.CustomTemplate = "TemporarioLegendasLeft"
        Me.lblLegenda.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.lblLegenda.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLegenda.ForeColor = System.Drawing.Color.Blue
        Me.lblLegenda.Location = New System.Drawing.Point(0, 0)
        Me.lblLegenda.Name = "lblLegenda"
        Me.lblLegenda.Size = New System.Drawing.Size(295, 35)
        Me.lblLegenda.TabIndex = 3
        Me.lblLegenda.Text = "..."
        Me.lblLegenda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInfo
        '
        Me.lblInfo.CustomTemplate = "TemporarioLegendas"
        Me.lblInfo.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.lblInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo.Location = New System.Drawing.Point(678, 0)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(322, 35)
        Me.lblInfo.TabIndex = 2
        Me.lblInfo.Text = "..."
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btExcel
        '
        Me.btExcel.BackColor = System.Drawing.Color.White
        Me.btExcel.CustomTemplate = "BtExcel_Style"
        Me.btExcel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExcel.ForeColor = System.Drawing.Color.Blue
        Me.btExcel.Location = New System.Drawing.Point(499, 5)
        Me.btExcel.Name = "btExcel"
        Me.btExcel.Size = New System.Drawing.Size(23, 25)
        Me.btExcel.TabIndex = 1
        Me.btExcel.Text = "Ex"
        '
        'btnFilter
        '
        Me.btnFilter.BackColor = System.Drawing.Color.White
        Me.btnFilter.CustomTemplate = "BtPesquisar"
        Me.btnFilter.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFilter.ForeColor = System.Drawing.Color.Blue
        Me.btnFilter.Location = New System.Drawing.Point(547, 5)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(25, 25)
        Me.btnFilter.TabIndex = 1
        Me.btnFilter.Text = "F"
        Me.ToolTip1.SetToolTip(Me.btnFilter, "Filtrar")
        '
        'btLimpar
        '
        Me.btLimpar.BackColor = System.Drawing.Color.White
        Me.btLimpar.CustomTemplate = "BtLimpar"
        Me.btLimpar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btLimpar.ForeColor = System.Drawing.Color.Blue
        Me.btLimpar.Location = New System.Drawing.Point(522, 5)
        Me.btLimpar.Name = "btLimpar"
        Me.btLimpar.Size = New System.Drawing.Size(25, 25)
        Me.btLimpar.TabIndex = 1
        Me.btLimpar.Text = "L"
        Me.ToolTip1.SetToolTip(Me.btLimpar, "Limpar")
        '
        'Panel1
        '
        Panel1.Controls.Add(Me.lblUltimaActualizacao)
        Panel1.Controls.Add(Me.btnUpdate)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel1.Location = New System.Drawing.Point(0, 0)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(511, 32)
        Panel1.TabIndex = 1
        '
        'lblUltimaActualizacao
        '
        Me.lblUltimaActualizacao.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.lblUltimaActualizacao.CustomTemplate = "TemporarioLegendas"
        Me.lblUltimaActualizacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUltimaActualizacao.ForeColor = System.Drawing.Color.Blue
        Me.lblUltimaActualizacao.Location = New System.Drawing.Point(107, 4)
        Me.lblUltimaActualizacao.Name = "lblUltimaActualizacao"
        Me.lblUltimaActualizacao.Size = New System.Drawing.Size(281, 23)
        Me.lblUltimaActualizacao.TabIndex = 5
        Me.lblUltimaActualizacao.Text = "..."
        Me.lblUltimaActualizacao.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.btnUpdate.BackColor = System.Drawing.Color.White
        Me.btnUpdate.CustomTemplate = "BtSoTexto"
        Me.btnUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.ForeColor = System.Drawing.Color.Blue
        Me.btnUpdate.Location = New System.Drawing.Point(431, 3)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(72, 25)
        Me.btnUpdate.TabIndex = 4
        Me.btnUpdate.Text = "Atualizar"
        Me.ToolTip1.SetToolTip(Me.btnUpdate, "Atualizar dados")
        '
        'SplitContainer1
        '
        Me.SplitContainer1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.SplitContainer1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.SplitContainer1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 31)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.dgvFiltros)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvDados)
        Me.SplitContainer1.Panel2.Controls.Add(Panel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1000, 416)
        Me.SplitContainer1.SplitterDistance = 485
        Me.SplitContainer1.TabIndex = 0
        '
        'dgvFiltros
        '
        Me.dgvFiltros.AllowDrag = False
        Me.dgvFiltros.AllowUserToAddRows = False
        Me.dgvFiltros.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgvFiltros.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvFiltros.BackgroundColor = System.Drawing.Color.White
        Me.dgvFiltros.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.dgvFiltros.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dgvFiltros.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgvFiltros.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvFiltros.ColumnHeadersHeight = 26
        Me.dgvFiltros.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.colVisivel, Me.colPosicao, Me.colOrdenacao, Me.colCampo, Me.colOperacao, Me.colValores})
        Me.dgvFiltros.CustomTemplate = "TemporarioNovoStyle BothScroolBars"
        Me.dgvFiltros.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.dgvFiltros.Location = New System.Drawing.Point(0, 27)
        Me.dgvFiltros.Name = "dgvFiltros"
        Me.dgvFiltros.RowHeadersVisible = False
        Me.dgvFiltros.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.dgvFiltros.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvFiltros.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgvFiltros.Size = New System.Drawing.Size(485, 389)
        Me.dgvFiltros.TabIndex = 0
        Me.dgvFiltros.UseInternalPaging = False
        '
        'colVisivel
        '
        Me.colVisivel.Frozen = True
        Me.colVisivel.HeaderText = "Vis."
        Me.colVisivel.Name = "colVisivel"
        Me.colVisivel.ToolTipText = "Configurar visibilidade do campo"
        Me.colVisivel.Width = 34
        '
        'colPosicao
        '
        Me.colPosicao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.colPosicao.HeaderText = "Pos."
        Me.colPosicao.Name = "colPosicao"
        Me.colPosicao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.colPosicao.ToolTipText = "A ordem em que a coluna aparece nos resultados. Zero para omitir."
        Me.colPosicao.Width = 34
        '
        'colOrdenacao
        '
        Me.colOrdenacao.AutoComplete = False
        Me.colOrdenacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.colOrdenacao.DisplayStyleForCurrentCellOnly = True
        Me.colOrdenacao.HeaderText = "Ordenação"
        Me.colOrdenacao.Name = "colOrdenacao"
        Me.colOrdenacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.colOrdenacao.ToolTipText = "Ordem dos registos nesta coluna. A ordenação de cada coluna é prioritária sobre a" & _
            "s colunas das posições seguintes."
        Me.colOrdenacao.Width = 80
        '
        'colCampo
        '
        Me.colCampo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.colCampo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.colCampo.HeaderText = "Campo"
        Me.colCampo.Name = "colCampo"
        Me.colCampo.ReadOnly = True
        Me.colCampo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.colCampo.Width = 5
        '
        'colOperacao
        '
        Me.colOperacao.AutoComplete = False
        Me.colOperacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.colOperacao.DisplayStyleForCurrentCellOnly = True
        Me.colOperacao.HeaderText = "Operação"
        Me.colOperacao.Name = "colOperacao"
        Me.colOperacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.colOperacao.ToolTipText = "A operação de filtragem a usar nesta coluna."
        '
        'colValores
        '
        Me.colValores.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.colValores.HeaderText = "Valor(es)"
        Me.colValores.Name = "colValores"
        Me.colValores.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.colValores.ToolTipText = "O valor, ou valores (separados por virgula), a usar no filtro desta coluna."
        Me.colValores.Width = 150
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.cmbSelectFiltros)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(485, 27)
        Me.Panel3.TabIndex = 2
        '
        'cmbSelectFiltros
        '
        Me.cmbSelectFiltros.AllowDrag = False
        Me.cmbSelectFiltros.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or (Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right)), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbSelectFiltros.CustomTemplate = "TemporarioComboBox"
        Me.cmbSelectFiltros.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbSelectFiltros.FormattingEnabled = True
        Me.cmbSelectFiltros.Location = New System.Drawing.Point(0, 3)
        Me.cmbSelectFiltros.Name = "cmbSelectFiltros"
        Me.cmbSelectFiltros.Size = New System.Drawing.Size(485, 21)
        Me.cmbSelectFiltros.TabIndex = 0
        '
        'dgvDados
        '
        Me.dgvDados.AllowUserToAddRows = False
        Me.dgvDados.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgvDados.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDados.BackgroundColor = System.Drawing.Color.White
        Me.dgvDados.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.dgvDados.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.dgvDados.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgvDados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDados.ColumnHeadersHeight = 26
        Me.dgvDados.CustomTemplate = "BothScrolls"
        Me.dgvDados.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.dgvDados.ItemsPerPage = 40
        Me.dgvDados.Location = New System.Drawing.Point(0, 32)
        Me.dgvDados.Name = "dgvDados"
        Me.dgvDados.ReadOnly = True
        Me.dgvDados.RowHeadersVisible = False
        Me.dgvDados.RowHeadersWidth = 50
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.DimGray
        Me.dgvDados.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvDados.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgvDados.Size = New System.Drawing.Size(511, 384)
        Me.dgvDados.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.dtpFiltro)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1000, 31)
        Me.Panel4.TabIndex = 5
        '
        'dtpFiltro
        '
        Me.dtpFiltro.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.[Default]
        Me.dtpFiltro.CustomFormat = "dd-MM-yyyy"
        Me.dtpFiltro.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpFiltro.Location = New System.Drawing.Point(164, 5)
        Me.dtpFiltro.Name = "dtpFiltro"
        Me.dtpFiltro.Size = New System.Drawing.Size(89, 21)
        Me.dtpFiltro.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 31)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Turmas com início a partir de:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MenuFiltros
        '
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Panel2)
        Me.Controls.Add(Me.Panel4)
        Me.Size = New System.Drawing.Size(1000, 482)
        Panel2.ResumeLayout(False)
        Me.pnlLegendaRGPD.ResumeLayout(False)
        Panel1.ResumeLayout(False)
        CType(Me.dgvFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgvDados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents SplitContainer1 As Gizmox.WebGUI.Forms.SplitContainer
    Private WithEvents dgvFiltros As Gizmox.WebGUI.Forms.DataGridView
    Private WithEvents dgvDados As Gizmox.WebGUI.Forms.DataGridView
    Private WithEvents colPosicao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents colOrdenacao As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Private WithEvents colCampo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents colOperacao As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Private WithEvents colValores As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents btnFilter As Gizmox.WebGUI.Forms.Button
    Private WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Private WithEvents btExcel As Gizmox.WebGUI.Forms.Button
    Private WithEvents btLimpar As Gizmox.WebGUI.Forms.Button
    Private WithEvents lblInfo As Gizmox.WebGUI.Forms.Label
    Private WithEvents lblLegenda As Gizmox.WebGUI.Forms.Label
    Private WithEvents btnUpdate As Gizmox.WebGUI.Forms.Button
    Private WithEvents lblUltimaActualizacao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents colVisivel As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbSelectFiltros As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents pnlLegendaRGPD As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ckbLegendaVisibilidade As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lblLegendaRGPD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents pnlTiraCursor As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dtpFiltro As Gizmox.WebGUI.Forms.DateTimePicker
End Class
