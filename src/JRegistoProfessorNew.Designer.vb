<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRegistoProfessorNew
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.LblTurma = New Gizmox.WebGUI.Forms.Label()
        Me.LblNomeArea = New Gizmox.WebGUI.Forms.Label()
        Me.DGRegistoProfessor = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataInicio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDataFim = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckbActivo = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.BtNovo = New Gizmox.WebGUI.Forms.Button()
        Me.BtApagar = New Gizmox.WebGUI.Forms.Button()
        Me.BTVoltarATras = New Gizmox.WebGUI.Forms.Button()
        Me.chkActivo = New Gizmox.WebGUI.Forms.CheckBox()
        Me.PADados = New Gizmox.WebGUI.Forms.Panel()
        Me.mskDataFim = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.mskDataInicio = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.CmbProfessor = New Gizmox.WebGUI.Forms.ComboBox()
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        CType(Me.DGRegistoProfessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PADados, Gizmox.WebGUI.Forms.Control).SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        DirectCast(Label6, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DirectCast(Label6, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(154, 34)
        DirectCast(Label6, Gizmox.WebGUI.Forms.Control).Name = "Label6"
        DirectCast(Label6, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(31, 23)
        DirectCast(Label6, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Label6.Text = "Fim"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        DirectCast(Label5, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DirectCast(Label5, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(3, 34)
        DirectCast(Label5, Gizmox.WebGUI.Forms.Control).Name = "Label5"
        DirectCast(Label5, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(40, 23)
        DirectCast(Label5, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Label5.Text = "Início"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        DirectCast(Label3, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DirectCast(Label3, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(4, 1)
        DirectCast(Label3, Gizmox.WebGUI.Forms.Control).Name = "Label3"
        DirectCast(Label3, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(54, 23)
        DirectCast(Label3, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Label3.Text = "Docente"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        DirectCast(Label1, Gizmox.WebGUI.Forms.Control).Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        DirectCast(Label1, Gizmox.WebGUI.Forms.Control).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DirectCast(Label1, Gizmox.WebGUI.Forms.Control).Location = New System.Drawing.Point(12, 9)
        DirectCast(Label1, Gizmox.WebGUI.Forms.Control).Name = "Label1"
        DirectCast(Label1, Gizmox.WebGUI.Forms.Control).Size = New System.Drawing.Size(47, 23)
        DirectCast(Label1, Gizmox.WebGUI.Forms.Control).TabIndex = 0
        Label1.Text = "Turma"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTurma
        '
        Me.LblTurma.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.LblTurma.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTurma.Location = New System.Drawing.Point(70, 9)
        Me.LblTurma.Name = "LblTurma"
        Me.LblTurma.Size = New System.Drawing.Size(83, 23)
        Me.LblTurma.TabIndex = 0
        Me.LblTurma.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblNomeArea
        '
        Me.LblNomeArea.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.LblNomeArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNomeArea.Location = New System.Drawing.Point(180, 9)
        Me.LblNomeArea.Name = "LblNomeArea"
        Me.LblNomeArea.Size = New System.Drawing.Size(361, 23)
        Me.LblNomeArea.TabIndex = 0
        Me.LblNomeArea.Text = "Nome da Área"
        Me.LblNomeArea.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGRegistoProfessor
        '
        Me.DGRegistoProfessor.AllowDrag = False
        Me.DGRegistoProfessor.AllowUserToAddRows = False
        Me.DGRegistoProfessor.AllowUserToDeleteRows = False
        Me.DGRegistoProfessor.AllowUserToResizeColumns = False
        Me.DGRegistoProfessor.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRegistoProfessor.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGRegistoProfessor.BackgroundColor = System.Drawing.Color.White
        Me.DGRegistoProfessor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGRegistoProfessor.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGRegistoProfessor.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGRegistoProfessor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGRegistoProfessor.ColumnHeadersHeight = 26
        Me.DGRegistoProfessor.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDocente, Me.dgtDataInicio, Me.dgtDataFim, Me.dgckbActivo})
        Me.DGRegistoProfessor.Location = New System.Drawing.Point(13, 36)
        Me.DGRegistoProfessor.Name = "DGRegistoProfessor"
        Me.DGRegistoProfessor.ReadOnly = True
        Me.DGRegistoProfessor.RowHeadersVisible = False
        Me.DGRegistoProfessor.RowHeadersWidth = 50
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGRegistoProfessor.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGRegistoProfessor.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGRegistoProfessor.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGRegistoProfessor.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGRegistoProfessor.Size = New System.Drawing.Size(528, 126)
        Me.DGRegistoProfessor.TabIndex = 0
        '
        'dgtDocente
        '
        DirectCast(Me.dgtDocente, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DirectCast(Me.dgtDocente, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Docente"
        DirectCast(Me.dgtDocente, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "dgtDocente"
        DirectCast(Me.dgtDocente, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = True
        DirectCast(Me.dgtDocente, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DirectCast(Me.dgtDocente, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 300
        '
        'dgtDataInicio
        '
        DirectCast(Me.dgtDataInicio, Gizmox.WebGUI.Forms.DataGridViewColumn).AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DirectCast(Me.dgtDataInicio, Gizmox.WebGUI.Forms.DataGridViewColumn).DefaultCellStyle = DataGridViewCellStyle6
        DirectCast(Me.dgtDataInicio, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DirectCast(Me.dgtDataInicio, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Início"
        DirectCast(Me.dgtDataInicio, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "dgtDataInicio"
        DirectCast(Me.dgtDataInicio, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = True
        DirectCast(Me.dgtDataInicio, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DirectCast(Me.dgtDataInicio, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 80
        '
        'dgtDataFim
        '
        DirectCast(Me.dgtDataFim, Gizmox.WebGUI.Forms.DataGridViewColumn).AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DirectCast(Me.dgtDataFim, Gizmox.WebGUI.Forms.DataGridViewColumn).DefaultCellStyle = DataGridViewCellStyle7
        DirectCast(Me.dgtDataFim, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DirectCast(Me.dgtDataFim, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Fim"
        DirectCast(Me.dgtDataFim, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "dgtDataFim"
        DirectCast(Me.dgtDataFim, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = True
        DirectCast(Me.dgtDataFim, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DirectCast(Me.dgtDataFim, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 80
        '
        'dgckbActivo
        '
        DirectCast(Me.dgckbActivo, Gizmox.WebGUI.Forms.DataGridViewColumn).AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DirectCast(Me.dgckbActivo, Gizmox.WebGUI.Forms.DataGridViewBand).DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DirectCast(Me.dgckbActivo, Gizmox.WebGUI.Forms.DataGridViewColumn).HeaderText = "Ativo"
        DirectCast(Me.dgckbActivo, Gizmox.WebGUI.Forms.DataGridViewColumn).Name = "dgckbActivo"
        DirectCast(Me.dgckbActivo, Gizmox.WebGUI.Forms.DataGridViewColumn).ReadOnly = True
        DirectCast(Me.dgckbActivo, Gizmox.WebGUI.Forms.DataGridViewColumn).Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DirectCast(Me.dgckbActivo, Gizmox.WebGUI.Forms.DataGridViewColumn).Width = 70
        '
        'BtGravar
        '
        DirectCast(Me.BtGravar, Gizmox.WebGUI.Forms.ButtonBase).BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.Blue
        Me.BtGravar.Location = New System.Drawing.Point(499, 32)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'BtNovo
        '
        DirectCast(Me.BtNovo, Gizmox.WebGUI.Forms.ButtonBase).BackColor = System.Drawing.Color.White
        Me.BtNovo.CustomTemplate = "BtAdicionar_Style"
        Me.BtNovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtNovo.ForeColor = System.Drawing.Color.Blue
        Me.BtNovo.Location = New System.Drawing.Point(267, 37)
        Me.BtNovo.Name = "BtNovo"
        Me.BtNovo.Size = New System.Drawing.Size(23, 25)
        Me.BtNovo.TabIndex = 0
        Me.BtNovo.Text = "+"
        Me.ToolTip1.SetToolTip(Me.BtNovo, "Registar Professor")
        '
        'BtApagar
        '
        DirectCast(Me.BtApagar, Gizmox.WebGUI.Forms.ButtonBase).BackColor = System.Drawing.Color.White
        Me.BtApagar.CustomTemplate = "BtApagar_Style"
        Me.BtApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtApagar.ForeColor = System.Drawing.Color.Blue
        Me.BtApagar.Location = New System.Drawing.Point(289, 37)
        Me.BtApagar.Name = "BtApagar"
        Me.BtApagar.Size = New System.Drawing.Size(23, 25)
        Me.BtApagar.TabIndex = 0
        Me.BtApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.BtApagar, "Apagar Professor")
        '
        'BTVoltarATras
        '
        DirectCast(Me.BTVoltarATras, Gizmox.WebGUI.Forms.ButtonBase).BackColor = System.Drawing.Color.White
        Me.BTVoltarATras.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BTVoltarATras.ForeColor = System.Drawing.Color.Blue
        Me.BTVoltarATras.Location = New System.Drawing.Point(477, 32)
        Me.BTVoltarATras.Name = "BTVoltarATras"
        Me.BTVoltarATras.Size = New System.Drawing.Size(23, 25)
        Me.BTVoltarATras.TabIndex = 0
        Me.BTVoltarATras.Text = "A"
        Me.ToolTip1.SetToolTip(Me.BTVoltarATras, "Ocultar menu de adição de professor")
        '
        'chkActivo
        '
        Me.chkActivo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkActivo.Location = New System.Drawing.Point(304, 37)
        Me.chkActivo.Name = "chkActivo"
        Me.chkActivo.Size = New System.Drawing.Size(68, 16)
        Me.chkActivo.TabIndex = 4
        Me.chkActivo.Text = "Ativo"
        '
        'PADados
        '
        DirectCast(Me.PADados, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        DirectCast(Me.PADados, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.mskDataFim)
        DirectCast(Me.PADados, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.mskDataInicio)
        DirectCast(Me.PADados, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.BTVoltarATras)
        DirectCast(Me.PADados, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.chkActivo)
        DirectCast(Me.PADados, Gizmox.WebGUI.Forms.Control).Controls.Add(Label6)
        DirectCast(Me.PADados, Gizmox.WebGUI.Forms.Control).Controls.Add(Label5)
        DirectCast(Me.PADados, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.CmbProfessor)
        DirectCast(Me.PADados, Gizmox.WebGUI.Forms.Control).Controls.Add(Label3)
        DirectCast(Me.PADados, Gizmox.WebGUI.Forms.Control).Controls.Add(Me.BtGravar)
        Me.PADados.Location = New System.Drawing.Point(12, 172)
        Me.PADados.Name = "PADados"
        Me.PADados.Size = New System.Drawing.Size(531, 64)
        Me.PADados.TabIndex = 3
        '
        'mskDataFim
        '
        DirectCast(Me.mskDataFim, Gizmox.WebGUI.Forms.TextBox).AllowDrag = False
        DirectCast(Me.mskDataFim, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        DirectCast(Me.mskDataFim, Gizmox.WebGUI.Forms.Control).CustomStyle = "Masked"
        Me.mskDataFim.Location = New System.Drawing.Point(187, 35)
        Me.mskDataFim.Mask = "##-##-####"
        Me.mskDataFim.Name = "mskDataFim"
        Me.mskDataFim.Size = New System.Drawing.Size(85, 20)
        Me.mskDataFim.TabIndex = 5
        DirectCast(Me.mskDataFim, Gizmox.WebGUI.Forms.TextBox).TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'mskDataInicio
        '
        DirectCast(Me.mskDataInicio, Gizmox.WebGUI.Forms.TextBox).AllowDrag = False
        DirectCast(Me.mskDataInicio, Gizmox.WebGUI.Forms.Control).BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        DirectCast(Me.mskDataInicio, Gizmox.WebGUI.Forms.Control).CustomStyle = "Masked"
        Me.mskDataInicio.Location = New System.Drawing.Point(47, 36)
        Me.mskDataInicio.Mask = "##-##-####"
        Me.mskDataInicio.Name = "mskDataInicio"
        Me.mskDataInicio.Size = New System.Drawing.Size(85, 20)
        Me.mskDataInicio.TabIndex = 4
        DirectCast(Me.mskDataInicio, Gizmox.WebGUI.Forms.TextBox).TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmbProfessor
        '
        DirectCast(Me.CmbProfessor, Gizmox.WebGUI.Forms.Control).Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.CmbProfessor.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbProfessor.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.CmbProfessor.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbProfessor.ForeColor = System.Drawing.Color.DimGray
        Me.CmbProfessor.Location = New System.Drawing.Point(61, 3)
        Me.CmbProfessor.Name = "CmbProfessor"
        Me.CmbProfessor.Size = New System.Drawing.Size(463, 21)
        Me.CmbProfessor.TabIndex = 0
        '
        'JRegistoProfessorNew
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.LblNomeArea)
        Me.Controls.Add(Me.LblTurma)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.BtNovo)
        Me.Controls.Add(Me.BtApagar)
        Me.Controls.Add(Me.DGRegistoProfessor)
        Me.Controls.Add(Me.PADados)
        DirectCast(Me, Gizmox.WebGUI.Forms.Component).CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(556, 246)
        Me.Text = "REGISTO DE PROFESSORES"
        CType(Me.DGRegistoProfessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PADados, Gizmox.WebGUI.Forms.Control).ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dgtDataInicio As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents BtNovo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents BtApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents chkActivo As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents PADados As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents CmbProfessor As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents dgckbActivo As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents LblTurma As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblNomeArea As Gizmox.WebGUI.Forms.Label
    Friend WithEvents DGRegistoProfessor As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDataFim As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BTVoltarATras As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mskDataInicio As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents mskDataFim As Gizmox.WebGUI.Forms.MaskedTextBox
End Class
