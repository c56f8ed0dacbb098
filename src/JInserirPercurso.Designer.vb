<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JInserirPercurso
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
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.ckbExpMISI = New Gizmox.WebGUI.Forms.CheckBox()
        Me.lblTurma = New Gizmox.WebGUI.Forms.Label()
        Me.cmbTurma = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ckbAgrupar = New Gizmox.WebGUI.Forms.CheckBox()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.cmbEscola = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.ckbFinanciamento = New Gizmox.WebGUI.Forms.CheckBox()
        Me.chkTermo = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtDataFim = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblLE = New Gizmox.WebGUI.Forms.Label()
        Me.cmbLinguaEstrangeira = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNomeTurma = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtDataInicio = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.cmbPercurso = New Gizmox.WebGUI.Forms.ComboBox()
        Me.JAjudaPesquisa = New Gizmox.WebGUI.Forms.Button()
        Me.lblNomeCursoProf = New Gizmox.WebGUI.Forms.Label()
        Me.txtCodigoCurso = New Gizmox.WebGUI.Forms.TextBox()
        Me.PAProfissional = New Gizmox.WebGUI.Forms.Panel()
        Me.ckbConsulta = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.ckbFCT = New Gizmox.WebGUI.Forms.CheckBox()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.PAProfissional.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.Location = New System.Drawing.Point(42, 69)
        Label4.Name = "Label6"
        Label4.Size = New System.Drawing.Size(27, 19)
        Label4.TabIndex = 0
        Label4.Text = "Fim"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.Location = New System.Drawing.Point(25, 94)
        Label7.Name = "Label8"
        Label7.Size = New System.Drawing.Size(44, 18)
        Label7.TabIndex = 0
        Label7.Text = "Turma"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.Location = New System.Drawing.Point(31, 40)
        Label9.Name = "Label5"
        Label9.Size = New System.Drawing.Size(38, 23)
        Label9.TabIndex = 0
        Label9.Text = "Início"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.Location = New System.Drawing.Point(12, 12)
        Label8.Name = "Label3"
        Label8.Size = New System.Drawing.Size(57, 23)
        Label8.TabIndex = 0
        Label8.Text = "Percurso"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.Location = New System.Drawing.Point(3, 0)
        Label3.Name = "Label1"
        Label3.Size = New System.Drawing.Size(45, 25)
        Label3.TabIndex = 0
        Label3.Text = "Código"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.Blue
        Me.btnGuardar.Location = New System.Drawing.Point(373, 289)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 25)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Gravar")
        '
        'ckbExpMISI
        '
        Me.ckbExpMISI.BackColor = System.Drawing.Color.White
        Me.ckbExpMISI.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbExpMISI.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbExpMISI.Location = New System.Drawing.Point(21, 224)
        Me.ckbExpMISI.Name = "ckbExpMISI"
        Me.ckbExpMISI.Size = New System.Drawing.Size(106, 24)
        Me.ckbExpMISI.TabIndex = 5
        Me.ckbExpMISI.Text = "Exportar MISI"
        '
        'lblTurma
        '
        Me.lblTurma.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurma.Location = New System.Drawing.Point(234, 20)
        Me.lblTurma.Name = "lblTurma"
        Me.lblTurma.Size = New System.Drawing.Size(48, 23)
        Me.lblTurma.TabIndex = 0
        Me.lblTurma.Text = "Turma"
        Me.lblTurma.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTurma.Visible = False
        '
        'cmbTurma
        '
        Me.cmbTurma.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbTurma.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.[DropDownList]
        Me.cmbTurma.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTurma.Location = New System.Drawing.Point(291, 22)
        Me.cmbTurma.Name = "cmbTurma"
        Me.cmbTurma.Size = New System.Drawing.Size(84, 21)
        Me.cmbTurma.TabIndex = 0
        Me.cmbTurma.Visible = False
        '
        'ckbAgrupar
        '
        Me.ckbAgrupar.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbAgrupar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbAgrupar.Location = New System.Drawing.Point(6, 20)
        Me.ckbAgrupar.Name = "ckbAgrupar"
        Me.ckbAgrupar.Size = New System.Drawing.Size(212, 24)
        Me.ckbAgrupar.TabIndex = 5
        Me.ckbAgrupar.Text = "Agrupar Turma para Exportação"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblTurma)
        Me.GroupBox1.Controls.Add(Me.cmbTurma)
        Me.GroupBox1.Controls.Add(Me.ckbAgrupar)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(12, 229)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 55)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'cmbEscola
        '
        Me.cmbEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbEscola.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.[DropDownList]
        Me.cmbEscola.ForeColor = System.Drawing.Color.DimGray
        Me.cmbEscola.Location = New System.Drawing.Point(84, 199)
        Me.cmbEscola.Name = "cmbEscola"
        Me.cmbEscola.Size = New System.Drawing.Size(303, 21)
        Me.cmbEscola.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(25, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Escola"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ckbFinanciamento
        '
        Me.ckbFinanciamento.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbFinanciamento.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbFinanciamento.Location = New System.Drawing.Point(293, 104)
        Me.ckbFinanciamento.Name = "ckbFinanciamento"
        Me.ckbFinanciamento.Size = New System.Drawing.Size(90, 21)
        Me.ckbFinanciamento.TabIndex = 5
        Me.ckbFinanciamento.Text = "Financiado"
        '
        'chkTermo
        '
        Me.chkTermo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkTermo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTermo.Location = New System.Drawing.Point(316, 130)
        Me.chkTermo.Name = "chkTermo"
        Me.chkTermo.Size = New System.Drawing.Size(67, 18)
        Me.chkTermo.TabIndex = 5
        Me.chkTermo.Text = "Termo"
        '
        'txtDataFim
        '
        Me.txtDataFim.AllowDrag = False
        Me.txtDataFim.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDataFim.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataFim.CustomStyle = "Masked"
        Me.txtDataFim.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataFim.Location = New System.Drawing.Point(83, 70)
        Me.txtDataFim.Mask = "##-##-####"
        Me.txtDataFim.Name = "txtDataFim"
        Me.txtDataFim.Size = New System.Drawing.Size(105, 20)
        Me.txtDataFim.TabIndex = 6
        Me.txtDataFim.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'lblLE
        '
        Me.lblLE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLE.Location = New System.Drawing.Point(41, 125)
        Me.lblLE.Name = "lblLE"
        Me.lblLE.Size = New System.Drawing.Size(28, 23)
        Me.lblLE.TabIndex = 0
        Me.lblLE.Text = "L. E."
        Me.lblLE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbLinguaEstrangeira
        '
        Me.cmbLinguaEstrangeira.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbLinguaEstrangeira.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.[DropDownList]
        Me.cmbLinguaEstrangeira.ForeColor = System.Drawing.Color.DimGray
        Me.cmbLinguaEstrangeira.Location = New System.Drawing.Point(83, 127)
        Me.cmbLinguaEstrangeira.Name = "cmbLinguaEstrangeira"
        Me.cmbLinguaEstrangeira.Size = New System.Drawing.Size(105, 21)
        Me.cmbLinguaEstrangeira.TabIndex = 0
        '
        'txtNomeTurma
        '
        Me.txtNomeTurma.AllowDrag = False
        Me.txtNomeTurma.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtNomeTurma.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtNomeTurma.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeTurma.Location = New System.Drawing.Point(83, 97)
        Me.txtNomeTurma.Name = "txtNomeTurma"
        Me.txtNomeTurma.Size = New System.Drawing.Size(105, 21)
        Me.txtNomeTurma.TabIndex = 6
        '
        'txtDataInicio
        '
        Me.txtDataInicio.AllowDrag = False
        Me.txtDataInicio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDataInicio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDataInicio.CustomStyle = "Masked"
        Me.txtDataInicio.ForeColor = System.Drawing.Color.DimGray
        Me.txtDataInicio.Location = New System.Drawing.Point(83, 43)
        Me.txtDataInicio.Mask = "##-##-####"
        Me.txtDataInicio.Name = "txtDataInicio"
        Me.txtDataInicio.Size = New System.Drawing.Size(105, 20)
        Me.txtDataInicio.TabIndex = 6
        Me.txtDataInicio.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbPercurso
        '
        Me.cmbPercurso.BackColor = System.Drawing.Color.White
        Me.cmbPercurso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbPercurso.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.[DropDownList]
        Me.cmbPercurso.DropDownWidth = 130
        Me.cmbPercurso.ForeColor = System.Drawing.Color.DimGray
        Me.cmbPercurso.Location = New System.Drawing.Point(83, 14)
        Me.cmbPercurso.Name = "cmbPercurso"
        Me.cmbPercurso.Size = New System.Drawing.Size(104, 21)
        Me.cmbPercurso.TabIndex = 0
        '
        'JAjudaPesquisa
        '
        Me.JAjudaPesquisa.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.JAjudaPesquisa.BackColor = System.Drawing.Color.White
        Me.JAjudaPesquisa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.JAjudaPesquisa.ForeColor = System.Drawing.Color.Blue
        Me.JAjudaPesquisa.Location = New System.Drawing.Point(158, 3)
        Me.JAjudaPesquisa.Name = "JAjudaPesquisa"
        Me.JAjudaPesquisa.Size = New System.Drawing.Size(21, 23)
        Me.JAjudaPesquisa.TabIndex = 0
        Me.JAjudaPesquisa.Text = "?"
        '
        'lblNomeCursoProf
        '
        Me.lblNomeCursoProf.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeCursoProf.ForeColor = System.Drawing.Color.White
        Me.lblNomeCursoProf.Location = New System.Drawing.Point(6, 29)
        Me.lblNomeCursoProf.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.lblNomeCursoProf.Name = "lblNomeCursoProf"
        Me.lblNomeCursoProf.Size = New System.Drawing.Size(168, 56)
        Me.lblNomeCursoProf.TabIndex = 0
        '
        'txtCodigoCurso
        '
        Me.txtCodigoCurso.AllowDrag = False
        Me.txtCodigoCurso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCodigoCurso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodigoCurso.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtCodigoCurso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodigoCurso.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodigoCurso.Location = New System.Drawing.Point(51, 3)
        Me.txtCodigoCurso.Name = "txtCodigoCurso"
        Me.txtCodigoCurso.Size = New System.Drawing.Size(103, 21)
        Me.txtCodigoCurso.TabIndex = 0
        Me.txtCodigoCurso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'PAProfissional
        '
        Me.PAProfissional.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Outset
        Me.PAProfissional.Controls.Add(Me.JAjudaPesquisa)
        Me.PAProfissional.Controls.Add(Me.lblNomeCursoProf)
        Me.PAProfissional.Controls.Add(Me.txtCodigoCurso)
        Me.PAProfissional.Controls.Add(Label3)
        Me.PAProfissional.Location = New System.Drawing.Point(204, 14)
        Me.PAProfissional.Name = "PAProfissional"
        Me.PAProfissional.Size = New System.Drawing.Size(183, 87)
        Me.PAProfissional.TabIndex = 5
        '
        'ckbConsulta
        '
        Me.ckbConsulta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbConsulta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbConsulta.Location = New System.Drawing.Point(228, 150)
        Me.ckbConsulta.Name = "ckbConsulta"
        Me.ckbConsulta.Size = New System.Drawing.Size(155, 41)
        Me.ckbConsulta.TabIndex = 5
        Me.ckbConsulta.Text = "Turma disponivel para utilizador consulta"
        '
        'ckbFCT
        '
        Me.ckbFCT.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbFCT.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbFCT.Location = New System.Drawing.Point(83, 160)
        Me.ckbFCT.Name = "ckbFCT"
        Me.ckbFCT.Size = New System.Drawing.Size(104, 21)
        Me.ckbFCT.TabIndex = 5
        Me.ckbFCT.Text = "FCT"
        Me.ckbFCT.Visible = False
        '
        'JInserirPercurso
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.ckbFCT)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.ckbConsulta)
        Me.Controls.Add(Me.ckbExpMISI)
        Me.Controls.Add(Me.cmbLinguaEstrangeira)
        Me.Controls.Add(Me.lblLE)
        Me.Controls.Add(Me.txtNomeTurma)
        Me.Controls.Add(Label7)
        Me.Controls.Add(Me.txtDataFim)
        Me.Controls.Add(Label4)
        Me.Controls.Add(Me.txtDataInicio)
        Me.Controls.Add(Label9)
        Me.Controls.Add(Me.cmbPercurso)
        Me.Controls.Add(Label8)
        Me.Controls.Add(Me.PAProfissional)
        Me.Controls.Add(Me.chkTermo)
        Me.Controls.Add(Me.ckbFinanciamento)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbEscola)
        Me.Controls.Add(Me.GroupBox1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.[Single]
        Me.Size = New System.Drawing.Size(406, 324)
        Me.Text = "INSERIR PERCURSO"
        Me.GroupBox1.ResumeLayout(False)
        Me.PAProfissional.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ckbExpMISI As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents lblTurma As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbTurma As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ckbAgrupar As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents cmbEscola As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ckbFinanciamento As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents chkTermo As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtDataFim As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents lblLE As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbLinguaEstrangeira As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNomeTurma As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDataInicio As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmbPercurso As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents JAjudaPesquisa As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblNomeCursoProf As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtCodigoCurso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents PAProfissional As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ckbConsulta As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents ckbFCT As Gizmox.WebGUI.Forms.CheckBox
End Class
