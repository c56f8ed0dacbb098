<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuInicio
    Inherits InovarMais.Core.Web.UserControlBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGAluno = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtOrdem = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSit = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGFaltas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAusencia = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ckbJF = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.ckbR = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.Panel3 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel5 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGModulos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtUFCD = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtUnidade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFIMod = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFJMod = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel4 = New Gizmox.WebGUI.Forms.Panel()
        Me.DGDisciplina = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDisciplina = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCarga = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorasEmFalta = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTotalRecup = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Panel6 = New Gizmox.WebGUI.Forms.Panel()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.cmbTurmas = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel8 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel1.SuspendLayout()
        CType(Me.DGAluno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.DGFaltas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.DGModulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.DGDisciplina, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DGAluno)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Panel1.DockPadding.All = 5
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Panel1.Size = New System.Drawing.Size(292, 368)
        Me.Panel1.TabIndex = 0
        '
        'DGAluno
        '
        Me.DGAluno.AllowDrag = False
        Me.DGAluno.AllowUserToAddRows = False
        Me.DGAluno.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGAluno.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtOrdem, Me.dgtNome, Me.dgtSit, Me.DataGridViewTextBoxColumn1})
        Me.DGAluno.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGAluno.Location = New System.Drawing.Point(5, 5)
        Me.DGAluno.Name = "DGAluno"
        Me.DGAluno.ReadOnly = True
        Me.DGAluno.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAluno.Size = New System.Drawing.Size(282, 358)
        Me.DGAluno.TabIndex = 0
        Me.DGAluno.UseInternalPaging = False
        '
        'dgtOrdem
        '
        DataGridViewCellStyle10.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtOrdem.DefaultCellStyle = DataGridViewCellStyle10
        Me.dgtOrdem.HeaderText = "N.º"
        Me.dgtOrdem.Name = "dgtOrdem"
        Me.dgtOrdem.ReadOnly = True
        Me.dgtOrdem.Width = 50
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        '
        'dgtSit
        '
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtSit.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtSit.HeaderText = "S"
        Me.dgtSit.Name = "dgtSit"
        Me.dgtSit.ReadOnly = True
        Me.dgtSit.ToolTipText = "Situação"
        Me.dgtSit.Width = 30
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle34.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle34
        Me.DataGridViewTextBoxColumn1.HeaderText = "%"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.ToolTipText = "% de faltas (Artigo 22.º da portaria n.º 283/2011)"
        Me.DataGridViewTextBoxColumn1.Width = 30
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DGFaltas)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Right
        Me.Panel2.DockPadding.All = 5
        Me.Panel2.Location = New System.Drawing.Point(764, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Panel2.Size = New System.Drawing.Size(236, 368)
        Me.Panel2.TabIndex = 0
        '
        'DGFaltas
        '
        Me.DGFaltas.AllowDrag = False
        Me.DGFaltas.AllowUserToAddRows = False
        Me.DGFaltas.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGFaltas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtData, Me.dgtAusencia, Me.ckbJF, Me.ckbR})
        Me.DGFaltas.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGFaltas.Location = New System.Drawing.Point(5, 5)
        Me.DGFaltas.Name = "DGFaltas"
        Me.DGFaltas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGFaltas.Size = New System.Drawing.Size(226, 358)
        Me.DGFaltas.TabIndex = 0
        Me.DGFaltas.UseInternalPaging = False
        '
        'dgtData
        '
        Me.dgtData.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle19
        Me.dgtData.HeaderText = "Data"
        Me.dgtData.Name = "dgtData"
        Me.dgtData.ReadOnly = True
        '
        'dgtAusencia
        '
        Me.dgtAusencia.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle20.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtAusencia.DefaultCellStyle = DataGridViewCellStyle20
        Me.dgtAusencia.HeaderText = "Aus"
        Me.dgtAusencia.Name = "dgtAusencia"
        Me.dgtAusencia.ReadOnly = True
        Me.dgtAusencia.ToolTipText = "Ausência"
        Me.dgtAusencia.Width = 50
        '
        'ckbJF
        '
        Me.ckbJF.HeaderText = "J"
        Me.ckbJF.Name = "ckbJF"
        Me.ckbJF.ToolTipText = "Justificada"
        Me.ckbJF.Width = 30
        '
        'ckbR
        '
        Me.ckbR.HeaderText = "R"
        Me.ckbR.Name = "ckbR"
        Me.ckbR.ToolTipText = "Recuperada"
        Me.ckbR.Width = 30
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(292, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(472, 368)
        Me.Panel3.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.DGModulos)
        Me.Panel5.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel5.DockPadding.All = 5
        Me.Panel5.Location = New System.Drawing.Point(0, 161)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Panel5.Size = New System.Drawing.Size(472, 207)
        Me.Panel5.TabIndex = 0
        '
        'DGModulos
        '
        Me.DGModulos.AllowDrag = False
        Me.DGModulos.AllowUserToAddRows = False
        Me.DGModulos.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGModulos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtUFCD, Me.dgtUnidade, Me.dgtFIMod, Me.dgtFJMod})
        Me.DGModulos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGModulos.Location = New System.Drawing.Point(5, 5)
        Me.DGModulos.Name = "DGModulos"
        Me.DGModulos.ReadOnly = True
        Me.DGModulos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGModulos.Size = New System.Drawing.Size(462, 197)
        Me.DGModulos.TabIndex = 0
        Me.DGModulos.UseInternalPaging = False
        '
        'dgtUFCD
        '
        DataGridViewCellStyle21.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtUFCD.DefaultCellStyle = DataGridViewCellStyle21
        Me.dgtUFCD.HeaderText = "UC/UFCD"
        Me.dgtUFCD.Name = "dgtUFCD"
        Me.dgtUFCD.ReadOnly = True
        '
        'dgtUnidade
        '
        Me.dgtUnidade.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtUnidade.HeaderText = "Designação"
        Me.dgtUnidade.Name = "dgtUnidade"
        Me.dgtUnidade.ReadOnly = True
        '
        'dgtFIMod
        '
        DataGridViewCellStyle22.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFIMod.DefaultCellStyle = DataGridViewCellStyle22
        Me.dgtFIMod.HeaderText = "FI"
        Me.dgtFIMod.Name = "dgtFIMod"
        Me.dgtFIMod.ReadOnly = True
        Me.dgtFIMod.Width = 30
        '
        'dgtFJMod
        '
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtFJMod.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtFJMod.HeaderText = "FJ"
        Me.dgtFJMod.Name = "dgtFJMod"
        Me.dgtFJMod.ReadOnly = True
        Me.dgtFJMod.Width = 30
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.DGDisciplina)
        Me.Panel4.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel4.DockPadding.All = 5
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New Gizmox.WebGUI.Forms.Padding(5)
        Me.Panel4.Size = New System.Drawing.Size(472, 161)
        Me.Panel4.TabIndex = 0
        '
        'DGDisciplina
        '
        Me.DGDisciplina.AllowDrag = False
        Me.DGDisciplina.AllowUserToAddRows = False
        Me.DGDisciplina.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGDisciplina.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDisciplina, Me.dgtCarga, Me.dgtHorasEmFalta, Me.dgtTotalRecup})
        Me.DGDisciplina.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGDisciplina.Location = New System.Drawing.Point(5, 5)
        Me.DGDisciplina.Name = "DGDisciplina"
        Me.DGDisciplina.ReadOnly = True
        Me.DGDisciplina.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDisciplina.Size = New System.Drawing.Size(462, 151)
        Me.DGDisciplina.TabIndex = 0
        Me.DGDisciplina.UseInternalPaging = False
        '
        'dgtDisciplina
        '
        Me.dgtDisciplina.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtDisciplina.HeaderText = "Área"
        Me.dgtDisciplina.Name = "dgtDisciplina"
        Me.dgtDisciplina.ReadOnly = True
        '
        'dgtCarga
        '
        DataGridViewCellStyle24.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCarga.DefaultCellStyle = DataGridViewCellStyle24
        Me.dgtCarga.HeaderText = "Carga (H)"
        Me.dgtCarga.Name = "dgtCarga"
        Me.dgtCarga.ReadOnly = True
        Me.dgtCarga.Width = 70
        '
        'dgtHorasEmFalta
        '
        DataGridViewCellStyle25.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasEmFalta.DefaultCellStyle = DataGridViewCellStyle25
        Me.dgtHorasEmFalta.HeaderText = "Faltas (H)"
        Me.dgtHorasEmFalta.Name = "dgtHorasEmFalta"
        Me.dgtHorasEmFalta.ReadOnly = True
        Me.dgtHorasEmFalta.Width = 70
        '
        'dgtTotalRecup
        '
        DataGridViewCellStyle26.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTotalRecup.DefaultCellStyle = DataGridViewCellStyle26
        Me.dgtTotalRecup.HeaderText = "Recup. (H)"
        Me.dgtTotalRecup.Name = "dgtTotalRecup"
        Me.dgtTotalRecup.ReadOnly = True
        Me.dgtTotalRecup.ToolTipText = "Total de horas recuperadas"
        Me.dgtTotalRecup.Width = 70
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Button1)
        Me.Panel6.Controls.Add(Me.cmbTurmas)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1000, 32)
        Me.Panel6.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(769, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(226, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Mostrar todas as faltas injustificadas"
        '
        'cmbTurmas
        '
        Me.cmbTurmas.AllowDrag = False
        Me.cmbTurmas.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTurmas.FormattingEnabled = True
        Me.cmbTurmas.Location = New System.Drawing.Point(84, 7)
        Me.cmbTurmas.Name = "cmbTurmas"
        Me.cmbTurmas.Size = New System.Drawing.Size(209, 21)
        Me.cmbTurmas.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Turma"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Panel3)
        Me.Panel8.Controls.Add(Me.Panel1)
        Me.Panel8.Controls.Add(Me.Panel2)
        Me.Panel8.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 32)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1000, 368)
        Me.Panel8.TabIndex = 1
        '
        'MenuInicio
        '
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Panel6)
        Me.Size = New System.Drawing.Size(1000, 400)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGAluno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.DGFaltas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.DGModulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.DGDisciplina, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DGAluno As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtOrdem As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSit As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DGFaltas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents Panel3 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel5 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DGModulos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents Panel4 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DGDisciplina As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAusencia As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtUFCD As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtUnidade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFIMod As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtFJMod As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDisciplina As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCarga As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel6 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbTurmas As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel8 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ckbJF As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtHorasEmFalta As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ckbR As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgtTotalRecup As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
End Class
