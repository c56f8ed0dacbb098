<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSelecionaCursos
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
        Dim dataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle18 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle19 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGResultadosPesquisa = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtArea = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtAre = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CType(Me.DGResultadosPesquisa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGResultadosPesquisa
        '
        Me.DGResultadosPesquisa.AllowDrag = False
        Me.DGResultadosPesquisa.AllowUserToAddRows = False
        Me.DGResultadosPesquisa.AllowUserToDeleteRows = False
        Me.DGResultadosPesquisa.AllowUserToResizeColumns = False
        Me.DGResultadosPesquisa.AllowUserToResizeRows = False
        dataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        dataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGResultadosPesquisa.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle7
        Me.DGResultadosPesquisa.BackgroundColor = System.Drawing.Color.White
        Me.DGResultadosPesquisa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGResultadosPesquisa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGResultadosPesquisa.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        dataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle8.ForeColor = System.Drawing.Color.Blue
        dataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle8.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGResultadosPesquisa.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle8
        Me.DGResultadosPesquisa.ColumnHeadersHeight = 26
        Me.DGResultadosPesquisa.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtArea, Me.dgtAre})
        Me.DGResultadosPesquisa.Location = New System.Drawing.Point(9, 9)
        Me.DGResultadosPesquisa.Name = "DGResultadosPesquisa"
        Me.DGResultadosPesquisa.ReadOnly = True
        dataGridViewCellStyle11.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        dataGridViewCellStyle11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        dataGridViewCellStyle11.ForeColor = System.Drawing.Color.Blue
        dataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        dataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        dataGridViewCellStyle11.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGResultadosPesquisa.RowHeadersDefaultCellStyle = dataGridViewCellStyle11
        Me.DGResultadosPesquisa.RowHeadersVisible = False
        Me.DGResultadosPesquisa.RowHeadersWidth = 50
        dataGridViewCellStyle9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        dataGridViewCellStyle9.ForeColor = System.Drawing.Color.DimGray
        dataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        dataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGResultadosPesquisa.RowsDefaultCellStyle = dataGridViewCellStyle9
        Me.DGResultadosPesquisa.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGResultadosPesquisa.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGResultadosPesquisa.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGResultadosPesquisa.Size = New System.Drawing.Size(412, 133)
        Me.DGResultadosPesquisa.TabIndex = 3
        Me.DGResultadosPesquisa.UseInternalPaging = False
        '
        'dgtArea
        '
        Me.dgtArea.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtArea.DataPropertyName = "Codigo"
        dataGridViewCellStyle18.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        dataGridViewCellStyle18.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtArea.DefaultCellStyle = dataGridViewCellStyle18
        Me.dgtArea.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtArea.HeaderText = "Código Referncia"
        Me.dgtArea.Name = "dgtArea"
        Me.dgtArea.ReadOnly = True
        Me.dgtArea.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'dgtAre
        '
        Me.dgtAre.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtAre.DataPropertyName = "Area"
        dataGridViewCellStyle19.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        dataGridViewCellStyle19.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        dataGridViewCellStyle19.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtAre.DefaultCellStyle = dataGridViewCellStyle19
        Me.dgtAre.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAre.HeaderText = "Área"
        Me.dgtAre.Name = "dgtAre"
        Me.dgtAre.ReadOnly = True
        Me.dgtAre.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAre.Width = 312
        '
        'ToolTip1
        '
        '
        'JSelecionaCursos
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.DGResultadosPesquisa)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(431, 152)
        Me.Text = "REGISTO DE PROFESSORES"
        CType(Me.DGResultadosPesquisa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGResultadosPesquisa As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtArea As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtAre As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
