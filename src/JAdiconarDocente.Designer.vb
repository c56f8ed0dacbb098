<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAdiconarDocente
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
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle5 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.btOK = New Gizmox.WebGUI.Forms.Button()
        Me.btnSincronizar = New Gizmox.WebGUI.Forms.Button()
        Me.DGEditarDocente = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtNumeroProcesso = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNomeDocente = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgckUsoDocente = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.dgtNomeReduzido = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtNIF = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtBI = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtEmail = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTelefone = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtPk_Formacao = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.lblProcura = New Gizmox.WebGUI.Forms.Label()
        Me.txtPesquisa = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CType(Me.DGEditarDocente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btOK
        '
        Me.btOK.BackColor = System.Drawing.Color.White
        Me.btOK.CustomTemplate = "BtGravar_Style"
        Me.btOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOK.ForeColor = System.Drawing.Color.Blue
        Me.btOK.Location = New System.Drawing.Point(521, 288)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(28, 23)
        Me.btOK.TabIndex = 6
        Me.btOK.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.btOK, "Gravar")
        '
        'btnSincronizar
        '
        Me.btnSincronizar.BackColor = System.Drawing.Color.White
        Me.btnSincronizar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSincronizar.ForeColor = System.Drawing.Color.Blue
        Me.btnSincronizar.Location = New System.Drawing.Point(493, 288)
        Me.btnSincronizar.Name = "btnSincronizar"
        Me.btnSincronizar.Size = New System.Drawing.Size(28, 23)
        Me.btnSincronizar.TabIndex = 0
        Me.btnSincronizar.Text = "W"
        Me.ToolTip1.SetToolTip(Me.btnSincronizar, "Sincronizar")
        '
        'DGEditarDocente
        '
        Me.DGEditarDocente.AllowDrag = False
        Me.DGEditarDocente.AllowUserToAddRows = False
        Me.DGEditarDocente.AllowUserToDeleteRows = False
        Me.DGEditarDocente.AllowUserToResizeColumns = False
        Me.DGEditarDocente.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEditarDocente.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGEditarDocente.BackgroundColor = System.Drawing.Color.White
        Me.DGEditarDocente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGEditarDocente.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGEditarDocente.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEditarDocente.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGEditarDocente.ColumnHeadersHeight = 26
        Me.DGEditarDocente.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNumeroProcesso, Me.dgtNomeDocente, Me.dgckUsoDocente, Me.dgtNomeReduzido, Me.dgtNIF, Me.dgtBI, Me.dgtEmail, Me.dgtTelefone, Me.dgtPk_Formacao})
        Me.DGEditarDocente.ItemsPerPage = 9
        Me.DGEditarDocente.Location = New System.Drawing.Point(12, 35)
        Me.DGEditarDocente.Name = "DGEditarDocente"
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGEditarDocente.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGEditarDocente.RowHeadersVisible = False
        Me.DGEditarDocente.RowHeadersWidth = 50
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGEditarDocente.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGEditarDocente.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGEditarDocente.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGEditarDocente.Size = New System.Drawing.Size(537, 248)
        Me.DGEditarDocente.TabIndex = 3
        '
        'dgtNumeroProcesso
        '
        Me.dgtNumeroProcesso.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtNumeroProcesso.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgtNumeroProcesso.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNumeroProcesso.HeaderText = "Processo"
        Me.dgtNumeroProcesso.Name = "dgtNumeroProcesso"
        Me.dgtNumeroProcesso.ReadOnly = True
        Me.dgtNumeroProcesso.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNumeroProcesso.Width = 80
        '
        'dgtNomeDocente
        '
        Me.dgtNomeDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtNomeDocente.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtNomeDocente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNomeDocente.HeaderText = "Nome"
        Me.dgtNomeDocente.Name = "dgtNomeDocente"
        Me.dgtNomeDocente.ReadOnly = True
        Me.dgtNomeDocente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNomeDocente.Width = 400
        '
        'dgckUsoDocente
        '
        Me.dgckUsoDocente.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.NullValue = False
        Me.dgckUsoDocente.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgckUsoDocente.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgckUsoDocente.HeaderText = "Usar"
        Me.dgckUsoDocente.Name = "dgckUsoDocente"
        Me.dgckUsoDocente.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgckUsoDocente.Width = 56
        '
        'dgtNomeReduzido
        '
        Me.dgtNomeReduzido.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNomeReduzido.Name = "dgtNomeReduzido"
        Me.dgtNomeReduzido.ReadOnly = True
        Me.dgtNomeReduzido.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNomeReduzido.Visible = False
        '
        'dgtNIF
        '
        Me.dgtNIF.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNIF.Name = "dgtNIF"
        Me.dgtNIF.ReadOnly = True
        Me.dgtNIF.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtNIF.Visible = False
        '
        'dgtBI
        '
        Me.dgtBI.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtBI.Name = "dgtBI"
        Me.dgtBI.ReadOnly = True
        Me.dgtBI.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtBI.Visible = False
        '
        'dgtEmail
        '
        Me.dgtEmail.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtEmail.Name = "dgtEmail"
        Me.dgtEmail.ReadOnly = True
        Me.dgtEmail.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtEmail.Visible = False
        '
        'dgtTelefone
        '
        Me.dgtTelefone.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTelefone.Name = "dgtTelefone"
        Me.dgtTelefone.ReadOnly = True
        Me.dgtTelefone.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtTelefone.Visible = False
        '
        'dgtPk_Formacao
        '
        Me.dgtPk_Formacao.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtPk_Formacao.Name = "dgtPk_Formacao"
        Me.dgtPk_Formacao.ReadOnly = True
        Me.dgtPk_Formacao.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgtPk_Formacao.Visible = False
        '
        'lblProcura
        '
        Me.lblProcura.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProcura.Location = New System.Drawing.Point(9, 9)
        Me.lblProcura.Name = "lblProcura"
        Me.lblProcura.Size = New System.Drawing.Size(61, 23)
        Me.lblProcura.TabIndex = 4
        Me.lblProcura.Text = "Pesquisa"
        Me.lblProcura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPesquisa
        '
        Me.txtPesquisa.AllowDrag = False
        Me.txtPesquisa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPesquisa.ForeColor = System.Drawing.Color.DimGray
        Me.txtPesquisa.Location = New System.Drawing.Point(79, 12)
        Me.txtPesquisa.Name = "txtPesquisa"
        Me.txtPesquisa.Size = New System.Drawing.Size(470, 20)
        Me.txtPesquisa.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtPesquisa, "Pesquisa Docente")
        '
        'JAdiconarDocente
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.btnSincronizar)
        Me.Controls.Add(Me.txtPesquisa)
        Me.Controls.Add(Me.lblProcura)
        Me.Controls.Add(Me.DGEditarDocente)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(559, 320)
        Me.Text = "ADICIONAR DOCENTE"
        CType(Me.DGEditarDocente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGEditarDocente As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtNumeroProcesso As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNomeDocente As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgckUsoDocente As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents lblProcura As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtPesquisa As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents dgtPk_Formacao As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNomeReduzido As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtNIF As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtBI As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtEmail As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTelefone As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btnSincronizar As Gizmox.WebGUI.Forms.Button
End Class
