<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CCGrelhaHoraria
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle6 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle8 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.DGtempoLectivo = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtTempo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtInicio = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtTermo = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.btAddTempo = New Gizmox.WebGUI.Forms.Button()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtMinutos = New Gizmox.WebGUI.Forms.TextBox()
        Dim DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGtempoLectivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewTextBoxColumn1.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewTextBoxColumn1.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        DataGridViewTextBoxColumn1.HeaderText = " "
        DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        DataGridViewTextBoxColumn1.ReadOnly = True
        DataGridViewTextBoxColumn1.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        DataGridViewTextBoxColumn1.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        DataGridViewTextBoxColumn1.Width = 20
        '
        'DGtempoLectivo
        '
        Me.DGtempoLectivo.AllowDrag = False
        Me.DGtempoLectivo.AllowUserToAddRows = False
        Me.DGtempoLectivo.AllowUserToDeleteRows = False
        Me.DGtempoLectivo.AllowUserToResizeColumns = False
        Me.DGtempoLectivo.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGtempoLectivo.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGtempoLectivo.BackgroundColor = System.Drawing.Color.White
        Me.DGtempoLectivo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGtempoLectivo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGtempoLectivo.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGtempoLectivo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGtempoLectivo.ColumnHeadersHeight = 26
        Me.DGtempoLectivo.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtTempo, Me.dgtInicio, Me.dgtTermo, DataGridViewTextBoxColumn1})
        Me.DGtempoLectivo.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGtempoLectivo.Location = New System.Drawing.Point(0, 0)
        Me.DGtempoLectivo.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.DGtempoLectivo.Name = "DGtempoLectivo"
        DataGridViewCellStyle6.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGtempoLectivo.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGtempoLectivo.RowHeadersVisible = False
        Me.DGtempoLectivo.RowHeadersWidth = 50
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGtempoLectivo.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGtempoLectivo.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGtempoLectivo.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGtempoLectivo.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGtempoLectivo.Size = New System.Drawing.Size(210, 360)
        Me.DGtempoLectivo.TabIndex = 0
        Me.DGtempoLectivo.UseInternalPaging = False
        '
        'dgtTempo
        '
        Me.dgtTempo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtTempo.DataPropertyName = "Tempo"
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTempo.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgtTempo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTempo.HeaderText = "Tempo"
        Me.dgtTempo.Name = "dgtTempo"
        Me.dgtTempo.ReadOnly = True
        Me.dgtTempo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTempo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTempo.Width = 56
        '
        'dgtInicio
        '
        Me.dgtInicio.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtInicio.DataPropertyName = "HoraInicio"
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtInicio.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtInicio.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtInicio.HeaderText = "Início"
        Me.dgtInicio.Name = "dgtInicio"
        Me.dgtInicio.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtInicio.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtInicio.Width = 63
        '
        'dgtTermo
        '
        Me.dgtTermo.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgtTermo.DataPropertyName = "HoraTermo"
        DataGridViewCellStyle4.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.dgtTermo.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgtTermo.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtTermo.HeaderText = "Termo"
        Me.dgtTermo.Name = "dgtTermo"
        Me.dgtTermo.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtTermo.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtTermo.Width = 63
        '
        'btAddTempo
        '
        Me.btAddTempo.BackColor = System.Drawing.Color.White
        Me.btAddTempo.CustomTemplate = "BtAdicionar_Style"
        Me.btAddTempo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAddTempo.ForeColor = System.Drawing.Color.Blue
        Me.btAddTempo.Location = New System.Drawing.Point(182, 7)
        Me.btAddTempo.Name = "btAddTempo"
        Me.btAddTempo.Size = New System.Drawing.Size(24, 24)
        Me.btAddTempo.TabIndex = 1
        Me.btAddTempo.Text = "+"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(216, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(164, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "N.º minutos por tempo"
        '
        'txtMinutos
        '
        Me.txtMinutos.AllowDrag = False
        Me.txtMinutos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtMinutos.Location = New System.Drawing.Point(222, 24)
        Me.txtMinutos.Name = "txtMinutos"
        Me.txtMinutos.Size = New System.Drawing.Size(100, 20)
        Me.txtMinutos.TabIndex = 4
        Me.txtMinutos.Text = "45"
        Me.txtMinutos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CCGrelhaHoraria
        '
        Me.Controls.Add(Me.txtMinutos)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btAddTempo)
        Me.Controls.Add(Me.DGtempoLectivo)
        Me.Size = New System.Drawing.Size(380, 360)
        CType(Me.DGtempoLectivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents DGtempoLectivo As Gizmox.WebGUI.Forms.DataGridView
    Private WithEvents dgtTempo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents dgtInicio As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Private WithEvents dgtTermo As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btAddTempo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtMinutos As Gizmox.WebGUI.Forms.TextBox

End Class
