<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuCargaHoraria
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

    'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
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
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.DGCargas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtCurso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTurma = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDisciplina = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCargaHoraria = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtPkDisciplina = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtPkTurma = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtPkRegisto = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGProfessores = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNomeProfessor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.BarraImpressoes1 = New BarraImpressoes()
        CType(Me.DGCargas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGProfessores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.DGCargas, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.DGProfessores, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.BarraImpressoes1, 0, 4)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 16.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(986, 350)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'DGCargas
        '
        Me.DGCargas.AllowDrag = False
        Me.DGCargas.AllowUserToAddRows = False
        Me.DGCargas.AllowUserToDeleteRows = False
        Me.DGCargas.AllowUserToResizeColumns = False
        Me.DGCargas.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGCargas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGCargas.BackgroundColor = System.Drawing.Color.White
        Me.DGCargas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.WhiteSmoke, System.Drawing.Color))
        Me.DGCargas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGCargas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGCargas.ColumnHeadersHeight = 26
        Me.DGCargas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCurso, Me.dgtTurma, Me.dgtDisciplina, Me.dgtCargaHoraria, Me.DataGridViewTextBoxColumn1, Me.dgtPkDisciplina, Me.dgtPkTurma, Me.dgtPkRegisto})
        Me.DGCargas.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGCargas.Location = New System.Drawing.Point(218, 8)
        Me.DGCargas.Name = "DGCargas"
        Me.DGCargas.ReadOnly = True
        Me.DGCargas.RowHeadersVisible = False
        Me.DGCargas.RowHeadersWidth = 50
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGCargas.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.TableLayoutPanel1.SetRowSpan(Me.DGCargas, 2)
        Me.DGCargas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGCargas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Both
        Me.DGCargas.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGCargas.Size = New System.Drawing.Size(760, 309)
        Me.DGCargas.TabIndex = 0
        '
        'dgtCurso
        '
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCurso.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtCurso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCurso.HeaderText = "Curso"
        Me.dgtCurso.Name = "dgtCurso"
        Me.dgtCurso.ReadOnly = True
        Me.dgtCurso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCurso.Width = 168
        '
        'dgtTurma
        '
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTurma.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtTurma.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTurma.HeaderText = "Turma"
        Me.dgtTurma.Name = "dgtTurma"
        Me.dgtTurma.ReadOnly = True
        Me.dgtTurma.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTurma.Width = 200
        '
        'dgtDisciplina
        '
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtDisciplina.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtDisciplina.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDisciplina.HeaderText = "Disciplina"
        Me.dgtDisciplina.Name = "dgtDisciplina"
        Me.dgtDisciplina.ReadOnly = True
        Me.dgtDisciplina.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDisciplina.Width = 292
        '
        'dgtCargaHoraria
        '
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCargaHoraria.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtCargaHoraria.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCargaHoraria.HeaderText = "Carga Horária"
        Me.dgtCargaHoraria.Name = "dgtCargaHoraria"
        Me.dgtCargaHoraria.ReadOnly = True
        Me.dgtCargaHoraria.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.Width = 18
        '
        'dgtPkDisciplina
        '
        Me.dgtPkDisciplina.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtPkDisciplina.Name = "dgtPkDisciplina"
        Me.dgtPkDisciplina.ReadOnly = True
        Me.dgtPkDisciplina.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtPkDisciplina.Visible = False
        '
        'dgtPkTurma
        '
        Me.dgtPkTurma.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtPkTurma.Name = "dgtPkTurma"
        Me.dgtPkTurma.ReadOnly = True
        Me.dgtPkTurma.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtPkTurma.Visible = False
        '
        'dgtPkRegisto
        '
        Me.dgtPkRegisto.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtPkRegisto.Name = "dgtPkRegisto"
        Me.dgtPkRegisto.ReadOnly = True
        Me.dgtPkRegisto.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtPkRegisto.Visible = False
        '
        'DGProfessores
        '
        Me.DGProfessores.AllowDrag = False
        Me.DGProfessores.AllowUserToAddRows = False
        Me.DGProfessores.AllowUserToDeleteRows = False
        Me.DGProfessores.AllowUserToResizeColumns = False
        Me.DGProfessores.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGProfessores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGProfessores.BackgroundColor = System.Drawing.Color.White
        Me.DGProfessores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(CType(System.Drawing.Color.WhiteSmoke, System.Drawing.Color))
        Me.DGProfessores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.DGProfessores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGProfessores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGProfessores.ColumnHeadersHeight = 26
        Me.DGProfessores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNomeProfessor})
        Me.DGProfessores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGProfessores.Location = New System.Drawing.Point(8, 8)
        Me.DGProfessores.Name = "DGProfessores"
        Me.DGProfessores.ReadOnly = True
        Me.DGProfessores.RowHeadersVisible = False
        Me.DGProfessores.RowHeadersWidth = 50
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGProfessores.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.TableLayoutPanel1.SetRowSpan(Me.DGProfessores, 2)
        Me.DGProfessores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGProfessores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Both
        Me.DGProfessores.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGProfessores.Size = New System.Drawing.Size(194, 309)
        Me.DGProfessores.TabIndex = 0
        '
        'dgtNomeProfessor
        '
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNomeProfessor.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgtNomeProfessor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNomeProfessor.HeaderText = "Nome Professor"
        Me.dgtNomeProfessor.Name = "dgtNomeProfessor"
        Me.dgtNomeProfessor.ReadOnly = True
        Me.dgtNomeProfessor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNomeProfessor.Width = 200
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnableAllowNextUserControlFocus
        Me.TableLayoutPanel1.SetColumnSpan(Me.BarraImpressoes1, 6)
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 325)
        Me.BarraImpressoes1.Name = "BarraImpressoes1"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(986, 25)
        Me.BarraImpressoes1.TabIndex = 0
        '
        'MenuCargaHoraria
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(986, 350)
        CType(Me.DGCargas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGProfessores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents DGCargas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents DGProfessores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNomeProfessor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCurso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTurma As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtCargaHoraria As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDisciplina As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtPkDisciplina As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtPkTurma As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtPkRegisto As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BarraImpressoes1 As BarraImpressoes

End Class
