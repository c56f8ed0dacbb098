<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SeleccaoClausula
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    DataGridViewCellStyle3 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    DataGridViewCellStyle4 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
    Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
    Me.BtApagar = New Gizmox.WebGUI.Forms.Button()
    Me.BtNovo = New Gizmox.WebGUI.Forms.Button()
    Me.DGSeleccaoClausula = New Gizmox.WebGUI.Forms.DataGridView()
    Me.dgtClausula = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.dgtTitulo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
    Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
    Me.Panel1.SuspendLayout()
    CType(Me.DGSeleccaoClausula, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
    Me.Panel1.Controls.Add(Me.BtApagar)
    Me.Panel1.Controls.Add(Me.BtNovo)
    Me.Panel1.Controls.Add(Me.DGSeleccaoClausula)
    Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
    Me.Panel1.Location = New System.Drawing.Point(0, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(316, 347)
    Me.Panel1.TabIndex = 0
    '
    'BtApagar
    '
    Me.BtApagar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
    Me.BtApagar.BackColor = System.Drawing.Color.White
    Me.BtApagar.CustomTemplate = "BtApagar_Style"
    Me.BtApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BtApagar.ForeColor = System.Drawing.Color.Blue
    Me.BtApagar.Location = New System.Drawing.Point(292, 1)
    Me.BtApagar.Name = "BtApagar"
    Me.BtApagar.Size = New System.Drawing.Size(23, 25)
    Me.BtApagar.TabIndex = 4
    Me.BtApagar.Text = "X"
    Me.ToolTip1.SetToolTip(Me.BtApagar, "Apagar Cláusula")
    '
    'BtNovo
    '
    Me.BtNovo.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
    Me.BtNovo.BackColor = System.Drawing.Color.White
    Me.BtNovo.CustomTemplate = "BtAdicionar_Style"
    Me.BtNovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BtNovo.ForeColor = System.Drawing.Color.Blue
    Me.BtNovo.Location = New System.Drawing.Point(270, 1)
    Me.BtNovo.Name = "BtNovo"
    Me.BtNovo.Size = New System.Drawing.Size(23, 25)
    Me.BtNovo.TabIndex = 3
    Me.BtNovo.Text = "+"
    Me.ToolTip1.SetToolTip(Me.BtNovo, "Nova Cláusula")
    '
    'DGSeleccaoClausula
    '
    Me.DGSeleccaoClausula.AllowDrag = False
    Me.DGSeleccaoClausula.AllowUserToAddRows = False
    Me.DGSeleccaoClausula.AllowUserToDeleteRows = False
    Me.DGSeleccaoClausula.AllowUserToResizeColumns = False
    Me.DGSeleccaoClausula.AllowUserToResizeRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.DGSeleccaoClausula.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.DGSeleccaoClausula.BackgroundColor = System.Drawing.Color.White
    Me.DGSeleccaoClausula.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
    Me.DGSeleccaoClausula.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
    DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DimGray
    DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.DimGray
    DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
    Me.DGSeleccaoClausula.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.DGSeleccaoClausula.ColumnHeadersHeight = 26
    Me.DGSeleccaoClausula.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtClausula, Me.dgtTitulo})
    Me.DGSeleccaoClausula.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
    Me.DGSeleccaoClausula.Location = New System.Drawing.Point(0, 0)
    Me.DGSeleccaoClausula.Name = "DGSeleccaoClausula"
    Me.DGSeleccaoClausula.ReadOnly = True
    DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!)
    DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
    Me.DGSeleccaoClausula.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
    Me.DGSeleccaoClausula.RowHeadersVisible = False
    Me.DGSeleccaoClausula.RowHeadersWidth = 50
    DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
    DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
    DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.DimGray
    Me.DGSeleccaoClausula.RowsDefaultCellStyle = DataGridViewCellStyle6
    Me.DGSeleccaoClausula.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.DGSeleccaoClausula.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
    Me.DGSeleccaoClausula.Size = New System.Drawing.Size(316, 347)
    Me.DGSeleccaoClausula.TabIndex = 2
    Me.DGSeleccaoClausula.UseInternalPaging = False
    '
    'dgtClausula
    '
    Me.dgtClausula.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    Me.dgtClausula.DefaultCellStyle = DataGridViewCellStyle3
    Me.dgtClausula.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtClausula.HeaderText = "Cláusula"
    Me.dgtClausula.Name = "dgtClausula"
    Me.dgtClausula.ReadOnly = True
    Me.dgtClausula.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgtClausula.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'dgtTitulo
    '
    Me.dgtTitulo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
    DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
    DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 20, 0)
    Me.dgtTitulo.DefaultCellStyle = DataGridViewCellStyle4
    Me.dgtTitulo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
    Me.dgtTitulo.HeaderText = "Título"
    Me.dgtTitulo.Name = "dgtTitulo"
    Me.dgtTitulo.ReadOnly = True
    Me.dgtTitulo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
    Me.dgtTitulo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
    Me.dgtTitulo.Width = 226
    '
    'SeleccaoClausula
    '
    Me.Controls.Add(Me.Panel1)
    Me.Size = New System.Drawing.Size(316, 347)
    Me.Panel1.ResumeLayout(False)
    CType(Me.DGSeleccaoClausula, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
  Friend WithEvents BtApagar As Gizmox.WebGUI.Forms.Button
  Friend WithEvents BtNovo As Gizmox.WebGUI.Forms.Button
  Friend WithEvents DGSeleccaoClausula As Gizmox.WebGUI.Forms.DataGridView
  Friend WithEvents dgtClausula As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents dgtTitulo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
