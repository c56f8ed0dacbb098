<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JResultadosDaProcuraCurriculosNew
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle4 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.dgtArea = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DGResultadosPesquisa = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtAre = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.btOK = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        CType(Me.DGResultadosPesquisa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgtArea
        '
        Me.dgtArea.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtArea.DataPropertyName = "Codigo"
        DataGridViewCellStyle1.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtArea.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtArea.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtArea.HeaderText = "Código Referncia"
        Me.dgtArea.Name = "dgtArea"
        Me.dgtArea.ReadOnly = True
        Me.dgtArea.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtArea.Width = 116
        '
        'DGResultadosPesquisa
        '
        Me.DGResultadosPesquisa.AllowDrag = False
        Me.DGResultadosPesquisa.AllowUserToAddRows = False
        Me.DGResultadosPesquisa.AllowUserToDeleteRows = False
        Me.DGResultadosPesquisa.AllowUserToResizeColumns = False
        Me.DGResultadosPesquisa.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGResultadosPesquisa.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGResultadosPesquisa.BackgroundColor = System.Drawing.Color.White
        Me.DGResultadosPesquisa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGResultadosPesquisa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.[Single]
        Me.DGResultadosPesquisa.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGResultadosPesquisa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGResultadosPesquisa.ColumnHeadersHeight = 26
        Me.DGResultadosPesquisa.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtArea, Me.dgtAre})
        Me.DGResultadosPesquisa.Location = New System.Drawing.Point(9, 9)
        Me.DGResultadosPesquisa.Name = "DGResultadosPesquisa"
        Me.DGResultadosPesquisa.ReadOnly = True
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGResultadosPesquisa.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGResultadosPesquisa.RowHeadersVisible = False
        Me.DGResultadosPesquisa.RowHeadersWidth = 50
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGResultadosPesquisa.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGResultadosPesquisa.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGResultadosPesquisa.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGResultadosPesquisa.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGResultadosPesquisa.Size = New System.Drawing.Size(548, 220)
        Me.DGResultadosPesquisa.TabIndex = 3
        Me.DGResultadosPesquisa.UseInternalPaging = False
        '
        'dgtAre
        '
        Me.dgtAre.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtAre.DataPropertyName = "Area"
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtAre.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtAre.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtAre.HeaderText = "Área"
        Me.dgtAre.Name = "dgtAre"
        Me.dgtAre.ReadOnly = True
        Me.dgtAre.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtAre.Width = 433
        '
        'btOK
        '
        Me.btOK.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btOK.BackColor = System.Drawing.Color.White
        Me.btOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.btOK.Location = New System.Drawing.Point(462, -141)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(23, 0)
        Me.btOK.TabIndex = 0
        Me.btOK.Text = "OK"
        '
        'JResultadosDaProcuraCurriculosNew
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.DGResultadosPesquisa)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(568, 239)
        Me.Text = "CÓDIGOS REFERENCIAIS E AS SUAS DESIGNAÇÕES"
        CType(Me.DGResultadosPesquisa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgtArea As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGResultadosPesquisa As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtAre As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btOK As Gizmox.WebGUI.Forms.Button
End Class
