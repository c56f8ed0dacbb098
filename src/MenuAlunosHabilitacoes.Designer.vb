Imports Gizmox.WebGUI
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports InovarMais.Core.Extensions
Imports ES = EducacaoFormacaoAdultos

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuAlunosHabilitacoes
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
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGHabilitacoesPorAluno = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtArea_Unidade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckbCertificada = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtDataCertificacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAvaliacaoDescritiva = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.btApagaData = New Gizmox.WebGUI.Forms.Button()
        Me.btGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.DGTotalHorasCertificadas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtArea_TotalHorascertificadas = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalHorasCertificadas = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.mskDataConclusaoCurso = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbCurriculo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbAreas = New Gizmox.WebGUI.Forms.ComboBox()
        Me.BarraImpressoes1 = New BarraImpressoes()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Panel1.SuspendLayout()
        CType(Me.DGHabilitacoesPorAluno, System.ComponentModel.ISupportInitialize).BeginInit()
        Panel2.SuspendLayout()
        CType(Me.DGTotalHorasCertificadas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.ColumnCount = 5
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 800.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 171.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Controls.Add(Panel1, 1, 2)
        TableLayoutPanel1.Controls.Add(Panel2, 3, 1)
        TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 1, 1)
        TableLayoutPanel1.Controls.Add(Me.BarraImpressoes1, 0, 4)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 5
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 26.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 6.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(986, 365)
        TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Panel1.Controls.Add(Me.DGHabilitacoesPorAluno)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel1.Location = New System.Drawing.Point(8, 34)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(794, 297)
        Panel1.TabIndex = 0
        '
        'DGHabilitacoesPorAluno
        '
        Me.DGHabilitacoesPorAluno.AllowDrag = False
        Me.DGHabilitacoesPorAluno.AllowUserToAddRows = False
        Me.DGHabilitacoesPorAluno.AllowUserToDeleteRows = False
        Me.DGHabilitacoesPorAluno.AllowUserToResizeColumns = False
        Me.DGHabilitacoesPorAluno.AllowUserToResizeRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGHabilitacoesPorAluno.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.DGHabilitacoesPorAluno.BackgroundColor = System.Drawing.Color.White
        Me.DGHabilitacoesPorAluno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGHabilitacoesPorAluno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGHabilitacoesPorAluno.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGHabilitacoesPorAluno.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.DGHabilitacoesPorAluno.ColumnHeadersHeight = 26
        Me.DGHabilitacoesPorAluno.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtArea_Unidade, Me.dgckbCertificada, Me.dgtDataCertificacao, Me.dgtAvaliacaoDescritiva})
        Me.DGHabilitacoesPorAluno.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGHabilitacoesPorAluno.Location = New System.Drawing.Point(0, 0)
        Me.DGHabilitacoesPorAluno.Name = "DGHabilitacoesPorAluno"
        Me.DGHabilitacoesPorAluno.ReadOnly = True
        Me.DGHabilitacoesPorAluno.RowHeadersVisible = False
        Me.DGHabilitacoesPorAluno.RowHeadersWidth = 50
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGHabilitacoesPorAluno.RowsDefaultCellStyle = DataGridViewCellStyle22
        Me.DGHabilitacoesPorAluno.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGHabilitacoesPorAluno.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGHabilitacoesPorAluno.Size = New System.Drawing.Size(794, 297)
        Me.DGHabilitacoesPorAluno.TabIndex = 0
        Me.DGHabilitacoesPorAluno.UseInternalPaging = False
        '
        'dgtArea_Unidade
        '
        Me.dgtArea_Unidade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle24.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtArea_Unidade.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtArea_Unidade.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtArea_Unidade.HeaderText = "Área/Unidade"
        Me.dgtArea_Unidade.Name = "dgtArea_Unidade"
        Me.dgtArea_Unidade.ReadOnly = True
        Me.dgtArea_Unidade.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtArea_Unidade.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtArea_Unidade.Width = 246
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
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataCertificacao.DefaultCellStyle = DataGridViewCellStyle25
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
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle26.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 20, 0)
        Me.dgtAvaliacaoDescritiva.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgtAvaliacaoDescritiva.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAvaliacaoDescritiva.HeaderText = "Avaliação Descritiva"
        Me.dgtAvaliacaoDescritiva.Name = "dgtAvaliacaoDescritiva"
        Me.dgtAvaliacaoDescritiva.ReadOnly = True
        Me.dgtAvaliacaoDescritiva.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAvaliacaoDescritiva.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtAvaliacaoDescritiva.Width = 425
        '
        'Panel2
        '
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Panel2.Controls.Add(Me.btApagaData)
        Panel2.Controls.Add(Me.btGuardar)
        Panel2.Controls.Add(Me.DGTotalHorasCertificadas)
        Panel2.Controls.Add(Label2)
        Panel2.Controls.Add(Me.mskDataConclusaoCurso)
        Panel2.Controls.Add(Label1)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(813, 8)
        Panel2.Name = "Panel2"
        TableLayoutPanel1.SetRowSpan(Panel2, 2)
        Panel2.Size = New System.Drawing.Size(165, 323)
        Panel2.TabIndex = 0
        '
        'btApagaData
        '
        Me.btApagaData.BackColor = System.Drawing.Color.White
        Me.btApagaData.CustomTemplate = "BtApagar_Style"
        Me.btApagaData.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagaData.ForeColor = System.Drawing.Color.Blue
        Me.btApagaData.Location = New System.Drawing.Point(137, 44)
        Me.btApagaData.Name = "btApagaData"
        Me.btApagaData.Size = New System.Drawing.Size(23, 25)
        Me.btApagaData.TabIndex = 0
        Me.btApagaData.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagaData, "Apagar Data")
        '
        'btGuardar
        '
        Me.btGuardar.BackColor = System.Drawing.Color.White
        Me.btGuardar.CustomTemplate = "BtGravar_Style"
        Me.btGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGuardar.ForeColor = System.Drawing.Color.Blue
        Me.btGuardar.Location = New System.Drawing.Point(114, 44)
        Me.btGuardar.Name = "btGuardar"
        Me.btGuardar.Size = New System.Drawing.Size(23, 25)
        Me.btGuardar.TabIndex = 0
        Me.btGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGuardar, "Gravar")
        '
        'DGTotalHorasCertificadas
        '
        Me.DGTotalHorasCertificadas.AllowDrag = False
        Me.DGTotalHorasCertificadas.AllowUserToAddRows = False
        Me.DGTotalHorasCertificadas.AllowUserToDeleteRows = False
        Me.DGTotalHorasCertificadas.AllowUserToResizeColumns = False
        Me.DGTotalHorasCertificadas.AllowUserToResizeRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTotalHorasCertificadas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.DGTotalHorasCertificadas.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGTotalHorasCertificadas.BackgroundColor = System.Drawing.Color.White
        Me.DGTotalHorasCertificadas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGTotalHorasCertificadas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGTotalHorasCertificadas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle27.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTotalHorasCertificadas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.DGTotalHorasCertificadas.ColumnHeadersHeight = 26
        Me.DGTotalHorasCertificadas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtArea_TotalHorascertificadas, Me.dgtTotalHorasCertificadas})
        Me.DGTotalHorasCertificadas.Location = New System.Drawing.Point(0, 117)
        Me.DGTotalHorasCertificadas.Name = "DGTotalHorasCertificadas"
        Me.DGTotalHorasCertificadas.ReadOnly = True
        Me.DGTotalHorasCertificadas.RowHeadersVisible = False
        Me.DGTotalHorasCertificadas.RowHeadersWidth = 50
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGTotalHorasCertificadas.RowsDefaultCellStyle = DataGridViewCellStyle28
        Me.DGTotalHorasCertificadas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTotalHorasCertificadas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGTotalHorasCertificadas.Size = New System.Drawing.Size(165, 206)
        Me.DGTotalHorasCertificadas.TabIndex = 0
        Me.DGTotalHorasCertificadas.UseInternalPaging = False
        '
        'dgtArea_TotalHorascertificadas
        '
        Me.dgtArea_TotalHorascertificadas.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle32.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle32.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtArea_TotalHorascertificadas.DefaultCellStyle = DataGridViewCellStyle32
        Me.dgtArea_TotalHorascertificadas.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtArea_TotalHorascertificadas.HeaderText = "Área"
        Me.dgtArea_TotalHorascertificadas.Name = "dgtArea_TotalHorascertificadas"
        Me.dgtArea_TotalHorascertificadas.ReadOnly = True
        Me.dgtArea_TotalHorascertificadas.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtArea_TotalHorascertificadas.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtArea_TotalHorascertificadas.Width = 115
        '
        'dgtTotalHorasCertificadas
        '
        Me.dgtTotalHorasCertificadas.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle30.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle30.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotalHorasCertificadas.DefaultCellStyle = DataGridViewCellStyle30
        Me.dgtTotalHorasCertificadas.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTotalHorasCertificadas.HeaderText = "Horas"
        Me.dgtTotalHorasCertificadas.Name = "dgtTotalHorasCertificadas"
        Me.dgtTotalHorasCertificadas.ReadOnly = True
        Me.dgtTotalHorasCertificadas.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTotalHorasCertificadas.Width = 50
        '
        'Label2
        '
        Label2.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top
        Label2.BackColor = System.Drawing.Color.DarkGray
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.White
        Label2.Location = New System.Drawing.Point(0, 91)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(165, 26)
        Label2.TabIndex = 0
        Label2.Text = "Total de Horas Certificadas"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'mskDataConclusaoCurso
        '
        Me.mskDataConclusaoCurso.AllowDrag = False
        Me.mskDataConclusaoCurso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.mskDataConclusaoCurso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.mskDataConclusaoCurso.CustomStyle = "Masked"
        Me.mskDataConclusaoCurso.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.mskDataConclusaoCurso.Location = New System.Drawing.Point(6, 47)
        Me.mskDataConclusaoCurso.Mask = "##-##-####"
        Me.mskDataConclusaoCurso.Name = "mskDataConclusaoCurso"
        Me.mskDataConclusaoCurso.Size = New System.Drawing.Size(104, 20)
        Me.mskDataConclusaoCurso.TabIndex = 1
        Me.mskDataConclusaoCurso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.DarkGray
        Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.White
        Label1.Location = New System.Drawing.Point(0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(165, 26)
        Label1.TabIndex = 0
        Label1.Text = "Data de Conclusão do Curso"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Controls.Add(Me.Label4)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmbCurriculo)
        Me.FlowLayoutPanel1.Controls.Add(Me.Label3)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmbAreas)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(8, 8)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(794, 20)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Currículo"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbCurriculo
        '
        Me.cmbCurriculo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbCurriculo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurriculo.Location = New System.Drawing.Point(69, 3)
        Me.cmbCurriculo.Name = "cmbCurriculo"
        Me.cmbCurriculo.Size = New System.Drawing.Size(275, 21)
        Me.cmbCurriculo.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(350, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Área"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbAreas
        '
        Me.cmbAreas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbAreas.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAreas.Location = New System.Drawing.Point(416, 3)
        Me.cmbAreas.Name = "cmbAreas"
        Me.cmbAreas.Size = New System.Drawing.Size(275, 21)
        Me.cmbAreas.TabIndex = 0
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        TableLayoutPanel1.SetColumnSpan(Me.BarraImpressoes1, 5)
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 340)
        Me.BarraImpressoes1.Name = "BarraImpressoes1"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(986, 25)
        Me.BarraImpressoes1.TabIndex = 0
        '
        'MenuAlunosHabilitacoes
        '
        Me.Controls.Add(TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(986, 365)
        Panel1.ResumeLayout(False)
        CType(Me.DGHabilitacoesPorAluno, System.ComponentModel.ISupportInitialize).EndInit()
        Panel2.ResumeLayout(False)
        CType(Me.DGTotalHorasCertificadas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGHabilitacoesPorAluno As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtArea_Unidade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgckbCertificada As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtDataCertificacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAvaliacaoDescritiva As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mskDataConclusaoCurso As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents DGTotalHorasCertificadas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtArea_TotalHorascertificadas As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTotalHorasCertificadas As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbAreas As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbCurriculo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagaData As Gizmox.WebGUI.Forms.Button
    Friend WithEvents BarraImpressoes1 As BarraImpressoes
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
