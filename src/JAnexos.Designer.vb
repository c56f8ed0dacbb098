<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAnexos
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
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.dgtDescricaoDocumento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.BtNovo = New Gizmox.WebGUI.Forms.Button()
        Me.btApagar = New Gizmox.WebGUI.Forms.Button()
        Me.dgtNomeDocumento = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.PK_DocumentoSumarioProfissional = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGAnexos = New Gizmox.WebGUI.Forms.DataGridView()
        CType(Me.DGAnexos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtGravar
        '
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.Blue
        Me.BtGravar.Location = New System.Drawing.Point(470, 126)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar Anexos")
        '
        'dgtDescricaoDocumento
        '
        Me.dgtDescricaoDocumento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtDescricaoDocumento.DataPropertyName = "Descricao"
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 20, 0)
        Me.dgtDescricaoDocumento.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtDescricaoDocumento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDescricaoDocumento.HeaderText = "Descrição"
        Me.dgtDescricaoDocumento.Name = "dgtDescricaoDocumento"
        Me.dgtDescricaoDocumento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDescricaoDocumento.Width = 337
        '
        'OpenFileDialog1
        '
        '
        'ToolTip1
        '
        '
        'BtNovo
        '
        Me.BtNovo.BackColor = System.Drawing.Color.White
        Me.BtNovo.CustomTemplate = "BtAdicionar_Style"
        Me.BtNovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtNovo.ForeColor = System.Drawing.Color.Blue
        Me.BtNovo.Location = New System.Drawing.Point(447, 11)
        Me.BtNovo.Name = "BtNovo"
        Me.BtNovo.Size = New System.Drawing.Size(23, 25)
        Me.BtNovo.TabIndex = 0
        Me.BtNovo.Text = "+"
        Me.ToolTip1.SetToolTip(Me.BtNovo, "Anexar Documento")
        '
        'btApagar
        '
        Me.btApagar.BackColor = System.Drawing.Color.White
        Me.btApagar.CustomTemplate = "BtApagar_Style"
        Me.btApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagar.ForeColor = System.Drawing.Color.Blue
        Me.btApagar.Location = New System.Drawing.Point(469, 11)
        Me.btApagar.Name = "btApagar"
        Me.btApagar.Size = New System.Drawing.Size(23, 25)
        Me.btApagar.TabIndex = 4
        Me.btApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagar, "Apagar Anexo")
        '
        'dgtNomeDocumento
        '
        Me.dgtNomeDocumento.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtNomeDocumento.DataPropertyName = "NomeFicheiro"
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtNomeDocumento.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgtNomeDocumento.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtNomeDocumento.HeaderText = "Documento"
        Me.dgtNomeDocumento.Name = "dgtNomeDocumento"
        Me.dgtNomeDocumento.ReadOnly = True
        Me.dgtNomeDocumento.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtNomeDocumento.Width = 150
        '
        'PK_DocumentoSumarioProfissional
        '
        Me.PK_DocumentoSumarioProfissional.DataPropertyName = "PK_DocumentoSumarioProfissional"
        Me.PK_DocumentoSumarioProfissional.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.PK_DocumentoSumarioProfissional.HeaderText = "PK_DocumentoSumarioProfissional"
        Me.PK_DocumentoSumarioProfissional.Name = "PK_DocumentoSumarioProfissional"
        Me.PK_DocumentoSumarioProfissional.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.PK_DocumentoSumarioProfissional.Visible = False
        '
        'DGAnexos
        '
        Me.DGAnexos.AllowDrag = False
        Me.DGAnexos.AllowUserToAddRows = False
        Me.DGAnexos.AllowUserToDeleteRows = False
        Me.DGAnexos.AllowUserToResizeColumns = False
        Me.DGAnexos.AllowUserToResizeRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAnexos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGAnexos.BackgroundColor = System.Drawing.Color.White
        Me.DGAnexos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGAnexos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGAnexos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGAnexos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DGAnexos.ColumnHeadersHeight = 26
        Me.DGAnexos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtNomeDocumento, Me.dgtDescricaoDocumento, Me.PK_DocumentoSumarioProfissional})
        Me.DGAnexos.Location = New System.Drawing.Point(10, 10)
        Me.DGAnexos.Name = "DGAnexos"
        Me.DGAnexos.RowHeadersVisible = False
        Me.DGAnexos.RowHeadersWidth = 50
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGAnexos.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGAnexos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGAnexos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGAnexos.Size = New System.Drawing.Size(483, 111)
        Me.DGAnexos.TabIndex = 3
        Me.DGAnexos.UseInternalPaging = False
        '
        'JAnexos
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.btApagar)
        Me.Controls.Add(Me.BtNovo)
        Me.Controls.Add(Me.DGAnexos)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(504, 159)
        Me.Text = "DOCUMENTOS ANEXOS AO SUMÁRIO"
        CType(Me.DGAnexos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents dgtDescricaoDocumento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents BtNovo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents dgtNomeDocumento As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PK_DocumentoSumarioProfissional As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGAnexos As Gizmox.WebGUI.Forms.DataGridView
End Class
