<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JLocalidades
    Inherits InovarMais.Core.Web.FormBase

    'Designer de Formulários do Windows (WebGUI Forms) necessita DesignerGenerated
    'Pode ser modificado usando o Designer de Formulários do Windows
    'Não modifique usando o editor de código.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Necessária ao Designer de Formulários do Windows (WebGUI Forms)
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim lblprocurarLocalidade As Gizmox.WebGUI.Forms.Label
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewTextBoxColumn3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewTextBoxColumn4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewTextBoxColumn5 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Dim DataGridViewTextBoxColumn6 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
        Me.TabControl1 = New Gizmox.WebGUI.Forms.TabControl()
        Me.TabPage1 = New Gizmox.WebGUI.Forms.TabPage()
        Me.DGCTT = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtCodigo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtLocalidade = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtID = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTCP3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTCP4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.txtLocalidade = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCP4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.TabPage2 = New Gizmox.WebGUI.Forms.TabPage()
        Me.dgvRuas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.txtSearchByRua = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblprocurarRua = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        lblprocurarLocalidade = New Gizmox.WebGUI.Forms.Label()
        DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn3 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn4 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn5 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        DataGridViewTextBoxColumn6 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DGCTT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgvRuas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblprocurarLocalidade
        '
        lblprocurarLocalidade.Location = New System.Drawing.Point(6, 8)
        lblprocurarLocalidade.Name = "lblprocurarLocalidade"
        lblprocurarLocalidade.Size = New System.Drawing.Size(57, 23)
        lblprocurarLocalidade.TabIndex = 2
        lblprocurarLocalidade.Text = "Procurar :"
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.DataPropertyName = "Código Postal"
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = "Cód. Postal"
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'DataGridViewTextBoxColumn2
        '
        DataGridViewTextBoxColumn2.DataPropertyName = "Designação Postal"
        DataGridViewTextBoxColumn2.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn2.HeaderText = "Designação Postal"
        DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        DataGridViewTextBoxColumn2.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn2.Width = 175
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewTextBoxColumn3.DataPropertyName = "Concelho"
        DataGridViewTextBoxColumn3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn3.HeaderText = "Concelho"
        DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        DataGridViewTextBoxColumn3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn3.Width = 150
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewTextBoxColumn4.DataPropertyName = "Artéria"
        DataGridViewTextBoxColumn4.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn4.HeaderText = "Artéria"
        DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        DataGridViewTextBoxColumn4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn4.Width = 150
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewTextBoxColumn5.DataPropertyName = "Informação do Local/Zona"
        DataGridViewTextBoxColumn5.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn5.HeaderText = "Local/Zona"
        DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        DataGridViewTextBoxColumn5.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn5.Width = 150
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewTextBoxColumn6.DataPropertyName = "Descrição do Troço"
        DataGridViewTextBoxColumn6.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn6.HeaderText = "Troço"
        DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        DataGridViewTextBoxColumn6.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn6.Width = 150
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.Color.Silver
        Me.TabControl1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer)))
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(10, 10)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(555, 351)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.DGCTT)
        Me.TabPage1.Controls.Add(lblprocurarLocalidade)
        Me.TabPage1.Controls.Add(Me.txtLocalidade)
        Me.TabPage1.Controls.Add(Me.txtCP4)
        Me.TabPage1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(192, 74)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Procurar por Localidade"
        '
        'DGCTT
        '
        Me.DGCTT.AllowDrag = False
        Me.DGCTT.AllowUserToAddRows = False
        Me.DGCTT.AllowUserToDeleteRows = False
        Me.DGCTT.AllowUserToResizeColumns = False
        Me.DGCTT.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGCTT.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DGCTT.BackgroundColor = System.Drawing.Color.White
        Me.DGCTT.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGCTT.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGCTT.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        Me.DGCTT.ColumnHeadersHeight = 26
        Me.DGCTT.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCodigo, Me.dgtLocalidade, Me.dgtID, Me.dgtTCP3, Me.dgtTCP4})
        Me.DGCTT.Location = New System.Drawing.Point(9, 33)
        Me.DGCTT.Name = "DGCTT"
        Me.DGCTT.RowHeadersVisible = False
        Me.DGCTT.RowHeadersWidth = 50
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle10.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGCTT.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DGCTT.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGCTT.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGCTT.Size = New System.Drawing.Size(535, 289)
        Me.DGCTT.TabIndex = 3
        Me.DGCTT.UseInternalPaging = False
        '
        'dgtCodigo
        '
        Me.dgtCodigo.DataPropertyName = "Codigo"
        Me.dgtCodigo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtCodigo.HeaderText = "Código"
        Me.dgtCodigo.Name = "dgtCodigo"
        Me.dgtCodigo.ReadOnly = True
        Me.dgtCodigo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        '
        'dgtLocalidade
        '
        Me.dgtLocalidade.DataPropertyName = "Localidade"
        Me.dgtLocalidade.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtLocalidade.HeaderText = "Localidade"
        Me.dgtLocalidade.Name = "dgtLocalidade"
        Me.dgtLocalidade.ReadOnly = True
        Me.dgtLocalidade.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtLocalidade.Width = 434
        '
        'dgtID
        '
        Me.dgtID.DataPropertyName = "ID"
        Me.dgtID.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtID.HeaderText = "ID"
        Me.dgtID.Name = "dgtID"
        Me.dgtID.ReadOnly = True
        Me.dgtID.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtID.Visible = False
        '
        'dgtTCP3
        '
        Me.dgtTCP3.DataPropertyName = "CP3"
        Me.dgtTCP3.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTCP3.HeaderText = "Column1"
        Me.dgtTCP3.Name = "dgtTCP3"
        Me.dgtTCP3.ReadOnly = True
        Me.dgtTCP3.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTCP3.Visible = False
        '
        'dgtTCP4
        '
        Me.dgtTCP4.DataPropertyName = "CP4"
        Me.dgtTCP4.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTCP4.HeaderText = "Column2"
        Me.dgtTCP4.Name = "dgtTCP4"
        Me.dgtTCP4.ReadOnly = True
        Me.dgtTCP4.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTCP4.Visible = False
        '
        'txtLocalidade
        '
        Me.txtLocalidade.AllowDrag = False
        Me.txtLocalidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtLocalidade.ForeColor = System.Drawing.Color.DimGray
        Me.txtLocalidade.Location = New System.Drawing.Point(110, 5)
        Me.txtLocalidade.Name = "txtLocalidade"
        Me.txtLocalidade.Size = New System.Drawing.Size(434, 20)
        Me.txtLocalidade.TabIndex = 1
        '
        'txtCP4
        '
        Me.txtCP4.AllowDrag = False
        Me.txtCP4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCP4.ForeColor = System.Drawing.Color.DimGray
        Me.txtCP4.Location = New System.Drawing.Point(69, 5)
        Me.txtCP4.Name = "txtCP4"
        Me.txtCP4.Size = New System.Drawing.Size(35, 20)
        Me.txtCP4.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.dgvRuas)
        Me.TabPage2.Controls.Add(Me.txtSearchByRua)
        Me.TabPage2.Controls.Add(Me.lblprocurarRua)
        Me.TabPage2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(547, 325)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Procurar por Rua"
        '
        'dgvRuas
        '
        Me.dgvRuas.AllowDrag = False
        Me.dgvRuas.AllowUserToAddRows = False
        Me.dgvRuas.AllowUserToDeleteRows = False
        Me.dgvRuas.AllowUserToResizeColumns = False
        Me.dgvRuas.AllowUserToResizeRows = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgvRuas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvRuas.BackgroundColor = System.Drawing.Color.White
        Me.dgvRuas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.dgvRuas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.dgvRuas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle12.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle12.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.dgvRuas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgvRuas.ColumnHeadersHeight = 26
        Me.dgvRuas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {DataGridViewTextBoxColumn1, DataGridViewTextBoxColumn2, DataGridViewTextBoxColumn3, DataGridViewTextBoxColumn4, DataGridViewTextBoxColumn5, DataGridViewTextBoxColumn6})
        Me.dgvRuas.Location = New System.Drawing.Point(13, 32)
        Me.dgvRuas.Name = "dgvRuas"
        Me.dgvRuas.RowHeadersVisible = False
        Me.dgvRuas.RowHeadersWidth = 50
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle13.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.DimGray
        Me.dgvRuas.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.dgvRuas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgvRuas.Size = New System.Drawing.Size(521, 289)
        Me.dgvRuas.TabIndex = 2
        '
        'txtSearchByRua
        '
        Me.txtSearchByRua.AllowDrag = False
        Me.txtSearchByRua.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtSearchByRua.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSearchByRua.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.txtSearchByRua.ForeColor = System.Drawing.Color.Gray
        Me.txtSearchByRua.Location = New System.Drawing.Point(66, 6)
        Me.txtSearchByRua.Name = "txtSearchByRua"
        Me.txtSearchByRua.Size = New System.Drawing.Size(468, 20)
        Me.txtSearchByRua.TabIndex = 1
        '
        'lblprocurarRua
        '
        Me.lblprocurarRua.ForeColor = System.Drawing.Color.DarkGray
        Me.lblprocurarRua.Location = New System.Drawing.Point(3, 9)
        Me.lblprocurarRua.Name = "lblprocurarRua"
        Me.lblprocurarRua.Size = New System.Drawing.Size(57, 23)
        Me.lblprocurarRua.TabIndex = 0
        Me.lblprocurarRua.Text = "Procurar :"
        '
        'JLocalidades
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.CornflowerBlue)
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.TabControl1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedSingle
        Me.Size = New System.Drawing.Size(575, 371)
        Me.Text = "SELECCIONAR LOCALIDADE"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DGCTT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgvRuas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents TabPage1 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents DGCTT As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtCodigo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtLocalidade As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtID As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTCP3 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtTCP4 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtLocalidade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCP4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TabPage2 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents dgvRuas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents txtSearchByRua As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblprocurarRua As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
