<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuAuxilios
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
        Me.DG = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtData = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtHora = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtSumario = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtProfessor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtModulo = New Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbDisciplina = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbTurma = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Button2 = New Gizmox.WebGUI.Forms.Button()
        CType(Me.DG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DG
        '
        Me.DG.AllowDrag = false
        Me.DG.ColumnHeadersHeightSizeMode = Gizmox.WebGUI.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DG.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtData, Me.dgtHora, Me.dgtSumario, Me.dgtProfessor, Me.dgtModulo})
        Me.DG.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.DG.Location = New System.Drawing.Point(0, 42)
        Me.DG.Name = "DG"
        Me.DG.Size = New System.Drawing.Size(1000, 308)
        Me.DG.TabIndex = 0
        Me.DG.UseInternalPaging = false
        '
        'dgtData
        '
        Me.dgtData.HeaderText = "Data"
        Me.dgtData.Name = "dgtData"
        Me.dgtData.Width = 70
        '
        'dgtHora
        '
        Me.dgtHora.FillWeight = 69.40308!
        Me.dgtHora.HeaderText = "Inicio - Fim"
        Me.dgtHora.Name = "dgtHora"
        '
        'dgtSumario
        '
        Me.dgtSumario.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgtSumario.HeaderText = "Sumário"
        Me.dgtSumario.Name = "dgtSumario"
        '
        'dgtProfessor
        '
        Me.dgtProfessor.FillWeight = 95.4881!
        Me.dgtProfessor.HeaderText = "Professor"
        Me.dgtProfessor.Name = "dgtProfessor"
        '
        'dgtModulo
        '
        Me.dgtModulo.AutoComplete = false
        Me.dgtModulo.DisplayStyleForCurrentCellOnly = true
        Me.dgtModulo.FillWeight = 135.2875!
        Me.dgtModulo.HeaderText = "Módulo"
        Me.dgtModulo.Name = "dgtModulo"
        Me.dgtModulo.Width = 200
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmbDisciplina)
        Me.Panel1.Controls.Add(Me.cmbTurma)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 42)
        Me.Panel1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(214, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 18)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Disciplina"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Turma"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbDisciplina
        '
        Me.cmbDisciplina.AllowDrag = false
        Me.cmbDisciplina.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisciplina.FormattingEnabled = true
        Me.cmbDisciplina.Location = New System.Drawing.Point(287, 12)
        Me.cmbDisciplina.Name = "cmbDisciplina"
        Me.cmbDisciplina.Size = New System.Drawing.Size(383, 21)
        Me.cmbDisciplina.TabIndex = 1
        '
        'cmbTurma
        '
        Me.cmbTurma.AllowDrag = false
        Me.cmbTurma.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTurma.FormattingEnabled = true
        Me.cmbTurma.Location = New System.Drawing.Point(66, 12)
        Me.cmbTurma.Name = "cmbTurma"
        Me.cmbTurma.Size = New System.Drawing.Size(126, 21)
        Me.cmbTurma.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(910, 10)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Guardar"
        '
        'MenuAuxilios
        '
        Me.Controls.Add(Me.DG)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(1000, 350)
        Me.Text = "Transferência de sumários"
        CType(Me.DG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents DG As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtData As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtHora As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtSumario As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtProfessor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtModulo As Gizmox.WebGUI.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Button2 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbDisciplina As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbTurma As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
End Class
