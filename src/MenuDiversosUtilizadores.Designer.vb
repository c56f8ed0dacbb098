<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuDiversosUtilizadores
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btNovo = New Gizmox.WebGUI.Forms.Button()
        Me.DGUtilizadores = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtIdUtilizador = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNomeUtilizador = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtPerfilUtilizador = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.Password = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.UserName = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtFiltro = New Gizmox.WebGUI.Forms.TextBox()
        Me.ckbComPerfil = New Gizmox.WebGUI.Forms.CheckBox()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.PAAdmin = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.lblSincronizar = New Gizmox.WebGUI.Forms.Label()
        Me.BarraImpressoes1 = New EducacaoFormacaoAdultos.BarraImpressoes()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Panel1.SuspendLayout()
        CType(Me.DGUtilizadores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PAAdmin.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.Color.DimGray
        Label2.Location = New System.Drawing.Point(3, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(72, 26)
        Label2.TabIndex = 0
        Label2.Text = "Filtrar por:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.ForeColor = System.Drawing.Color.DimGray
        Label1.Location = New System.Drawing.Point(119, 0)
        Label1.Margin = New Gizmox.WebGUI.Forms.Padding(15, 0, 0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(78, 26)
        Label1.TabIndex = 0
        Label1.Text = "Com Perfil"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Panel1.Controls.Add(Me.btNovo)
        Panel1.Controls.Add(Me.DGUtilizadores)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel1.Location = New System.Drawing.Point(340, 8)
        Panel1.Name = "Panel1"
        Me.TableLayoutPanel1.SetRowSpan(Panel1, 2)
        Panel1.Size = New System.Drawing.Size(544, 335)
        Panel1.TabIndex = 0
        '
        'btNovo
        '
        Me.btNovo.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btNovo.BackColor = System.Drawing.Color.White
        Me.btNovo.CustomTemplate = "BtAdicionar_Style"
        Me.btNovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovo.ForeColor = System.Drawing.Color.Blue
        Me.btNovo.Location = New System.Drawing.Point(520, 1)
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(23, 25)
        Me.btNovo.TabIndex = 1
        Me.btNovo.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovo, "Novo Utilizador")
        '
        'DGUtilizadores
        '
        Me.DGUtilizadores.AllowDrag = False
        Me.DGUtilizadores.AllowUserToAddRows = False
        Me.DGUtilizadores.AllowUserToDeleteRows = False
        Me.DGUtilizadores.AllowUserToResizeColumns = False
        Me.DGUtilizadores.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGUtilizadores.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGUtilizadores.BackgroundColor = System.Drawing.Color.White
        Me.DGUtilizadores.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGUtilizadores.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGUtilizadores.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGUtilizadores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGUtilizadores.ColumnHeadersHeight = 26
        Me.DGUtilizadores.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtIdUtilizador, Me.dgtNomeUtilizador, Me.dgtPerfilUtilizador, Me.Password, Me.UserName})
        Me.DGUtilizadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGUtilizadores.ItemsPerPage = 14
        Me.DGUtilizadores.Location = New System.Drawing.Point(0, 0)
        Me.DGUtilizadores.Name = "DGUtilizadores"
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGUtilizadores.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGUtilizadores.RowHeadersVisible = False
        Me.DGUtilizadores.RowHeadersWidth = 50
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGUtilizadores.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGUtilizadores.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGUtilizadores.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGUtilizadores.Size = New System.Drawing.Size(544, 335)
        Me.DGUtilizadores.TabIndex = 0
        '
        'dgtIdUtilizador
        '
        Me.dgtIdUtilizador.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtIdUtilizador.Name = "dgtIdUtilizador"
        Me.dgtIdUtilizador.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtIdUtilizador.Visible = False
        '
        'dgtNomeUtilizador
        '
        Me.dgtNomeUtilizador.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtNomeUtilizador.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNomeUtilizador.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNomeUtilizador.HeaderText = "Utilizador"
        Me.dgtNomeUtilizador.Name = "dgtNomeUtilizador"
        Me.dgtNomeUtilizador.ReadOnly = True
        Me.dgtNomeUtilizador.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNomeUtilizador.Width = 400
        '
        'dgtPerfilUtilizador
        '
        Me.dgtPerfilUtilizador.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtPerfilUtilizador.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtPerfilUtilizador.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtPerfilUtilizador.HeaderText = "Perfil"
        Me.dgtPerfilUtilizador.Name = "dgtPerfilUtilizador"
        Me.dgtPerfilUtilizador.ReadOnly = True
        Me.dgtPerfilUtilizador.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtPerfilUtilizador.Width = 150
        '
        'Password
        '
        Me.Password.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.Password.Name = "Password"
        Me.Password.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.Password.Visible = False
        '
        'UserName
        '
        Me.UserName.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.UserName.Name = "UserName"
        Me.UserName.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.UserName.Visible = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel1.Controls.Add(Label2)
        Me.FlowLayoutPanel1.Controls.Add(Me.txtFiltro)
        Me.FlowLayoutPanel1.Controls.Add(Label1)
        Me.FlowLayoutPanel1.Controls.Add(Me.ckbComPerfil)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(8, 8)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(249, 24)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'txtFiltro
        '
        Me.txtFiltro.AllowDrag = False
        Me.txtFiltro.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtFiltro.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtFiltro.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFiltro.CharacterCasing = Gizmox.WebGUI.Forms.CharacterCasing.Upper
        Me.txtFiltro.ForeColor = System.Drawing.Color.DimGray
        Me.txtFiltro.Location = New System.Drawing.Point(81, 7)
        Me.txtFiltro.Margin = New Gizmox.WebGUI.Forms.Padding(5, 2, 0, 0)
        Me.txtFiltro.MaxLength = 1
        Me.txtFiltro.Name = "txtFiltro"
        Me.txtFiltro.Size = New System.Drawing.Size(32, 20)
        Me.txtFiltro.TabIndex = 0
        Me.txtFiltro.Text = "A"
        Me.txtFiltro.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'ckbComPerfil
        '
        Me.ckbComPerfil.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ckbComPerfil.Location = New System.Drawing.Point(203, 3)
        Me.ckbComPerfil.Margin = New Gizmox.WebGUI.Forms.Padding(0, 3, 0, 0)
        Me.ckbComPerfil.Name = "ckbComPerfil"
        Me.ckbComPerfil.Size = New System.Drawing.Size(29, 24)
        Me.ckbComPerfil.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 255.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 77.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 550.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 103.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.FlowLayoutPanel1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Panel1, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PAAdmin, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.BarraImpressoes1, 0, 4)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1000, 376)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'PAAdmin
        '
        Me.PAAdmin.BackColor = System.Drawing.Color.Silver
        Me.PAAdmin.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.PAAdmin.Controls.Add(Me.Panel2)
        Me.PAAdmin.Controls.Add(Me.lblSincronizar)
        Me.PAAdmin.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.PAAdmin.Location = New System.Drawing.Point(8, 38)
        Me.PAAdmin.Name = "PAAdmin"
        Me.PAAdmin.Size = New System.Drawing.Size(249, 62)
        Me.PAAdmin.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkGray
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(249, 32)
        Me.Panel2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(9, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(209, 26)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Tarefas Administrativas"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSincronizar
        '
        Me.lblSincronizar.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.lblSincronizar.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblSincronizar.Location = New System.Drawing.Point(20, 37)
        Me.lblSincronizar.Name = "lblSincronizar"
        Me.lblSincronizar.Size = New System.Drawing.Size(206, 18)
        Me.lblSincronizar.TabIndex = 0
        Me.lblSincronizar.Text = "Sincronizar Pessoal/Docentes/Utilizadores"
        Me.lblSincronizar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.TableLayoutPanel1.SetColumnSpan(Me.BarraImpressoes1, 6)
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 351)
        Me.BarraImpressoes1.Name = "BarraImpressoes1"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(1000, 25)
        Me.BarraImpressoes1.TabIndex = 0
        '
        'MenuDiversosUtilizadores
        '
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(1000, 376)
        Panel1.ResumeLayout(False)
        CType(Me.DGUtilizadores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.PAAdmin.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents DGUtilizadores As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNomeUtilizador As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtPerfilUtilizador As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ckbComPerfil As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtFiltro As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btNovo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtIdUtilizador As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Password As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UserName As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PAAdmin As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents lblSincronizar As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents BarraImpressoes1 As EducacaoFormacaoAdultos.BarraImpressoes

End Class
