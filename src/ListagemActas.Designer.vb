<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ListagemActas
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
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGListagemActas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHora = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenu1 = New Gizmox.WebGUI.Forms.ContextMenu()
        Me.MenuItem1 = New Gizmox.WebGUI.Forms.MenuItem()
        Me.BtNovo = New Gizmox.WebGUI.Forms.Button()
        Me.BtApagar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.OpenFileDialog1 = New Gizmox.WebGUI.Forms.OpenFileDialog()
        Me.dgtbtnAnexo = New Gizmox.WebGUI.Forms.DataGridViewImageColumn()
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGListagemActas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.Width = 20
        '
        'DGListagemActas
        '
        Me.DGListagemActas.AllowDrag = False
        Me.DGListagemActas.AllowUserToAddRows = False
        Me.DGListagemActas.AllowUserToDeleteRows = False
        Me.DGListagemActas.AllowUserToResizeColumns = False
        Me.DGListagemActas.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListagemActas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGListagemActas.BackgroundColor = System.Drawing.Color.White
        Me.DGListagemActas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGListagemActas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGListagemActas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.[None]
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGListagemActas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGListagemActas.ColumnHeadersHeight = 26
        Me.DGListagemActas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtData, Me.dgtHora, Me.dgtbtnAnexo, DataGridViewTextBoxColumn1})
        Me.DGListagemActas.ContextMenu = Me.ContextMenu1
        Me.DGListagemActas.DisableNavigation = True
        Me.DGListagemActas.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGListagemActas.Location = New System.Drawing.Point(0, 0)
        Me.DGListagemActas.MultiSelect = False
        Me.DGListagemActas.Name = "DGListagemActas"
        Me.DGListagemActas.ReadOnly = True
        Me.DGListagemActas.RowHeadersVisible = False
        Me.DGListagemActas.RowHeadersWidth = 50
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGListagemActas.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGListagemActas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGListagemActas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGListagemActas.Size = New System.Drawing.Size(238, 390)
        Me.DGListagemActas.TabIndex = 2
        Me.DGListagemActas.UseInternalPaging = False
        '
        'dgtData
        '
        Me.dgtData.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtData.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgtData.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtData.HeaderText = "Data"
        Me.dgtData.Name = "dgtData"
        Me.dgtData.ReadOnly = True
        Me.dgtData.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtData.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgtHora
        '
        Me.dgtHora.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtHora.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgtHora.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtHora.HeaderText = "Hora"
        Me.dgtHora.Name = "dgtHora"
        Me.dgtHora.ReadOnly = True
        Me.dgtHora.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtHora.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtHora.Width = 95
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New Gizmox.WebGUI.Forms.MenuItem() {Me.MenuItem1})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Tag = "Del"
        Me.MenuItem1.Text = "Apagar"
        '
        'BtNovo
        '
        Me.BtNovo.BackColor = System.Drawing.Color.White
        Me.BtNovo.CustomTemplate = "BtAdicionar_Style"
        Me.BtNovo.Enabled = False
        Me.BtNovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtNovo.ForeColor = System.Drawing.Color.Blue
        Me.BtNovo.Location = New System.Drawing.Point(192, 1)
        Me.BtNovo.Name = "BtNovo"
        Me.BtNovo.Size = New System.Drawing.Size(23, 25)
        Me.BtNovo.TabIndex = 3
        Me.BtNovo.Text = "+"
        Me.ToolTip1.SetToolTip(Me.BtNovo, "Nova Acta")
        '
        'BtApagar
        '
        Me.BtApagar.BackColor = System.Drawing.Color.White
        Me.BtApagar.CustomTemplate = "BtApagar_Style"
        Me.BtApagar.Enabled = False
        Me.BtApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtApagar.ForeColor = System.Drawing.Color.Blue
        Me.BtApagar.Location = New System.Drawing.Point(214, 1)
        Me.BtApagar.Name = "BtApagar"
        Me.BtApagar.Size = New System.Drawing.Size(23, 25)
        Me.BtApagar.TabIndex = 3
        Me.BtApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.BtApagar, "Apagar Acta")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Title = "Selecione o ficheiro a anexar"
        '
        'dgtbtnAnexo
        '
        Me.dgtbtnAnexo.HeaderText = "A."
        Me.dgtbtnAnexo.Name = "dgtbtnAnexo"
        Me.dgtbtnAnexo.ReadOnly = True
        Me.dgtbtnAnexo.Width = 30
        '
        'ListagemActas
        '
        Me.Controls.Add(Me.BtApagar)
        Me.Controls.Add(Me.BtNovo)
        Me.Controls.Add(Me.DGListagemActas)
        Me.Size = New System.Drawing.Size(238, 390)
        CType(Me.DGListagemActas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGListagemActas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHora As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtNovo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents BtApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents OpenFileDialog1 As Gizmox.WebGUI.Forms.OpenFileDialog
    Friend WithEvents ContextMenu1 As Gizmox.WebGUI.Forms.ContextMenu
    Friend WithEvents MenuItem1 As Gizmox.WebGUI.Forms.MenuItem
    Friend WithEvents dgtbtnAnexo As Gizmox.WebGUI.Forms.DataGridViewImageColumn
End Class
