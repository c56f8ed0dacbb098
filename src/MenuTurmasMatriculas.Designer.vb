<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuTurmasMatriculas
    Inherits InovarMais.Core.Web.UserControlBase

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Control Designer
    'It can be modified using the Control Designer.  Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.txtNumeroProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNArquivo = New Gizmox.WebGUI.Forms.TextBox()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.btContratos = New Gizmox.WebGUI.Forms.Button()
        Me.btOrdem = New Gizmox.WebGUI.Forms.Button()
        Me.btDetalhes = New Gizmox.WebGUI.Forms.Button()
        Me.btApagar = New Gizmox.WebGUI.Forms.Button()
        Me.DGMatricularAluno = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNomeAluno = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtIdade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataConc = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGTurmasPorCurso = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtPercurso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDesignacaoCurso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTurma = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataInicio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataFim = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btCorrer = New Gizmox.WebGUI.Forms.Button()
        Me.PADatas = New Gizmox.WebGUI.Forms.Panel()
        Me.dtpPara = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.dtpDe = New Gizmox.WebGUI.Forms.DateTimePicker()
        Me.BarraImpressoes1 = New EducacaoFormacaoAdultos.BarraImpressoes()
        Me.ckbMostrar = New Gizmox.WebGUI.Forms.CheckBox()
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        FlowLayoutPanel1.SuspendLayout()
        Panel1.SuspendLayout()
        CType(Me.DGMatricularAluno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGTurmasPorCurso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PADatas.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        FlowLayoutPanel1.Controls.Add(Me.ckbMostrar)
        FlowLayoutPanel1.Controls.Add(Label2)
        FlowLayoutPanel1.Controls.Add(Me.txtNumeroProcesso)
        FlowLayoutPanel1.Controls.Add(Label1)
        FlowLayoutPanel1.Controls.Add(Me.txtNArquivo)
        FlowLayoutPanel1.Controls.Add(Me.Button1)
        FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        FlowLayoutPanel1.Size = New System.Drawing.Size(986, 25)
        FlowLayoutPanel1.TabIndex = 0
        FlowLayoutPanel1.WrapContents = False
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.Blue
        Label2.Location = New System.Drawing.Point(457, 0)
        Label2.Margin = New Gizmox.WebGUI.Forms.Padding(20, 0, 0, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(79, 23)
        Label2.TabIndex = 0
        Label2.Text = "Processo nº"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumeroProcesso
        '
        Me.txtNumeroProcesso.AllowDrag = False
        Me.txtNumeroProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNumeroProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroProcesso.Location = New System.Drawing.Point(539, 3)
        Me.txtNumeroProcesso.Margin = New Gizmox.WebGUI.Forms.Padding(3, 3, 3, 0)
        Me.txtNumeroProcesso.Name = "txtNumeroProcesso"
        Me.txtNumeroProcesso.Size = New System.Drawing.Size(64, 20)
        Me.txtNumeroProcesso.TabIndex = 0
        Me.txtNumeroProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.Blue
        Label1.Location = New System.Drawing.Point(636, 0)
        Label1.Margin = New Gizmox.WebGUI.Forms.Padding(30, 0, 0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(79, 23)
        Label1.TabIndex = 0
        Label1.Text = "Nº Arquivo"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNArquivo
        '
        Me.txtNArquivo.AllowDrag = False
        Me.txtNArquivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNArquivo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNArquivo.ForeColor = System.Drawing.Color.DimGray
        Me.txtNArquivo.Location = New System.Drawing.Point(718, 3)
        Me.txtNArquivo.Margin = New Gizmox.WebGUI.Forms.Padding(3, 3, 3, 0)
        Me.txtNArquivo.Name = "txtNArquivo"
        Me.txtNArquivo.Size = New System.Drawing.Size(64, 20)
        Me.txtNArquivo.TabIndex = 0
        Me.txtNArquivo.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(60, 24)
        Me.Button1.Margin = New Gizmox.WebGUI.Forms.Padding(60, 0, 0, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(151, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Alterar datas matrícula"
        Me.ToolTip1.SetToolTip(Me.Button1, "Alterar datas matricula")
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel1.Controls.Add(Me.btContratos)
        Panel1.Controls.Add(Me.btOrdem)
        Panel1.Controls.Add(Me.btDetalhes)
        Panel1.Controls.Add(Me.btApagar)
        Panel1.Controls.Add(Me.DGMatricularAluno)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Panel1.Location = New System.Drawing.Point(437, 25)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(549, 302)
        Panel1.TabIndex = 0
        '
        'btContratos
        '
        Me.btContratos.BackColor = System.Drawing.Color.White
        Me.btContratos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btContratos.Location = New System.Drawing.Point(0, 1)
        Me.btContratos.Name = "btContratos"
        Me.btContratos.Size = New System.Drawing.Size(23, 25)
        Me.btContratos.TabIndex = 3
        Me.btContratos.Text = "C"
        Me.ToolTip1.SetToolTip(Me.btContratos, "Contratos")
        '
        'btOrdem
        '
        Me.btOrdem.BackColor = System.Drawing.Color.White
        Me.btOrdem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOrdem.Location = New System.Drawing.Point(23, 1)
        Me.btOrdem.Name = "btOrdem"
        Me.btOrdem.Size = New System.Drawing.Size(23, 25)
        Me.btOrdem.TabIndex = 2
        Me.btOrdem.Text = "N"
        Me.ToolTip1.SetToolTip(Me.btOrdem, "Preenche número de ordem")
        Me.btOrdem.Visible = False
        '
        'btDetalhes
        '
        Me.btDetalhes.BackColor = System.Drawing.Color.White
        Me.btDetalhes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btDetalhes.Location = New System.Drawing.Point(193, 1)
        Me.btDetalhes.Name = "btDetalhes"
        Me.btDetalhes.Size = New System.Drawing.Size(23, 25)
        Me.btDetalhes.TabIndex = 2
        Me.btDetalhes.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btDetalhes, "Dados E. Educação/Aluno")
        '
        'btApagar
        '
        Me.btApagar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btApagar.BackColor = System.Drawing.Color.White
        Me.btApagar.CustomTemplate = "BtApagar_Style"
        Me.btApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagar.ForeColor = System.Drawing.Color.Blue
        Me.btApagar.Location = New System.Drawing.Point(525, 1)
        Me.btApagar.Name = "btApagar"
        Me.btApagar.Size = New System.Drawing.Size(23, 25)
        Me.btApagar.TabIndex = 1
        Me.btApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagar, "Apagar Matricula")
        '
        'DGMatricularAluno
        '
        Me.DGMatricularAluno.AllowDrag = False
        Me.DGMatricularAluno.AllowUserToAddRows = False
        Me.DGMatricularAluno.AllowUserToDeleteRows = False
        Me.DGMatricularAluno.AllowUserToResizeColumns = False
        Me.DGMatricularAluno.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMatricularAluno.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGMatricularAluno.BackgroundColor = System.Drawing.Color.White
        Me.DGMatricularAluno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGMatricularAluno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGMatricularAluno.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.RowSunken
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGMatricularAluno.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGMatricularAluno.ColumnHeadersHeight = 26
        Me.DGMatricularAluno.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNomeAluno, Me.dgtIdade, Me.dgtNumeroProcesso, Me.dgtData, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.dgtDataConc, DataGridViewTextBoxColumn1})
        Me.DGMatricularAluno.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.DGMatricularAluno.Location = New System.Drawing.Point(0, 0)
        Me.DGMatricularAluno.Name = "DGMatricularAluno"
        Me.DGMatricularAluno.RowHeadersVisible = False
        Me.DGMatricularAluno.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGMatricularAluno.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGMatricularAluno.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGMatricularAluno.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGMatricularAluno.Size = New System.Drawing.Size(549, 302)
        Me.DGMatricularAluno.TabIndex = 0
        Me.DGMatricularAluno.UseInternalPaging = False
        '
        'dgtNomeAluno
        '
        Me.dgtNomeAluno.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtNomeAluno.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtNomeAluno.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNomeAluno.HeaderText = "Nome"
        Me.dgtNomeAluno.Name = "dgtNomeAluno"
        Me.dgtNomeAluno.ReadOnly = True
        Me.dgtNomeAluno.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNomeAluno.Width = 216
        '
        'dgtIdade
        '
        Me.dgtIdade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtIdade.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtIdade.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIdade.HeaderText = "Id."
        Me.dgtIdade.Name = "dgtIdade"
        Me.dgtIdade.ReadOnly = True
        Me.dgtIdade.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIdade.Width = 30
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Proc"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumeroProcesso.Width = 45
        '
        'dgtData
        '
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtData.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtData.HeaderText = "Data Matríc."
        Me.dgtData.Name = "dgtData"
        Me.dgtData.ReadOnly = True
        Me.dgtData.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtData.Width = 75
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn2.HeaderText = "Sit."
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn2.Width = 40
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn3.HeaderText = "Data Sit."
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn3.Width = 65
        '
        'dgtDataConc
        '
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataConc.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtDataConc.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataConc.HeaderText = "Data Conc."
        Me.dgtDataConc.Name = "dgtDataConc"
        Me.dgtDataConc.ReadOnly = True
        Me.dgtDataConc.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataConc.Width = 70
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 18
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.ForeColor = System.Drawing.Color.Blue
        Label3.Location = New System.Drawing.Point(9, 2)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(43, 23)
        Label3.TabIndex = 0
        Label3.Text = "De"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.ForeColor = System.Drawing.Color.Blue
        Label4.Location = New System.Drawing.Point(9, 32)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(46, 23)
        Label4.TabIndex = 0
        Label4.Text = "Para"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGTurmasPorCurso
        '
        Me.DGTurmasPorCurso.AllowDrag = False
        Me.DGTurmasPorCurso.AllowUserToAddRows = False
        Me.DGTurmasPorCurso.AllowUserToDeleteRows = False
        Me.DGTurmasPorCurso.AllowUserToResizeColumns = False
        Me.DGTurmasPorCurso.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTurmasPorCurso.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.DGTurmasPorCurso.BackgroundColor = System.Drawing.Color.White
        Me.DGTurmasPorCurso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGTurmasPorCurso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGTurmasPorCurso.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.RowSunken
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGTurmasPorCurso.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DGTurmasPorCurso.ColumnHeadersHeight = 26
        Me.DGTurmasPorCurso.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtPercurso, Me.dgtDesignacaoCurso, Me.dgtTurma, Me.dgtDataInicio, Me.dgtDataFim})
        Me.DGTurmasPorCurso.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGTurmasPorCurso.Location = New System.Drawing.Point(0, 25)
        Me.DGTurmasPorCurso.Name = "DGTurmasPorCurso"
        Me.DGTurmasPorCurso.ReadOnly = True
        Me.DGTurmasPorCurso.RowHeadersVisible = False
        Me.DGTurmasPorCurso.RowHeadersWidth = 50
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGTurmasPorCurso.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DGTurmasPorCurso.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGTurmasPorCurso.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGTurmasPorCurso.Size = New System.Drawing.Size(437, 302)
        Me.DGTurmasPorCurso.TabIndex = 0
        Me.DGTurmasPorCurso.UseInternalPaging = False
        '
        'dgtPercurso
        '
        Me.dgtPercurso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtPercurso.DefaultCellStyle = DataGridViewCellStyle14
        Me.dgtPercurso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtPercurso.HeaderText = "Percurso"
        Me.dgtPercurso.Name = "dgtPercurso"
        Me.dgtPercurso.ReadOnly = True
        Me.dgtPercurso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtPercurso.Width = 70
        '
        'dgtDesignacaoCurso
        '
        Me.dgtDesignacaoCurso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtDesignacaoCurso.DefaultCellStyle = DataGridViewCellStyle15
        Me.dgtDesignacaoCurso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDesignacaoCurso.HeaderText = "Designação"
        Me.dgtDesignacaoCurso.Name = "dgtDesignacaoCurso"
        Me.dgtDesignacaoCurso.ReadOnly = True
        Me.dgtDesignacaoCurso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDesignacaoCurso.Width = 156
        '
        'dgtTurma
        '
        Me.dgtTurma.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTurma.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtTurma.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTurma.HeaderText = "Turma"
        Me.dgtTurma.Name = "dgtTurma"
        Me.dgtTurma.ReadOnly = True
        Me.dgtTurma.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTurma.Width = 55
        '
        'dgtDataInicio
        '
        Me.dgtDataInicio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataInicio.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtDataInicio.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataInicio.HeaderText = "Início"
        Me.dgtDataInicio.Name = "dgtDataInicio"
        Me.dgtDataInicio.ReadOnly = True
        Me.dgtDataInicio.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataInicio.Width = 68
        '
        'dgtDataFim
        '
        Me.dgtDataFim.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataFim.DefaultCellStyle = DataGridViewCellStyle18
        Me.dgtDataFim.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataFim.HeaderText = "Fim"
        Me.dgtDataFim.Name = "dgtDataFim"
        Me.dgtDataFim.ReadOnly = True
        Me.dgtDataFim.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataFim.Width = 70
        '
        'btCorrer
        '
        Me.btCorrer.BackColor = System.Drawing.Color.White
        Me.btCorrer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCorrer.ForeColor = System.Drawing.Color.Blue
        Me.btCorrer.Location = New System.Drawing.Point(166, 18)
        Me.btCorrer.Name = "btCorrer"
        Me.btCorrer.Size = New System.Drawing.Size(23, 25)
        Me.btCorrer.TabIndex = 2
        Me.btCorrer.Text = "C"
        Me.ToolTip1.SetToolTip(Me.btCorrer, "Aplicar alteração")
        '
        'PADatas
        '
        Me.PADatas.BackColor = System.Drawing.Color.Silver
        Me.PADatas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.PADatas.Controls.Add(Me.btCorrer)
        Me.PADatas.Controls.Add(Label4)
        Me.PADatas.Controls.Add(Label3)
        Me.PADatas.Controls.Add(Me.dtpPara)
        Me.PADatas.Controls.Add(Me.dtpDe)
        Me.PADatas.ForeColor = System.Drawing.Color.LightGray
        Me.PADatas.Location = New System.Drawing.Point(785, 26)
        Me.PADatas.Name = "PADatas"
        Me.PADatas.Size = New System.Drawing.Size(200, 61)
        Me.PADatas.TabIndex = 1
        Me.PADatas.Visible = False
        '
        'dtpPara
        '
        Me.dtpPara.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.[Default]
        Me.dtpPara.CustomFormat = "dd-MM-yyyy"
        Me.dtpPara.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.[Custom]
        Me.dtpPara.Location = New System.Drawing.Point(61, 34)
        Me.dtpPara.Name = "dtpPara"
        Me.dtpPara.Size = New System.Drawing.Size(96, 21)
        Me.dtpPara.TabIndex = 1
        '
        'dtpDe
        '
        Me.dtpDe.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.[Default]
        Me.dtpDe.CustomFormat = "dd-MM-yyyy"
        Me.dtpDe.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.[Custom]
        Me.dtpDe.Location = New System.Drawing.Point(61, 4)
        Me.dtpDe.Name = "dtpDe"
        Me.dtpDe.Size = New System.Drawing.Size(96, 21)
        Me.dtpDe.TabIndex = 0
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 327)
        Me.BarraImpressoes1.Name = "BarraImpressoes1"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(986, 23)
        Me.BarraImpressoes1.TabIndex = 2
        '
        'ckbMostrar
        '
        Me.ckbMostrar.Location = New System.Drawing.Point(10, 0)
        Me.ckbMostrar.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.ckbMostrar.Name = "ckbMostrar"
        Me.ckbMostrar.Size = New System.Drawing.Size(427, 24)
        Me.ckbMostrar.TabIndex = 0
        Me.ckbMostrar.Text = "Mostrar turmas já com termo"
        '
        'MenuTurmasMatriculas
        '
        Me.Controls.Add(Me.PADatas)
        Me.Controls.Add(Panel1)
        Me.Controls.Add(Me.DGTurmasPorCurso)
        Me.Controls.Add(Me.BarraImpressoes1)
        Me.Controls.Add(FlowLayoutPanel1)
        Me.Size = New System.Drawing.Size(986, 350)
        FlowLayoutPanel1.ResumeLayout(False)
        Panel1.ResumeLayout(False)
        CType(Me.DGMatricularAluno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGTurmasPorCurso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PADatas.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtNumeroProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents DGTurmasPorCurso As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents btApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGMatricularAluno As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtPercurso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesignacaoCurso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTurma As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataInicio As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataFim As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNomeAluno As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtIdade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btDetalhes As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtDataConc As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btOrdem As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btContratos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtNArquivo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents PADatas As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btCorrer As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dtpPara As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents dtpDe As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents BarraImpressoes1 As EducacaoFormacaoAdultos.BarraImpressoes
    Friend WithEvents ckbMostrar As Gizmox.WebGUI.Forms.CheckBox
End Class
