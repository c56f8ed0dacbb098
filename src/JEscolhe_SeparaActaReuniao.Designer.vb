<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEscolhe_SeparaActaReuniao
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
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.rbtSim = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtNao = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtnRodapeNao = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtnRodapeSim = New Gizmox.WebGUI.Forms.RadioButton()
        Me.cbxAll = New Gizmox.WebGUI.Forms.CheckBox()
        Me.DGDisciplinas = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtCheck = New Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.btnSave = New Gizmox.WebGUI.Forms.Button()
        Me.rbtPDF = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtDoc = New Gizmox.WebGUI.Forms.RadioButton()
        Me.gbFormato = New Gizmox.WebGUI.Forms.GroupBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.CheckBox1 = New Gizmox.WebGUI.Forms.CheckBox()
        Dim GroupBox3 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Dim GroupBox2 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox = New Gizmox.WebGUI.Forms.GroupBox()
        GroupBox3.SuspendLayout()
        GroupBox2.SuspendLayout()
        GroupBox1.SuspendLayout()
        CType(Me.DGDisciplinas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbFormato.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(Me.rbtSim)
        GroupBox3.Controls.Add(Me.rbtNao)
        GroupBox3.CustomTemplate = "TemporarioTitulo"
        GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox3.ForeColor = System.Drawing.Color.Blue
        GroupBox3.Location = New System.Drawing.Point(8, 13)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(313, 60)
        GroupBox3.TabIndex = 0
        GroupBox3.TabStop = False
        GroupBox3.Text = "Ata da reunião em folha separada"
        '
        'rbtSim
        '
        Me.rbtSim.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Empty)
        Me.rbtSim.CustomTemplate = "TemporarioRadioButtonStyler"
        Me.rbtSim.ForeColor = System.Drawing.Color.Blue
        Me.rbtSim.Location = New System.Drawing.Point(73, 24)
        Me.rbtSim.Margin = New Gizmox.WebGUI.Forms.Padding(0, 5, 0, 0)
        Me.rbtSim.Name = "rbtSim"
        Me.rbtSim.Size = New System.Drawing.Size(75, 24)
        Me.rbtSim.TabIndex = 1
        Me.rbtSim.Tag = "1"
        Me.rbtSim.Text = "Sim"
        '
        'rbtNao
        '
        Me.rbtNao.Checked = True
        Me.rbtNao.CustomTemplate = "TemporarioRadioButtonStyler"
        Me.rbtNao.ForeColor = System.Drawing.Color.Blue
        Me.rbtNao.Location = New System.Drawing.Point(176, 24)
        Me.rbtNao.Margin = New Gizmox.WebGUI.Forms.Padding(0, 5, 0, 0)
        Me.rbtNao.Name = "rbtNao"
        Me.rbtNao.Size = New System.Drawing.Size(75, 24)
        Me.rbtNao.TabIndex = 2
        Me.rbtNao.Tag = "2"
        Me.rbtNao.Text = "Não"
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(Me.rbtnRodapeNao)
        GroupBox2.Controls.Add(Me.rbtnRodapeSim)
        GroupBox2.CustomTemplate = "TemporarioTitulo"
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.ForeColor = System.Drawing.Color.Blue
        GroupBox2.Location = New System.Drawing.Point(8, 74)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(313, 60)
        GroupBox2.TabIndex = 3
        GroupBox2.TabStop = False
        GroupBox2.Text = "Com rodapé"
        '
        'rbtnRodapeNao
        '
        Me.rbtnRodapeNao.CustomTemplate = "TemporarioRadioButtonStyler"
        Me.rbtnRodapeNao.ForeColor = System.Drawing.Color.Blue
        Me.rbtnRodapeNao.Location = New System.Drawing.Point(176, 24)
        Me.rbtnRodapeNao.Margin = New Gizmox.WebGUI.Forms.Padding(0, 5, 0, 0)
        Me.rbtnRodapeNao.Name = "rbtnRodapeNao"
        Me.rbtnRodapeNao.Size = New System.Drawing.Size(75, 24)
        Me.rbtnRodapeNao.TabIndex = 3
        Me.rbtnRodapeNao.Tag = "2"
        Me.rbtnRodapeNao.Text = "Não"
        '
        'rbtnRodapeSim
        '
        Me.rbtnRodapeSim.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Empty)
        Me.rbtnRodapeSim.Checked = True
        Me.rbtnRodapeSim.CustomTemplate = "TemporarioRadioButtonStyler"
        Me.rbtnRodapeSim.ForeColor = System.Drawing.Color.Blue
        Me.rbtnRodapeSim.Location = New System.Drawing.Point(73, 24)
        Me.rbtnRodapeSim.Margin = New Gizmox.WebGUI.Forms.Padding(0, 5, 0, 0)
        Me.rbtnRodapeSim.Name = "rbtnRodapeSim"
        Me.rbtnRodapeSim.Size = New System.Drawing.Size(75, 24)
        Me.rbtnRodapeSim.TabIndex = 2
        Me.rbtnRodapeSim.Tag = "1"
        Me.rbtnRodapeSim.Text = "Sim"
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(Me.CheckBox1)
        GroupBox1.Controls.Add(Me.cbxAll)
        GroupBox1.Controls.Add(Me.DGDisciplinas)
        GroupBox1.CustomTemplate = "TemporarioTitulo"
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.Blue
        GroupBox1.Location = New System.Drawing.Point(9, 201)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(313, 172)
        GroupBox1.TabIndex = 2
        GroupBox1.TabStop = False
        GroupBox1.Text = "Professores para impressão"
        '
        'cbxAll
        '
        Me.cbxAll.AutoSize = True
        Me.cbxAll.Location = New System.Drawing.Point(23, 31)
        Me.cbxAll.Name = "cbxAll"
        Me.cbxAll.Size = New System.Drawing.Size(15, 14)
        Me.cbxAll.TabIndex = 2
        '
        'DGDisciplinas
        '
        Me.DGDisciplinas.AllowDrag = False
        Me.DGDisciplinas.AllowDragTargetsPropagation = false
        Me.DGDisciplinas.AllowUserToAddRows = false
        Me.DGDisciplinas.AllowUserToDeleteRows = false
        Me.DGDisciplinas.AllowUserToResizeColumns = false
        Me.DGDisciplinas.AllowUserToResizeRows = false
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer), CType(CType(240,Byte),Integer))
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDisciplinas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGDisciplinas.BackgroundColor = System.Drawing.Color.White
        Me.DGDisciplinas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.DGDisciplinas.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGDisciplinas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGDisciplinas.ColumnHeadersHeight = 26
        Me.DGDisciplinas.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGDisciplinas.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtCheck, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.DGDisciplinas.CustomTemplate = "TemporarioNovoStyle"
        Me.DGDisciplinas.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DGDisciplinas.Location = New System.Drawing.Point(3, 17)
        Me.DGDisciplinas.Margin = New Gizmox.WebGUI.Forms.Padding(10)
        Me.DGDisciplinas.Name = "DGDisciplinas"
        Me.DGDisciplinas.RowHeadersVisible = false
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGDisciplinas.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGDisciplinas.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGDisciplinas.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGDisciplinas.Size = New System.Drawing.Size(307, 152)
        Me.DGDisciplinas.TabIndex = 1
        Me.DGDisciplinas.UseInternalPaging = false
        '
        'dgtCheck
        '
        Me.dgtCheck.HeaderText = " "
        Me.dgtCheck.Name = "dgtCheck"
        Me.dgtCheck.Width = 25
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle2.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn1.HeaderText = "Professor"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = true
        Me.DataGridViewTextBoxColumn1.Width = 245
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = " "
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = true
        Me.DataGridViewTextBoxColumn2.Width = 18
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right),Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.White
        Me.btnSave.CustomTemplate = "BtImprime_Style"
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Blue
        Me.btnSave.Location = New System.Drawing.Point(296, 385)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(25, 25)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btnSave, "Imprimir")
        '
        'rbtPDF
        '
        Me.rbtPDF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Empty)
        Me.rbtPDF.CustomTemplate = "TemporarioRadioButtonStyler"
        Me.rbtPDF.ForeColor = System.Drawing.Color.Blue
        Me.rbtPDF.Location = New System.Drawing.Point(73, 24)
        Me.rbtPDF.Margin = New Gizmox.WebGUI.Forms.Padding(0, 5, 0, 0)
        Me.rbtPDF.Name = "rbtPDF"
        Me.rbtPDF.Size = New System.Drawing.Size(75, 24)
        Me.rbtPDF.TabIndex = 2
        Me.rbtPDF.Tag = "1"
        Me.rbtPDF.Text = "PDF"
        '
        'rbtDoc
        '
        Me.rbtDoc.CustomTemplate = "TemporarioRadioButtonStyler"
        Me.rbtDoc.ForeColor = System.Drawing.Color.Blue
        Me.rbtDoc.Location = New System.Drawing.Point(176, 24)
        Me.rbtDoc.Margin = New Gizmox.WebGUI.Forms.Padding(0, 5, 0, 0)
        Me.rbtDoc.Name = "rbtDoc"
        Me.rbtDoc.Size = New System.Drawing.Size(75, 24)
        Me.rbtDoc.TabIndex = 3
        Me.rbtDoc.Tag = "2"
        Me.rbtDoc.Text = "Word"
        '
        'gbFormato
        '
        Me.gbFormato.Controls.Add(Me.rbtPDF)
        Me.gbFormato.Controls.Add(Me.rbtDoc)
        Me.gbFormato.CustomTemplate = "TemporarioTitulo"
        Me.gbFormato.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.gbFormato.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbFormato.ForeColor = System.Drawing.Color.Blue
        Me.gbFormato.Location = New System.Drawing.Point(8, 135)
        Me.gbFormato.Name = "gbFormato"
        Me.gbFormato.Size = New System.Drawing.Size(313, 60)
        Me.gbFormato.TabIndex = 4
        Me.gbFormato.TabStop = False
        Me.gbFormato.Text = "Formato"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.White
        Me.CheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBox1.Location = New System.Drawing.Point(240, 0)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox1.TabIndex = 5
        Me.CheckBox1.Text = "Da turma"
        '
        'JEscolhe_SeparaActaReuniao
        '
        Me.BackColor = System.Drawing.Color.Empty
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Empty)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(GroupBox1)
        Me.Controls.Add(GroupBox2)
        Me.Controls.Add(Me.gbFormato)
        Me.Controls.Add(GroupBox3)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(331, 419)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterScreen
        Me.Text = "OPÇÕES IMPRESSÃO"
        GroupBox3.ResumeLayout(false)
        GroupBox2.ResumeLayout(false)
        GroupBox1.ResumeLayout(false)
        CType(Me.DGDisciplinas, System.ComponentModel.ISupportInitialize).EndInit
        Me.gbFormato.ResumeLayout(false)
        Me.ResumeLayout(false)
    End Sub
    Private WithEvents btnSave As Gizmox.WebGUI.Forms.Button
    Private WithEvents rbtSim As Gizmox.WebGUI.Forms.RadioButton
    Private WithEvents rbtNao As Gizmox.WebGUI.Forms.RadioButton
    Private WithEvents rbtPDF As Gizmox.WebGUI.Forms.RadioButton
    Private WithEvents rbtDoc As Gizmox.WebGUI.Forms.RadioButton
    Private WithEvents gbFormato As Gizmox.WebGUI.Forms.GroupBox
    Private WithEvents rbtnRodapeNao As Gizmox.WebGUI.Forms.RadioButton
    Private WithEvents rbtnRodapeSim As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents cbxAll As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents DGDisciplinas As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtCheck As Gizmox.WebGUI.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckBox1 As Gizmox.WebGUI.Forms.CheckBox
End Class
