<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuCurriculosNew
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle54 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle64 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle74 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle33 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle44 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle54 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle64 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle74 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1A As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle53 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle73 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle83 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.lblNomeUnidade = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnMisi = New Gizmox.WebGUI.Forms.Button()
        Me.btNovo = New Gizmox.WebGUI.Forms.Button()
        Me.btApagar = New Gizmox.WebGUI.Forms.Button()
        Me.DGPercursos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDesignacaoCurso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtLinguaEstrangeira = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTurma = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataInicio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataFim = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckbCursoTerminado = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.fake = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lblNomeUFCD = New Gizmox.WebGUI.Forms.Label()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.btAddModulo = New Gizmox.WebGUI.Forms.Button()
        Me.btApagaModEscolar = New Gizmox.WebGUI.Forms.Button()
        Me.btnApagarModulo = New Gizmox.WebGUI.Forms.Button()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.btRecuperarModulos = New Gizmox.WebGUI.Forms.Button()
        Me.DGUnidadesPorArea = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtUFCD = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNomeUnidade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtProfessor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtBtnNovoProf = New Gizmox.WebGUI.Forms.DataGridViewButtonColumn()
        Me.dgtNumHoras = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.btnGuardaDT = New Gizmox.WebGUI.Forms.Button()
        Me.cmbDT = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGAreasPorCurso = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNomeArea = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHoras = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtPk_Disciplinas = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.Panel5 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel7 = New Gizmox.WebGUI.Forms.Panel()
        Me.ckbTermos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.BarraImpressoes1 = New BarraImpressoes()
        Me.Panel1.SuspendLayout()
        CType(Me.DGPercursos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DGUnidadesPorArea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.DGAreasPorCurso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblNomeUnidade
        '
        Me.lblNomeUnidade.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.lblNomeUnidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeUnidade.Location = New System.Drawing.Point(0, 0)
        Me.lblNomeUnidade.Name = "lblNomeUnidade"
        Me.lblNomeUnidade.Size = New System.Drawing.Size(668, 25)
        Me.lblNomeUnidade.TabIndex = 0
        Me.lblNomeUnidade.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnMisi)
        Me.Panel1.Controls.Add(Me.btNovo)
        Me.Panel1.Controls.Add(Me.btApagar)
        Me.Panel1.Controls.Add(Me.DGPercursos)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 22)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(986, 206)
        Me.Panel1.TabIndex = 0
        '
        'btnMisi
        '
        Me.btnMisi.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnMisi.BackColor = System.Drawing.Color.White
        Me.btnMisi.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMisi.Location = New System.Drawing.Point(409, 1)
        Me.btnMisi.Name = "btnMisi"
        Me.btnMisi.Size = New System.Drawing.Size(23, 25)
        Me.btnMisi.TabIndex = 2
        Me.btnMisi.Text = "M"
        Me.ToolTip1.SetToolTip(Me.btnMisi, "Sincronizar Cursos MISI")
        '
        'btNovo
        '
        Me.btNovo.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btNovo.BackColor = System.Drawing.Color.White
        Me.btNovo.CustomTemplate = "BtAdicionar_Style"
        Me.btNovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovo.ForeColor = System.Drawing.Color.Blue
        Me.btNovo.Location = New System.Drawing.Point(942, 1)
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(23, 25)
        Me.btNovo.TabIndex = 3
        Me.btNovo.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovo, "Adicionar Turma")
        '
        'btApagar
        '
        Me.btApagar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btApagar.BackColor = System.Drawing.Color.White
        Me.btApagar.CustomTemplate = "BtApagar_Style"
        Me.btApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagar.ForeColor = System.Drawing.Color.Blue
        Me.btApagar.Location = New System.Drawing.Point(964, 1)
        Me.btApagar.Name = "btApagar"
        Me.btApagar.Size = New System.Drawing.Size(23, 25)
        Me.btApagar.TabIndex = 2
        Me.btApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagar, "Apagar Turma")
        '
        'DGPercursos
        '
        Me.DGPercursos.AllowDrag = False
        Me.DGPercursos.AllowUserToAddRows = False
        Me.DGPercursos.AllowUserToDeleteRows = False
        Me.DGPercursos.AllowUserToResizeColumns = False
        Me.DGPercursos.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPercursos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGPercursos.BackgroundColor = System.Drawing.Color.White
        Me.DGPercursos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGPercursos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGPercursos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle33.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle33.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGPercursos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.DGPercursos.ColumnHeadersHeight = 26
        Me.DGPercursos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDesignacaoCurso, Me.DataGridViewCheckBoxColumn1, Me.dgtLinguaEstrangeira, Me.dgtTurma, Me.dgtDataInicio, Me.dgtDataFim, Me.dgckbCursoTerminado, Me.fake})
        Me.DGPercursos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGPercursos.Location = New System.Drawing.Point(0, 0)
        Me.DGPercursos.Name = "DGPercursos"
        Me.DGPercursos.RowHeadersVisible = False
        Me.DGPercursos.RowHeadersWidth = 50
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGPercursos.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.DGPercursos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGPercursos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Both
        Me.DGPercursos.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGPercursos.Size = New System.Drawing.Size(986, 206)
        Me.DGPercursos.TabIndex = 0
        Me.DGPercursos.UseInternalPaging = False
        '
        'dgtDesignacaoCurso
        '
        Me.dgtDesignacaoCurso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle44.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle44.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtDesignacaoCurso.DefaultCellStyle = DataGridViewCellStyle44
        Me.dgtDesignacaoCurso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDesignacaoCurso.HeaderText = "Designação do Curso"
        Me.dgtDesignacaoCurso.Name = "dgtDesignacaoCurso"
        Me.dgtDesignacaoCurso.ReadOnly = True
        Me.dgtDesignacaoCurso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDesignacaoCurso.Width = 441
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Finan."
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.ReadOnly = True
        Me.DataGridViewCheckBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn1.Width = 50
        '
        'dgtLinguaEstrangeira
        '
        Me.dgtLinguaEstrangeira.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle54.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle54.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtLinguaEstrangeira.DefaultCellStyle = DataGridViewCellStyle54
        Me.dgtLinguaEstrangeira.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtLinguaEstrangeira.HeaderText = "L.E."
        Me.dgtLinguaEstrangeira.Name = "dgtLinguaEstrangeira"
        Me.dgtLinguaEstrangeira.ReadOnly = True
        Me.dgtLinguaEstrangeira.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtLinguaEstrangeira.Width = 60
        '
        'dgtTurma
        '
        DataGridViewCellStyle64.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle64.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTurma.DefaultCellStyle = DataGridViewCellStyle64
        Me.dgtTurma.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTurma.HeaderText = "Turma"
        Me.dgtTurma.Name = "dgtTurma"
        Me.dgtTurma.ReadOnly = True
        Me.dgtTurma.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTurma.Width = 170
        '
        'dgtDataInicio
        '
        Me.dgtDataInicio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle74.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle74.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataInicio.DefaultCellStyle = DataGridViewCellStyle74
        Me.dgtDataInicio.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataInicio.HeaderText = "Início"
        Me.dgtDataInicio.Name = "dgtDataInicio"
        Me.dgtDataInicio.ReadOnly = True
        Me.dgtDataInicio.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataInicio.Width = 85
        '
        'dgtDataFim
        '
        Me.dgtDataFim.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDataFim.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtDataFim.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDataFim.HeaderText = "Fim"
        Me.dgtDataFim.Name = "dgtDataFim"
        Me.dgtDataFim.ReadOnly = True
        Me.dgtDataFim.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDataFim.Width = 85
        '
        'dgckbCursoTerminado
        '
        Me.dgckbCursoTerminado.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgckbCursoTerminado.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckbCursoTerminado.HeaderText = "Termo"
        Me.dgckbCursoTerminado.Name = "dgckbCursoTerminado"
        Me.dgckbCursoTerminado.ReadOnly = True
        Me.dgckbCursoTerminado.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgckbCursoTerminado.Width = 50
        '
        'fake
        '
        Me.fake.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.fake.HeaderText = " "
        Me.fake.Name = "fake"
        Me.fake.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'lblNomeUFCD
        '
        Me.lblNomeUFCD.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.lblNomeUFCD.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeUFCD.Location = New System.Drawing.Point(0, 0)
        Me.lblNomeUFCD.Name = "lblNomeUFCD"
        Me.lblNomeUFCD.Size = New System.Drawing.Size(318, 25)
        Me.lblNomeUFCD.TabIndex = 0
        Me.lblNomeUFCD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.btAddModulo)
        Me.Panel2.Controls.Add(Me.btApagaModEscolar)
        Me.Panel2.Controls.Add(Me.btnApagarModulo)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.btRecuperarModulos)
        Me.Panel2.Controls.Add(Me.DGUnidadesPorArea)
        Me.Panel2.Controls.Add(Me.lblNomeUnidade)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(318, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(668, 99)
        Me.Panel2.TabIndex = 0
        '
        'btAddModulo
        '
        Me.btAddModulo.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btAddModulo.BackColor = System.Drawing.Color.White
        Me.btAddModulo.CustomTemplate = "BtAdicionar_Style"
        Me.btAddModulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddModulo.ForeColor = System.Drawing.Color.Blue
        Me.btAddModulo.Location = New System.Drawing.Point(621, 25)
        Me.btAddModulo.Name = "btAddModulo"
        Me.btAddModulo.Size = New System.Drawing.Size(23, 25)
        Me.btAddModulo.TabIndex = 3
        Me.btAddModulo.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btAddModulo, "Adicionar Turma")
        '
        'btApagaModEscolar
        '
        Me.btApagaModEscolar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btApagaModEscolar.BackColor = System.Drawing.Color.White
        Me.btApagaModEscolar.CustomTemplate = "BtApagar_Style"
        Me.btApagaModEscolar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagaModEscolar.Location = New System.Drawing.Point(644, 25)
        Me.btApagaModEscolar.Name = "btApagaModEscolar"
        Me.btApagaModEscolar.Size = New System.Drawing.Size(23, 25)
        Me.btApagaModEscolar.TabIndex = 2
        Me.btApagaModEscolar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagaModEscolar, "Apagar Módulo")
        Me.btApagaModEscolar.Visible = False
        '
        'btnApagarModulo
        '
        Me.btnApagarModulo.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnApagarModulo.BackColor = System.Drawing.Color.White
        Me.btnApagarModulo.CustomTemplate = "BtApagar_Style"
        Me.btnApagarModulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApagarModulo.ForeColor = System.Drawing.Color.Blue
        Me.btnApagarModulo.Location = New System.Drawing.Point(644, 25)
        Me.btnApagarModulo.Name = "btnApagarModulo"
        Me.btnApagarModulo.Size = New System.Drawing.Size(23, 25)
        Me.btnApagarModulo.TabIndex = 2
        Me.btnApagarModulo.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btnApagarModulo, "Apagar Módulo")
        '
        'Button1
        '
        Me.Button1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(574, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(93, 25)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Rec. Módulos"
        Me.ToolTip1.SetToolTip(Me.Button1, "Adicionar Turma")
        '
        'btRecuperarModulos
        '
        Me.btRecuperarModulos.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btRecuperarModulos.BackColor = System.Drawing.Color.White
        Me.btRecuperarModulos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecuperarModulos.Location = New System.Drawing.Point(61, 25)
        Me.btRecuperarModulos.Name = "btRecuperarModulos"
        Me.btRecuperarModulos.Size = New System.Drawing.Size(23, 25)
        Me.btRecuperarModulos.TabIndex = 2
        Me.btRecuperarModulos.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecuperarModulos, "Recuperar Módulos")
        '
        'DGUnidadesPorArea
        '
        Me.DGUnidadesPorArea.AllowDrag = False
        Me.DGUnidadesPorArea.AllowUserToAddRows = False
        Me.DGUnidadesPorArea.AllowUserToDeleteRows = False
        Me.DGUnidadesPorArea.AllowUserToResizeColumns = False
        Me.DGUnidadesPorArea.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGUnidadesPorArea.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGUnidadesPorArea.BackgroundColor = System.Drawing.Color.White
        Me.DGUnidadesPorArea.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGUnidadesPorArea.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGUnidadesPorArea.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGUnidadesPorArea.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGUnidadesPorArea.ColumnHeadersHeight = 26
        Me.DGUnidadesPorArea.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtUFCD, Me.dgtNomeUnidade, Me.dgtProfessor, Me.dgtBtnNovoProf, Me.dgtNumHoras, Me.DataGridViewTextBoxColumn1})
        Me.DGUnidadesPorArea.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGUnidadesPorArea.Location = New System.Drawing.Point(0, 25)
        Me.DGUnidadesPorArea.Name = "DGUnidadesPorArea"
        Me.DGUnidadesPorArea.ReadOnly = True
        Me.DGUnidadesPorArea.RowHeadersVisible = False
        Me.DGUnidadesPorArea.RowHeadersWidth = 50
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGUnidadesPorArea.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGUnidadesPorArea.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGUnidadesPorArea.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Both
        Me.DGUnidadesPorArea.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGUnidadesPorArea.Size = New System.Drawing.Size(668, 44)
        Me.DGUnidadesPorArea.TabIndex = 0
        Me.DGUnidadesPorArea.UseInternalPaging = False
        '
        'dgtUFCD
        '
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtUFCD.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtUFCD.HeaderText = "UC/UFCD"
        Me.dgtUFCD.Name = "dgtUFCD"
        Me.dgtUFCD.ReadOnly = True
        Me.dgtUFCD.Width = 70
        '
        'dgtNomeUnidade
        '
        Me.dgtNomeUnidade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle53.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle53.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle53.Padding = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.dgtNomeUnidade.DefaultCellStyle = DataGridViewCellStyle53
        Me.dgtNomeUnidade.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNomeUnidade.HeaderText = "Unidades"
        Me.dgtNomeUnidade.Name = "dgtNomeUnidade"
        Me.dgtNomeUnidade.ReadOnly = True
        Me.dgtNomeUnidade.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNomeUnidade.Width = 284
        '
        'dgtProfessor
        '
        DataGridViewCellStyle73.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle73.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.dgtProfessor.DefaultCellStyle = DataGridViewCellStyle73
        Me.dgtProfessor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProfessor.HeaderText = "Professor"
        Me.dgtProfessor.Name = "dgtProfessor"
        Me.dgtProfessor.ReadOnly = True
        Me.dgtProfessor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProfessor.Width = 230
        '
        'dgtBtnNovoProf
        '
        Me.dgtBtnNovoProf.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtBtnNovoProf.HeaderText = " "
        Me.dgtBtnNovoProf.Name = "dgtBtnNovoProf"
        Me.dgtBtnNovoProf.ReadOnly = True
        Me.dgtBtnNovoProf.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtBtnNovoProf.Text = "+"
        Me.dgtBtnNovoProf.UseColumnTextForButtonValue = True
        Me.dgtBtnNovoProf.Width = 23
        '
        'dgtNumHoras
        '
        Me.dgtNumHoras.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle83.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle83.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle83.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 5, 0)
        Me.dgtNumHoras.DefaultCellStyle = DataGridViewCellStyle83
        Me.dgtNumHoras.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumHoras.HeaderText = "Horas"
        Me.dgtNumHoras.Name = "dgtNumHoras"
        Me.dgtNumHoras.ReadOnly = True
        Me.dgtNumHoras.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNumHoras.Width = 50
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 19
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.btnGuardaDT)
        Me.Panel3.Controls.Add(Me.cmbDT)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 69)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(668, 30)
        Me.Panel3.TabIndex = 0
        '
        'btnGuardaDT
        '
        Me.btnGuardaDT.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnGuardaDT.BackColor = System.Drawing.Color.White
        Me.btnGuardaDT.CustomTemplate = "BtGravar_Style"
        Me.btnGuardaDT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardaDT.ForeColor = System.Drawing.Color.Blue
        Me.btnGuardaDT.Location = New System.Drawing.Point(644, 5)
        Me.btnGuardaDT.Name = "btnGuardaDT"
        Me.btnGuardaDT.Size = New System.Drawing.Size(23, 25)
        Me.btnGuardaDT.TabIndex = 2
        Me.btnGuardaDT.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardaDT, "Gravar Director de Turma")
        '
        'cmbDT
        '
        Me.cmbDT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.cmbDT.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDT.Location = New System.Drawing.Point(83, 5)
        Me.cmbDT.Name = "cmbDT"
        Me.cmbDT.Size = New System.Drawing.Size(556, 21)
        Me.cmbDT.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Mediador"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel4.Location = New System.Drawing.Point(5, 133)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(268, 185)
        Me.Panel4.TabIndex = 0
        '
        'DGAreasPorCurso
        '
        Me.DGAreasPorCurso.AllowDrag = False
        Me.DGAreasPorCurso.AllowUserToAddRows = False
        Me.DGAreasPorCurso.AllowUserToDeleteRows = False
        Me.DGAreasPorCurso.AllowUserToResizeColumns = False
        Me.DGAreasPorCurso.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAreasPorCurso.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGAreasPorCurso.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGAreasPorCurso.BackgroundColor = System.Drawing.Color.White
        Me.DGAreasPorCurso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGAreasPorCurso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGAreasPorCurso.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAreasPorCurso.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGAreasPorCurso.ColumnHeadersHeight = 26
        Me.DGAreasPorCurso.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNomeArea, Me.dgtHoras, Me.dgtPk_Disciplinas})
        Me.DGAreasPorCurso.Location = New System.Drawing.Point(25, 25)
        Me.DGAreasPorCurso.Name = "DGAreasPorCurso"
        Me.DGAreasPorCurso.ReadOnly = True
        Me.DGAreasPorCurso.RowHeadersVisible = False
        Me.DGAreasPorCurso.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAreasPorCurso.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGAreasPorCurso.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAreasPorCurso.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Both
        Me.DGAreasPorCurso.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGAreasPorCurso.Size = New System.Drawing.Size(268, 70)
        Me.DGAreasPorCurso.TabIndex = 0
        Me.DGAreasPorCurso.UseInternalPaging = False
        '
        'dgtNomeArea
        '
        Me.dgtNomeArea.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.dgtNomeArea.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtNomeArea.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNomeArea.HeaderText = "Áreas"
        Me.dgtNomeArea.Name = "dgtNomeArea"
        Me.dgtNomeArea.ReadOnly = True
        Me.dgtNomeArea.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNomeArea.Width = 216
        '
        'dgtHoras
        '
        Me.dgtHoras.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1A.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1A.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHoras.DefaultCellStyle = DataGridViewCellStyle1A
        Me.dgtHoras.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHoras.HeaderText = "Horas"
        Me.dgtHoras.Name = "dgtHoras"
        Me.dgtHoras.ReadOnly = True
        Me.dgtHoras.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtHoras.Width = 55
        '
        'dgtPk_Disciplinas
        '
        Me.dgtPk_Disciplinas.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtPk_Disciplinas.Name = "dgtPk_Disciplinas"
        Me.dgtPk_Disciplinas.ReadOnly = True
        Me.dgtPk_Disciplinas.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtPk_Disciplinas.Visible = False
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.lblNomeUFCD)
        Me.Panel5.Controls.Add(Me.DGAreasPorCurso)
        Me.Panel5.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(318, 99)
        Me.Panel5.TabIndex = 2
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel2)
        Me.Panel6.Controls.Add(Me.Panel5)
        Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 228)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(986, 99)
        Me.Panel6.TabIndex = 4
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.ckbTermos)
        Me.Panel7.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(986, 22)
        Me.Panel7.TabIndex = 5
        '
        'ckbTermos
        '
        Me.ckbTermos.AutoSize = True
        Me.ckbTermos.Location = New System.Drawing.Point(801, 3)
        Me.ckbTermos.Name = "ckbTermos"
        Me.ckbTermos.Size = New System.Drawing.Size(164, 17)
        Me.ckbTermos.TabIndex = 0
        Me.ckbTermos.Text = "Mostrar turmas já com termo"
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 327)
        Me.BarraImpressoes1.Name = "BarraImpressoes1"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(986, 23)
        Me.BarraImpressoes1.TabIndex = 3
        '
        'MenuCurriculosNew
        '
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BarraImpressoes1)
        Me.Controls.Add(Me.Panel7)
        Me.Size = New System.Drawing.Size(986, 350)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGPercursos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DGUnidadesPorArea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.DGAreasPorCurso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DGPercursos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtLinguaEstrangeira As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDesignacaoCurso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataInicio As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDataFim As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgckbCursoTerminado As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DGAreasPorCurso As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DGUnidadesPorArea As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNomeArea As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHoras As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNomeUnidade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNumHoras As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btNovo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblNomeUFCD As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblNomeUnidade As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtPk_Disciplinas As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents fake As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTurma As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtProfessor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtBtnNovoProf As Gizmox.WebGUI.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnApagarModulo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btnMisi As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btnGuardaDT As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbDT As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DataGridViewCheckBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel5 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BarraImpressoes1 As BarraImpressoes
    Friend WithEvents btRecuperarModulos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagaModEscolar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel7 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ckbTermos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btAddModulo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtUFCD As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
