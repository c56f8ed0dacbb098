<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuTurmasAvaliacao
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGListagemAreas_Unidades = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNomeArea_Unidade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGHabilitacoesPorTurma = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAluno = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtPercentagem = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgbtDadosInteresseAvaliacaoFinal = New Gizmox.WebGUI.Forms.DataGridViewButtonColumn()
        Me.dgckbCertificada = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtDataCertificacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAvaliacaoDescritiva = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.lblTurma = New Gizmox.WebGUI.Forms.Label()
        Me.cmbTurma = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbArea = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btImport = New Gizmox.WebGUI.Forms.Button()
        Me.BarraImpressoes1 = New EducacaoFormacaoAdultos.BarraImpressoes()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Dim TableLayoutPanel4 As Gizmox.WebGUI.Forms.TableLayoutPanel = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        CType(Me.DGListagemAreas_Unidades, System.ComponentModel.ISupportInitialize).BeginInit()
        Panel2.SuspendLayout()
        CType(Me.DGHabilitacoesPorTurma, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel4
        '
        TableLayoutPanel4.ColumnCount = 5
        TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 271.0!))
        TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 700.0!))
        TableLayoutPanel4.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel4.Controls.Add(Me.DGListagemAreas_Unidades, 1, 2)
        TableLayoutPanel4.Controls.Add(Panel2, 3, 2)
        TableLayoutPanel4.Controls.Add(Me.FlowLayoutPanel1, 1, 1)
        TableLayoutPanel4.Controls.Add(Me.BarraImpressoes1, 0, 4)
        TableLayoutPanel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel4.Name = "TableLayoutPanel1"
        TableLayoutPanel4.RowCount = 6
        TableLayoutPanel4.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel4.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        TableLayoutPanel4.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel4.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 6.0!))
        TableLayoutPanel4.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        TableLayoutPanel4.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 0.0!))
        TableLayoutPanel4.Size = New System.Drawing.Size(986, 350)
        TableLayoutPanel4.TabIndex = 0
        '
        'DGListagemAreas_Unidades
        '
        Me.DGListagemAreas_Unidades.AllowDrag = False
        Me.DGListagemAreas_Unidades.AllowUserToAddRows = False
        Me.DGListagemAreas_Unidades.AllowUserToResizeColumns = False
        Me.DGListagemAreas_Unidades.AllowUserToResizeRows = False
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListagemAreas_Unidades.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle30
        Me.DGListagemAreas_Unidades.BackgroundColor = System.Drawing.Color.White
        Me.DGListagemAreas_Unidades.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGListagemAreas_Unidades.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGListagemAreas_Unidades.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListagemAreas_Unidades.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListagemAreas_Unidades.ColumnHeadersHeight = 26
        Me.DGListagemAreas_Unidades.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNomeArea_Unidade})
        Me.DGListagemAreas_Unidades.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGListagemAreas_Unidades.Location = New System.Drawing.Point(5, 30)
        Me.DGListagemAreas_Unidades.Name = "DGListagemAreas_Unidades"
        Me.DGListagemAreas_Unidades.ReadOnly = True
        Me.DGListagemAreas_Unidades.RowHeadersVisible = False
        Me.DGListagemAreas_Unidades.RowHeadersWidth = 50
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListagemAreas_Unidades.RowsDefaultCellStyle = DataGridViewCellStyle31
        Me.DGListagemAreas_Unidades.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListagemAreas_Unidades.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListagemAreas_Unidades.Size = New System.Drawing.Size(271, 289)
        Me.DGListagemAreas_Unidades.TabIndex = 0
        Me.DGListagemAreas_Unidades.UseInternalPaging = False
        '
        'dgtNomeArea_Unidade
        '
        Me.dgtNomeArea_Unidade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 20, 0)
        Me.dgtNomeArea_Unidade.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNomeArea_Unidade.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNomeArea_Unidade.HeaderText = "Área/Unidade"
        Me.dgtNomeArea_Unidade.Name = "dgtNomeArea_Unidade"
        Me.dgtNomeArea_Unidade.ReadOnly = True
        Me.dgtNomeArea_Unidade.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNomeArea_Unidade.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtNomeArea_Unidade.Width = 274
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle3D
        Panel2.Controls.Add(Me.DGHabilitacoesPorTurma)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel2.Location = New System.Drawing.Point(281, 30)
        Panel2.Name = "Panel1"
        Panel2.Size = New System.Drawing.Size(700, 289)
        Panel2.TabIndex = 0
        '
        'DGHabilitacoesPorTurma
        '
        Me.DGHabilitacoesPorTurma.AllowDrag = False
        Me.DGHabilitacoesPorTurma.AllowUserToAddRows = False
        Me.DGHabilitacoesPorTurma.AllowUserToDeleteRows = False
        Me.DGHabilitacoesPorTurma.AllowUserToResizeColumns = False
        Me.DGHabilitacoesPorTurma.AllowUserToResizeRows = False
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGHabilitacoesPorTurma.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle27
        Me.DGHabilitacoesPorTurma.BackgroundColor = System.Drawing.Color.White
        Me.DGHabilitacoesPorTurma.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGHabilitacoesPorTurma.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGHabilitacoesPorTurma.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGHabilitacoesPorTurma.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.DGHabilitacoesPorTurma.ColumnHeadersHeight = 26
        Me.DGHabilitacoesPorTurma.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtAluno, Me.dgtPercentagem, Me.dgbtDadosInteresseAvaliacaoFinal, Me.dgckbCertificada, Me.dgtDataCertificacao, Me.dgtAvaliacaoDescritiva})
        Me.DGHabilitacoesPorTurma.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGHabilitacoesPorTurma.Location = New System.Drawing.Point(0, 0)
        Me.DGHabilitacoesPorTurma.Name = "DGHabilitacoesPorTurma"
        Me.DGHabilitacoesPorTurma.RowHeadersVisible = False
        Me.DGHabilitacoesPorTurma.RowHeadersWidth = 50
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.White
        Me.DGHabilitacoesPorTurma.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.DGHabilitacoesPorTurma.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGHabilitacoesPorTurma.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGHabilitacoesPorTurma.Size = New System.Drawing.Size(700, 289)
        Me.DGHabilitacoesPorTurma.TabIndex = 0
        Me.DGHabilitacoesPorTurma.UseInternalPaging = False
        '
        'dgtAluno
        '
        Me.dgtAluno.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtAluno.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtAluno.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAluno.HeaderText = "Aluno"
        Me.dgtAluno.Name = "dgtAluno"
        Me.dgtAluno.ReadOnly = True
        Me.dgtAluno.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAluno.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAluno.Width = 271
        '
        'dgtPercentagem
        '
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtPercentagem.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtPercentagem.HeaderText = "%"
        Me.dgtPercentagem.Name = "dgtPercentagem"
        Me.dgtPercentagem.ReadOnly = True
        Me.dgtPercentagem.ToolTipText = "Volume de formação"
        Me.dgtPercentagem.Width = 50
        '
        'dgbtDadosInteresseAvaliacaoFinal
        '
        Me.dgbtDadosInteresseAvaliacaoFinal.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgbtDadosInteresseAvaliacaoFinal.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgbtDadosInteresseAvaliacaoFinal.HeaderText = " "
        Me.dgbtDadosInteresseAvaliacaoFinal.Name = "dgbtDadosInteresseAvaliacaoFinal"
        Me.dgbtDadosInteresseAvaliacaoFinal.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgbtDadosInteresseAvaliacaoFinal.Text = "+"
        Me.dgbtDadosInteresseAvaliacaoFinal.UseColumnTextForButtonValue = True
        Me.dgbtDadosInteresseAvaliacaoFinal.Width = 23
        '
        'dgckbCertificada
        '
        Me.dgckbCertificada.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgckbCertificada.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckbCertificada.HeaderText = "Certif."
        Me.dgckbCertificada.Name = "dgckbCertificada"
        Me.dgckbCertificada.ReadOnly = True
        Me.dgckbCertificada.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckbCertificada.Width = 60
        '
        'dgtDataCertificacao
        '
        Me.dgtDataCertificacao.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataCertificacao.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDataCertificacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataCertificacao.HeaderText = "Data"
        Me.dgtDataCertificacao.Name = "dgtDataCertificacao"
        Me.dgtDataCertificacao.ReadOnly = True
        Me.dgtDataCertificacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataCertificacao.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDataCertificacao.Width = 80
        '
        'dgtAvaliacaoDescritiva
        '
        Me.dgtAvaliacaoDescritiva.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 20, 0)
        Me.dgtAvaliacaoDescritiva.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtAvaliacaoDescritiva.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAvaliacaoDescritiva.HeaderText = "Avaliação Descritiva"
        Me.dgtAvaliacaoDescritiva.Name = "dgtAvaliacaoDescritiva"
        Me.dgtAvaliacaoDescritiva.ReadOnly = True
        Me.dgtAvaliacaoDescritiva.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAvaliacaoDescritiva.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAvaliacaoDescritiva.Width = 300
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle3D
        TableLayoutPanel4.SetColumnSpan(Me.FlowLayoutPanel1, 3)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblTurma)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmbTurma)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmbArea)
        Me.FlowLayoutPanel1.Controls.Add(Me.btImport)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(5, 5)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(976, 25)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'lblTurma
        '
        Me.lblTurma.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurma.ForeColor = System.Drawing.Color.Blue
        Me.lblTurma.Location = New System.Drawing.Point(0, 0)
        Me.lblTurma.Name = "lblTurma"
        Me.lblTurma.Size = New System.Drawing.Size(44, 23)
        Me.lblTurma.TabIndex = 0
        Me.lblTurma.Text = "Turma"
        Me.lblTurma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbTurma
        '
        Me.cmbTurma.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbTurma.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTurma.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTurma.Location = New System.Drawing.Point(49, 0)
        Me.cmbTurma.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.cmbTurma.Name = "cmbTurma"
        Me.cmbTurma.Size = New System.Drawing.Size(87, 21)
        Me.cmbTurma.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(136, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Área"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbArea
        '
        Me.cmbArea.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbArea.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbArea.ForeColor = System.Drawing.Color.DimGray
        Me.cmbArea.Location = New System.Drawing.Point(181, 0)
        Me.cmbArea.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.cmbArea.Name = "cmbArea"
        Me.cmbArea.Size = New System.Drawing.Size(293, 21)
        Me.cmbArea.TabIndex = 0
        '
        'btImport
        '
        Me.btImport.BackColor = System.Drawing.Color.White
        Me.btImport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btImport.Location = New System.Drawing.Point(474, 0)
        Me.btImport.Name = "btImport"
        Me.btImport.Size = New System.Drawing.Size(135, 23)
        Me.btImport.TabIndex = 0
        Me.btImport.Text = "Importar avaliações"
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        TableLayoutPanel4.SetColumnSpan(Me.BarraImpressoes1, 6)
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 325)
        Me.BarraImpressoes1.Name = "BarraImpressoes1"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(986, 25)
        Me.BarraImpressoes1.TabIndex = 0
        '
        'MenuTurmasAvaliacao
        '
        Me.Controls.Add(TableLayoutPanel4)
        Me.Size = New System.Drawing.Size(986, 350)
        CType(Me.DGListagemAreas_Unidades, System.ComponentModel.ISupportInitialize).EndInit()
        Panel2.ResumeLayout(False)
        CType(Me.DGHabilitacoesPorTurma, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGListagemAreas_Unidades As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DGHabilitacoesPorTurma As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtAluno As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgckbCertificada As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtDataCertificacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAvaliacaoDescritiva As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNomeArea_Unidade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgbtDadosInteresseAvaliacaoFinal As Gizmox.WebGUI.Forms.DataGridViewButtonColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblTurma As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbTurma As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbArea As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents BarraImpressoes1 As EducacaoFormacaoAdultos.BarraImpressoes
    Friend WithEvents btImport As Gizmox.WebGUI.Forms.Button
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents dgtPercentagem As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
