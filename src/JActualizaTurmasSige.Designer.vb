<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JActualizaTurmasSige
    Inherits InovarMais.Core.Web.FormBase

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
        Dim lblEscola As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.cmdAnulaTurmas = New Gizmox.WebGUI.Forms.Button()
        Me.cmdGo = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.chkTodos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtAbreviatura = New Gizmox.WebGUI.Forms.TextBox()
        Me.DGEscolas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtTurma = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSeleccionar = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.cmbEscola = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ckbAtualizarFoto = New Gizmox.WebGUI.Forms.CheckBox()
        CType(Me.DGEscolas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblEscola
        '
        lblEscola.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblEscola.Location = New System.Drawing.Point(12, 12)
        lblEscola.Name = "lblEscola"
        lblEscola.Size = New System.Drawing.Size(57, 15)
        lblEscola.TabIndex = 2
        lblEscola.Text = "Escola"
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(12, 42)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(135, 16)
        Label1.TabIndex = 2
        Label1.Text = "Abreviatura da Escola"
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.Location = New System.Drawing.Point(30, 280)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(364, 28)
        Label2.TabIndex = 2
        Label2.Text = "(se o servidor for lento aconselhamos que façam a exportação Turma a Turma a fim " & _
            "de evitar problemas de Time-Out)"
        '
        'cmdAnulaTurmas
        '
        Me.cmdAnulaTurmas.BackColor = System.Drawing.Color.White
        Me.cmdAnulaTurmas.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAnulaTurmas.ForeColor = System.Drawing.Color.Blue
        Me.cmdAnulaTurmas.Location = New System.Drawing.Point(9, 358)
        Me.cmdAnulaTurmas.Name = "cmdAnulaTurmas"
        Me.cmdAnulaTurmas.Size = New System.Drawing.Size(286, 25)
        Me.cmdAnulaTurmas.TabIndex = 2
        Me.cmdAnulaTurmas.Text = "Colocar Todos os alunos sem Turma (no S.I.G.E.)"
        Me.cmdAnulaTurmas.Visible = False
        '
        'cmdGo
        '
        Me.cmdGo.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmdGo.BackColor = System.Drawing.Color.White
        Me.cmdGo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGo.ForeColor = System.Drawing.Color.Blue
        Me.cmdGo.Location = New System.Drawing.Point(390, 358)
        Me.cmdGo.Name = "cmdGo"
        Me.cmdGo.Size = New System.Drawing.Size(31, 25)
        Me.cmdGo.TabIndex = 2
        Me.cmdGo.Text = "OK"
        '
        'chkTodos
        '
        Me.chkTodos.Location = New System.Drawing.Point(329, 61)
        Me.chkTodos.Name = "chkTodos"
        Me.chkTodos.Size = New System.Drawing.Size(27, 19)
        Me.chkTodos.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.chkTodos, "Seleccionar Todas as Escolas")
        '
        'txtAbreviatura
        '
        Me.txtAbreviatura.AllowDrag = False
        Me.txtAbreviatura.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.txtAbreviatura.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtAbreviatura.ForeColor = System.Drawing.Color.DimGray
        Me.txtAbreviatura.Location = New System.Drawing.Point(153, 38)
        Me.txtAbreviatura.MaxLength = 50
        Me.txtAbreviatura.Name = "txtAbreviatura"
        Me.txtAbreviatura.Size = New System.Drawing.Size(264, 20)
        Me.txtAbreviatura.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtAbreviatura, "Abreviatura do nome da Escola para a Turma (no SIGE)")
        '
        'DGEscolas
        '
        Me.DGEscolas.AllowDrag = False
        Me.DGEscolas.AllowUserToAddRows = False
        Me.DGEscolas.AllowUserToDeleteRows = False
        Me.DGEscolas.AllowUserToResizeColumns = False
        Me.DGEscolas.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEscolas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGEscolas.BackgroundColor = System.Drawing.Color.White
        Me.DGEscolas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGEscolas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGEscolas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEscolas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGEscolas.ColumnHeadersHeight = 26
        Me.DGEscolas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtTurma, Me.dgtSeleccionar})
        Me.DGEscolas.Location = New System.Drawing.Point(33, 80)
        Me.DGEscolas.Name = "DGEscolas"
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEscolas.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DGEscolas.RowHeadersVisible = False
        Me.DGEscolas.RowHeadersWidth = 50
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGEscolas.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGEscolas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEscolas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGEscolas.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGEscolas.Size = New System.Drawing.Size(361, 200)
        Me.DGEscolas.TabIndex = 1
        '
        'dgtTurma
        '
        Me.dgtTurma.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(2, 0, 0, 0)
        Me.dgtTurma.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtTurma.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTurma.HeaderText = "Nome da Turma"
        Me.dgtTurma.Name = "dgtTurma"
        Me.dgtTurma.ReadOnly = True
        Me.dgtTurma.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTurma.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTurma.Width = 260
        '
        'dgtSeleccionar
        '
        Me.dgtSeleccionar.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtSeleccionar.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtSeleccionar.HeaderText = "Selecionar"
        Me.dgtSeleccionar.Name = "dgtSeleccionar"
        Me.dgtSeleccionar.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtSeleccionar.Width = 90
        '
        'cmbEscola
        '
        Me.cmbEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbEscola.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbEscola.ForeColor = System.Drawing.Color.DimGray
        Me.cmbEscola.Location = New System.Drawing.Point(59, 9)
        Me.cmbEscola.Name = "cmbEscola"
        Me.cmbEscola.Size = New System.Drawing.Size(358, 21)
        Me.cmbEscola.TabIndex = 0
        '
        'ckbAtualizarFoto
        '
        Me.ckbAtualizarFoto.AutoSize = True
        Me.ckbAtualizarFoto.Location = New System.Drawing.Point(15, 331)
        Me.ckbAtualizarFoto.Name = "ckbAtualizarFoto"
        Me.ckbAtualizarFoto.Size = New System.Drawing.Size(173, 17)
        Me.ckbAtualizarFoto.TabIndex = 3
        Me.ckbAtualizarFoto.Text = "Atualizar fotografia dos alunos"
        '
        'JActualizaTurmasSige
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.ckbAtualizarFoto)
        Me.Controls.Add(Me.cmdGo)
        Me.Controls.Add(Me.cmdAnulaTurmas)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.DGEscolas)
        Me.Controls.Add(Me.txtAbreviatura)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.cmbEscola)
        Me.Controls.Add(lblEscola)
        Me.Controls.Add(Me.chkTodos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(430, 392)
        Me.Text = "ATUALIZAR DADOS DOS ALUNOS/TURMAS NO PROGRAMA S.I.G.E."
        CType(Me.DGEscolas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdGo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents cmdAnulaTurmas As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGEscolas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtTurma As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSeleccionar As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents chkTodos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents cmbEscola As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtAbreviatura As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ckbAtualizarFoto As Gizmox.WebGUI.Forms.CheckBox
End Class
