<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_CorrespondensiaMISI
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
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.cmbCursosMISI = New Gizmox.WebGUI.Forms.ComboBox()
        Me.LblNomeCurso = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.DGDisciplinas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDisciplinaEFA = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtDisciplinaMISI = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        CType(Me.DGDisciplinas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.Blue
        Me.btnGuardar.Location = New System.Drawing.Point(380, 267)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 25)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Gravar")
        '
        'cmbCursosMISI
        '
        Me.cmbCursosMISI.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbCursosMISI.Location = New System.Drawing.Point(12, 41)
        Me.cmbCursosMISI.Name = "cmbCursosMISI"
        Me.cmbCursosMISI.Size = New System.Drawing.Size(391, 21)
        Me.cmbCursosMISI.TabIndex = 4
        '
        'LblNomeCurso
        '
        Me.LblNomeCurso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNomeCurso.Location = New System.Drawing.Point(12, 11)
        Me.LblNomeCurso.Name = "LblNomeCurso"
        Me.LblNomeCurso.Size = New System.Drawing.Size(391, 27)
        Me.LblNomeCurso.TabIndex = 0
        Me.LblNomeCurso.Text = "Nome do Curso"
        Me.LblNomeCurso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGDisciplinas
        '
        Me.DGDisciplinas.AllowDrag = False
        Me.DGDisciplinas.AllowUserToAddRows = False
        Me.DGDisciplinas.AllowUserToDeleteRows = False
        Me.DGDisciplinas.AllowUserToResizeColumns = False
        Me.DGDisciplinas.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDisciplinas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGDisciplinas.BackgroundColor = System.Drawing.Color.White
        Me.DGDisciplinas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGDisciplinas.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Me.DGDisciplinas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.True
        Me.DGDisciplinas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGDisciplinas.ColumnHeadersHeight = 26
        Me.DGDisciplinas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDisciplinaEFA, Me.dgtDisciplinaMISI})
        Me.DGDisciplinas.Location = New System.Drawing.Point(12, 68)
        Me.DGDisciplinas.Name = "DGDisciplinas"
        Me.DGDisciplinas.RowHeadersVisible = False
        Me.DGDisciplinas.RowHeadersWidth = 50
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.WhiteSmoke
        Me.DGDisciplinas.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGDisciplinas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDisciplinas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDisciplinas.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullColumnSelect
        Me.DGDisciplinas.Size = New System.Drawing.Size(391, 193)
        Me.DGDisciplinas.TabIndex = 5
        '
        'dgtDisciplinaEFA
        '
        Me.dgtDisciplinaEFA.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDisciplinaEFA.HeaderText = "Disciplina EFA"
        Me.dgtDisciplinaEFA.Name = "dgtDisciplinaEFA"
        Me.dgtDisciplinaEFA.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.False
        Me.dgtDisciplinaEFA.Width = 195
        '
        'dgtDisciplinaMISI
        '
        Me.dgtDisciplinaMISI.AutoComplete = False
        Me.dgtDisciplinaMISI.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDisciplinaMISI.DisplayStyleForCurrentCellOnly = True
        Me.dgtDisciplinaMISI.HeaderText = "Disciplina MISI"
        Me.dgtDisciplinaMISI.Name = "dgtDisciplinaMISI"
        Me.dgtDisciplinaMISI.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.False
        Me.dgtDisciplinaMISI.Width = 195
        '
        'J_CorrespondensiaMISI
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.DGDisciplinas)
        Me.Controls.Add(Me.LblNomeCurso)
        Me.Controls.Add(Me.cmbCursosMISI)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(415, 303)
        Me.Text = "ADICIONAR CORRESPONDÊNCIA MISI"
        CType(Me.DGDisciplinas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbCursosMISI As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents LblNomeCurso As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents DGDisciplinas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDisciplinaEFA As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtDisciplinaMISI As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
End Class
