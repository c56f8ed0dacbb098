<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuSumariosAulas
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Win Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Win Form Designer
    'It can be modified using the Win Form Designer.  
    'Do not modify it using the code editor.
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
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Me.DGHorasPorAluno = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNome = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorasDePresenca = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHorasAcumuladas = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtFalta = New Gizmox.WebGUI.Forms.DataGridViewButtonColumn()
        Me.ckbFalta = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.btNovo = New Gizmox.WebGUI.Forms.Button()
        Me.btApagar = New Gizmox.WebGUI.Forms.Button()
        Me.DGSumarios = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTextoSumario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgt_DuracaoSumario_HorasAcumuladas = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEspaco = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGListaAreas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNomeArea = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtCargaHoraria = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lblLegenda = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.BarraImpressoes1 = New EducacaoFormacaoAdultos.BarraImpressoes()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Panel2.SuspendLayout()
        CType(Me.DGHorasPorAluno, System.ComponentModel.ISupportInitialize).BeginInit()
        Panel1.SuspendLayout()
        CType(Me.DGSumarios, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGListaAreas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Panel2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom), Gizmox.WebGUI.Forms.AnchorStyles)
        Panel2.BorderStyle = CType(3, Gizmox.WebGUI.Forms.BorderStyle)
        Panel2.Controls.Add(Me.DGHorasPorAluno)
        Panel2.Location = New System.Drawing.Point(588, 19)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(382, 292)
        Panel2.TabIndex = 0
        '
        'DGHorasPorAluno
        '
        Me.DGHorasPorAluno.AllowDrag = False
        Me.DGHorasPorAluno.AllowUserToAddRows = False
        Me.DGHorasPorAluno.AllowUserToResizeColumns = False
        Me.DGHorasPorAluno.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType((CType(240, Byte)), Integer), CType((CType(240, Byte)), Integer), CType((CType(240, Byte)), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGHorasPorAluno.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGHorasPorAluno.BackgroundColor = System.Drawing.Color.White
        Me.DGHorasPorAluno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGHorasPorAluno.BorderStyle = CType(2, Gizmox.WebGUI.Forms.BorderStyle)
        Me.DGHorasPorAluno.CellBorderStyle = CType(4, Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle)
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGHorasPorAluno.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGHorasPorAluno.ColumnHeadersHeight = 26
        Me.DGHorasPorAluno.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtProcesso, Me.dgtNome, Me.dgtHorasDePresenca, Me.dgtHorasAcumuladas, Me.dgtFalta, Me.ckbFalta, Me.DataGridViewTextBoxColumn2})
        Me.DGHorasPorAluno.Dock = CType(1, Gizmox.WebGUI.Forms.DockStyle)
        Me.DGHorasPorAluno.Location = New System.Drawing.Point(0, 0)
        Me.DGHorasPorAluno.Name = "DGHorasPorAluno"
        Me.DGHorasPorAluno.RowHeadersVisible = False
        Me.DGHorasPorAluno.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGHorasPorAluno.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGHorasPorAluno.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGHorasPorAluno.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGHorasPorAluno.SelectionMode = CType(2, Gizmox.WebGUI.Forms.DataGridViewSelectionMode)
        Me.DGHorasPorAluno.Size = New System.Drawing.Size(382, 292)
        Me.DGHorasPorAluno.TabIndex = 0
        Me.DGHorasPorAluno.UseInternalPaging = False
        '
        'dgtProcesso
        '
        Me.dgtProcesso.AutoSizeMode = CType(1, Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtProcesso.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProcesso.HeaderText = "Proc"
        Me.dgtProcesso.Name = "dgtProcesso"
        Me.dgtProcesso.ReadOnly = True
        Me.dgtProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProcesso.Width = 45
        '
        'dgtNome
        '
        Me.dgtNome.AutoSizeMode = CType(1, Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtNome.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNome.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNome.HeaderText = "Nome"
        Me.dgtNome.Name = "dgtNome"
        Me.dgtNome.ReadOnly = True
        Me.dgtNome.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNome.Width = 187
        '
        'dgtHorasDePresenca
        '
        Me.dgtHorasDePresenca.AutoSizeMode = CType(1, Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasDePresenca.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtHorasDePresenca.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHorasDePresenca.HeaderText = "P"
        Me.dgtHorasDePresenca.Name = "dgtHorasDePresenca"
        Me.dgtHorasDePresenca.ReadOnly = True
        Me.dgtHorasDePresenca.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtHorasDePresenca.ToolTipText = "Presença"
        Me.dgtHorasDePresenca.Width = 50
        '
        'dgtHorasAcumuladas
        '
        Me.dgtHorasAcumuladas.AutoSizeMode = CType(1, Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHorasAcumuladas.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtHorasAcumuladas.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHorasAcumuladas.HeaderText = "A"
        Me.dgtHorasAcumuladas.Name = "dgtHorasAcumuladas"
        Me.dgtHorasAcumuladas.ReadOnly = True
        Me.dgtHorasAcumuladas.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtHorasAcumuladas.ToolTipText = "Ausência"
        Me.dgtHorasAcumuladas.Width = 50
        '
        'dgtFalta
        '
        Me.dgtFalta.HeaderText = "F"
        Me.dgtFalta.Name = "dgtFalta"
        Me.dgtFalta.Text = "F"
        Me.dgtFalta.ToolTipText = "Marcar falta com duração máxima"
        Me.dgtFalta.Visible = False
        Me.dgtFalta.Width = 30
        '
        'ckbFalta
        '
        Me.ckbFalta.HeaderText = "F"
        Me.ckbFalta.Name = "ckbFalta"
        Me.ckbFalta.ToolTipText = "Marcar falta com duração máxima"
        Me.ckbFalta.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = " "
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 18
        '
        'Panel1
        '
        Panel1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom), Gizmox.WebGUI.Forms.AnchorStyles)
        Panel1.BorderStyle = CType(3, Gizmox.WebGUI.Forms.BorderStyle)
        Panel1.Controls.Add(Me.btNovo)
        Panel1.Controls.Add(Me.btApagar)
        Panel1.Controls.Add(Me.DGSumarios)
        Panel1.Location = New System.Drawing.Point(254, 19)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(326, 292)
        Panel1.TabIndex = 0
        '
        'btNovo
        '
        Me.btNovo.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btNovo.BackColor = System.Drawing.Color.White
        Me.btNovo.CustomTemplate = "BtAdicionar_Style"
        Me.btNovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovo.ForeColor = System.Drawing.Color.Blue
        Me.btNovo.Location = New System.Drawing.Point(280, 1)
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(23, 25)
        Me.btNovo.TabIndex = 2
        Me.btNovo.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovo, "Adicionar Sumário")
        '
        'btApagar
        '
        Me.btApagar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btApagar.BackColor = System.Drawing.Color.White
        Me.btApagar.CustomTemplate = "BtApagar_Style"
        Me.btApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagar.ForeColor = System.Drawing.Color.Blue
        Me.btApagar.Location = New System.Drawing.Point(302, 1)
        Me.btApagar.Name = "btApagar"
        Me.btApagar.Size = New System.Drawing.Size(23, 25)
        Me.btApagar.TabIndex = 1
        Me.btApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagar, "Apagar Sumário")
        '
        'DGSumarios
        '
        Me.DGSumarios.AllowDrag = False
        Me.DGSumarios.AllowUserToAddRows = False
        Me.DGSumarios.AllowUserToResizeColumns = False
        Me.DGSumarios.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGSumarios.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DGSumarios.BackgroundColor = System.Drawing.Color.White
        Me.DGSumarios.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGSumarios.BorderStyle = CType(2, Gizmox.WebGUI.Forms.BorderStyle)
        Me.DGSumarios.CellBorderStyle = CType(4, Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle)
        DataGridViewCellStyle9.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGSumarios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.DGSumarios.ColumnHeadersHeight = 26
        Me.DGSumarios.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao, Me.dgtTextoSumario, Me.dgt_DuracaoSumario_HorasAcumuladas, Me.dgtEspaco})
        Me.DGSumarios.Dock = CType(1, Gizmox.WebGUI.Forms.DockStyle)
        Me.DGSumarios.Location = New System.Drawing.Point(0, 0)
        Me.DGSumarios.Name = "DGSumarios"
        Me.DGSumarios.ReadOnly = True
        Me.DGSumarios.RowHeadersVisible = False
        Me.DGSumarios.RowHeadersWidth = 50
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGSumarios.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGSumarios.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGSumarios.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGSumarios.SelectionMode = CType(2, Gizmox.WebGUI.Forms.DataGridViewSelectionMode)
        Me.DGSumarios.Size = New System.Drawing.Size(326, 292)
        Me.DGSumarios.TabIndex = 0
        Me.DGSumarios.UseInternalPaging = False
        '
        'dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao
        '
        Me.dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao.AutoSizeMode = CType(1, Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao.HeaderText = "Data"
        Me.dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao.Name = "dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao"
        Me.dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao.ReadOnly = True
        Me.dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao.Width = 70
        '
        'dgtTextoSumario
        '
        Me.dgtTextoSumario.AutoSizeMode = CType(1, Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtTextoSumario.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgtTextoSumario.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTextoSumario.HeaderText = "Sumário"
        Me.dgtTextoSumario.Name = "dgtTextoSumario"
        Me.dgtTextoSumario.ReadOnly = True
        Me.dgtTextoSumario.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTextoSumario.Width = 174
        '
        'dgt_DuracaoSumario_HorasAcumuladas
        '
        Me.dgt_DuracaoSumario_HorasAcumuladas.AutoSizeMode = CType(1, Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle13.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgt_DuracaoSumario_HorasAcumuladas.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgt_DuracaoSumario_HorasAcumuladas.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgt_DuracaoSumario_HorasAcumuladas.HeaderText = "Horas"
        Me.dgt_DuracaoSumario_HorasAcumuladas.Name = "dgt_DuracaoSumario_HorasAcumuladas"
        Me.dgt_DuracaoSumario_HorasAcumuladas.ReadOnly = True
        Me.dgt_DuracaoSumario_HorasAcumuladas.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgt_DuracaoSumario_HorasAcumuladas.Width = 50
        '
        'dgtEspaco
        '
        Me.dgtEspaco.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEspaco.HeaderText = " "
        Me.dgtEspaco.Name = "dgtEspaco"
        Me.dgtEspaco.ReadOnly = True
        Me.dgtEspaco.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtEspaco.Width = 40
        '
        'DGListaAreas
        '
        Me.DGListaAreas.AllowDrag = False
        Me.DGListaAreas.AllowUserToAddRows = False
        Me.DGListaAreas.AllowUserToDeleteRows = False
        Me.DGListaAreas.AllowUserToResizeColumns = False
        Me.DGListaAreas.AllowUserToResizeRows = False
        Me.DGListaAreas.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.DGListaAreas.BackgroundColor = System.Drawing.Color.White
        Me.DGListaAreas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGListaAreas.BorderStyle = CType(2, Gizmox.WebGUI.Forms.BorderStyle)
        Me.DGListaAreas.CellBorderStyle = CType(4, Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle)
        DataGridViewCellStyle14.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListaAreas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.DGListaAreas.ColumnHeadersHeight = 26
        Me.DGListaAreas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNomeArea, Me.dgtCargaHoraria, Me.DataGridViewTextBoxColumn1})
        Me.DGListaAreas.Location = New System.Drawing.Point(13, 19)
        Me.DGListaAreas.Name = "DGListaAreas"
        Me.DGListaAreas.ReadOnly = True
        Me.DGListaAreas.RowHeadersVisible = False
        Me.DGListaAreas.RowHeadersWidth = 50
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle15.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListaAreas.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.DGListaAreas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListaAreas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListaAreas.SelectionMode = CType(2, Gizmox.WebGUI.Forms.DataGridViewSelectionMode)
        Me.DGListaAreas.Size = New System.Drawing.Size(234, 292)
        Me.DGListaAreas.TabIndex = 0
        Me.DGListaAreas.UseInternalPaging = False
        '
        'dgtNomeArea
        '
        Me.dgtNomeArea.AutoSizeMode = CType(1, Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode)
        DataGridViewCellStyle16.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle16.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 2, 0)
        Me.dgtNomeArea.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgtNomeArea.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNomeArea.HeaderText = "Unidade"
        Me.dgtNomeArea.Name = "dgtNomeArea"
        Me.dgtNomeArea.ReadOnly = True
        Me.dgtNomeArea.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNomeArea.Width = 190
        '
        'dgtCargaHoraria
        '
        DataGridViewCellStyle17.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtCargaHoraria.DefaultCellStyle = DataGridViewCellStyle17
        Me.dgtCargaHoraria.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCargaHoraria.HeaderText = "H"
        Me.dgtCargaHoraria.Name = "dgtCargaHoraria"
        Me.dgtCargaHoraria.ReadOnly = True
        Me.dgtCargaHoraria.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtCargaHoraria.Width = 25
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = " "
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 18
        '
        'lblLegenda
        '
        Me.lblLegenda.Dock = CType(1, Gizmox.WebGUI.Forms.DockStyle)
        Me.lblLegenda.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLegenda.Location = New System.Drawing.Point(256, 0)
        Me.lblLegenda.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.lblLegenda.Name = "lblLegenda"
        Me.lblLegenda.Size = New System.Drawing.Size(722, 30)
        Me.lblLegenda.TabIndex = 0
        Me.lblLegenda.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = CType(1, Gizmox.WebGUI.Forms.AutoValidate)
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = CType(2, Gizmox.WebGUI.Forms.DockStyle)
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 327)
        Me.BarraImpressoes1.Name = "BarraImpressoes1"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(986, 23)
        Me.BarraImpressoes1.TabIndex = 1
        '
        'MenuSumariosAulas
        '
        Me.Controls.Add(Me.BarraImpressoes1)
        Me.Controls.Add(Panel2)
        Me.Controls.Add(Panel1)
        Me.Controls.Add(Me.DGListaAreas)
        Me.Size = New System.Drawing.Size(986, 350)
        Panel2.ResumeLayout(False)
        CType(Me.DGHorasPorAluno, System.ComponentModel.ISupportInitialize).EndInit()
        Panel1.ResumeLayout(False)
        CType(Me.DGSumarios, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGListaAreas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btNovo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGSumarios As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgt_DataSumario_HoraInicio_HoraTermo_DataGravacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTextoSumario As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgt_DuracaoSumario_HorasAcumuladas As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGHorasPorAluno As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNome As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorasDePresenca As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHorasAcumuladas As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGListaAreas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNomeArea As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEspaco As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblLegenda As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dgtCargaHoraria As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BarraImpressoes1 As BarraImpressoes
    Friend WithEvents dgtFalta As Gizmox.WebGUI.Forms.DataGridViewButtonColumn
    Friend WithEvents ckbFalta As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn

End Class
