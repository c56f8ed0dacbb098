<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JRegistoDados
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox WebGUI Windows Form Designer
    'It can be modified using the Gizmox WebGUI Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label18 As Gizmox.WebGUI.Forms.Label
        Dim Label19 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label22 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Me.ckbTrabEstudante = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtPercurso = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label20 = New Gizmox.WebGUI.Forms.Label()
        Me.PACooperacao = New Gizmox.WebGUI.Forms.Panel()
        Me.mskValidade = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.mskInicio = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.rbtEncEncEdu = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtEncOrgEstatal = New Gizmox.WebGUI.Forms.RadioButton()
        Me.PADesenvolvimento = New Gizmox.WebGUI.Forms.Panel()
        Me.txtCapitacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label17 = New Gizmox.WebGUI.Forms.Label()
        Me.PAContratoME = New Gizmox.WebGUI.Forms.Panel()
        Me.cmbContratoME = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbInternet = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbComputador = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ckbNecessEsp = New Gizmox.WebGUI.Forms.CheckBox()
        Me.grpEE = New Gizmox.WebGUI.Forms.GroupBox()
        Me.pnlEE = New Gizmox.WebGUI.Forms.Panel()
        Me.TxtResidencia = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmbSituacaoEmprego = New Gizmox.WebGUI.Forms.ComboBox()
        Me.TxtNIF = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmbProfissao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.btnCodigoPostal = New Gizmox.WebGUI.Forms.Button()
        Me.btnProcurarProfissao = New Gizmox.WebGUI.Forms.Button()
        Me.TxtLocalidade = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbNaturalidade = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtFax = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtSegundaParteCodigoPostal = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmbFormacaoAcademica = New Gizmox.WebGUI.Forms.ComboBox()
        Me.TxtPrimeiraParteCodigoPostal = New Gizmox.WebGUI.Forms.TextBox()
        Me.TxtEmail = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbNacionalidade = New Gizmox.WebGUI.Forms.ComboBox()
        Me.CmbDistrito = New Gizmox.WebGUI.Forms.ComboBox()
        Me.TxtTelemovel = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmbConcelho = New Gizmox.WebGUI.Forms.ComboBox()
        Me.TxtTelefone = New Gizmox.WebGUI.Forms.TextBox()
        Me.CmbFreguesia = New Gizmox.WebGUI.Forms.ComboBox()
        Me.TxtNomeEncarregadoEducacao = New Gizmox.WebGUI.Forms.TextBox()
        Me.btnRefresh = New Gizmox.WebGUI.Forms.Button()
        Me.CmbParentescoEncarregadoEducacao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtIDCodigoPostal = New Gizmox.WebGUI.Forms.TextBox()
        Me.FlowLayoutPanel12 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.grpNEE = New Gizmox.WebGUI.Forms.GroupBox()
        Me.pnlNEE = New Gizmox.WebGUI.Forms.Panel()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label22 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        Label19 = New Gizmox.WebGUI.Forms.Label()
        Label18 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        GroupBox2.SuspendLayout()
        Me.PACooperacao.SuspendLayout()
        Me.PADesenvolvimento.SuspendLayout()
        Me.PAContratoME.SuspendLayout()
        Me.grpEE.SuspendLayout()
        Me.pnlEE.SuspendLayout()
        Me.grpNEE.SuspendLayout()
        Me.pnlNEE.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Label5.Location = New System.Drawing.Point(10, 237)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(64, 17)
        Label5.TabIndex = 0
        Label5.Text = "S. Emprego"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Label6.Location = New System.Drawing.Point(21, 207)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(53, 17)
        Label6.TabIndex = 0
        Label6.Text = "Profissão"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Label22.Location = New System.Drawing.Point(45, 146)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(29, 17)
        Label22.TabIndex = 0
        Label22.Text = "Fax"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Label7.Location = New System.Drawing.Point(0, 175)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(74, 17)
        Label7.TabIndex = 0
        Label7.Text = "F. Académica"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Label10.Location = New System.Drawing.Point(179, 146)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(38, 17)
        Label10.TabIndex = 0
        Label10.Text = "E-mail"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Label13.Location = New System.Drawing.Point(433, 88)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(59, 17)
        Label13.TabIndex = 0
        Label13.Text = "Telef./Tlm."
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Label3.Location = New System.Drawing.Point(14, 85)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(60, 23)
        Label3.TabIndex = 0
        Label3.Text = "Cód.Postal"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.Location = New System.Drawing.Point(500, 3)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(31, 17)
        Label9.TabIndex = 0
        Label9.Text = "NIF"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Label12.Location = New System.Drawing.Point(451, 58)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(80, 17)
        Label12.TabIndex = 0
        Label12.Text = "Nacionalidade"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Label8.Location = New System.Drawing.Point(205, 21)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(36, 17)
        Label8.TabIndex = 0
        Label8.Text = "Nome"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Label11.Location = New System.Drawing.Point(451, 34)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(80, 17)
        Label11.TabIndex = 0
        Label11.Text = "Naturalidade"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.Location = New System.Drawing.Point(14, 3)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(60, 17)
        Label2.TabIndex = 0
        Label2.Text = "Residência"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.Location = New System.Drawing.Point(51, 22)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(27, 17)
        Label1.TabIndex = 0
        Label1.Text = "Tipo"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Label14.Location = New System.Drawing.Point(3, 5)
        Label14.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(93, 17)
        Label14.TabIndex = 0
        Label14.Text = "Tipo Contrato ME"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(Me.ckbTrabEstudante)
        GroupBox2.Controls.Add(Me.txtPercurso)
        GroupBox2.Controls.Add(Me.Label20)
        GroupBox2.Controls.Add(Me.PACooperacao)
        GroupBox2.Controls.Add(Me.PADesenvolvimento)
        GroupBox2.Controls.Add(Label16)
        GroupBox2.Controls.Add(Me.PAContratoME)
        GroupBox2.Controls.Add(Me.CmbInternet)
        GroupBox2.Controls.Add(Label15)
        GroupBox2.Controls.Add(Me.CmbComputador)
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.ForeColor = System.Drawing.Color.Black
        GroupBox2.Location = New System.Drawing.Point(9, 330)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(706, 175)
        GroupBox2.TabIndex = 3
        GroupBox2.TabStop = False
        GroupBox2.Text = "Aluno"
        '
        'ckbTrabEstudante
        '
        Me.ckbTrabEstudante.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ckbTrabEstudante.Location = New System.Drawing.Point(58, 74)
        Me.ckbTrabEstudante.Name = "ckbTrabEstudante"
        Me.ckbTrabEstudante.Size = New System.Drawing.Size(138, 24)
        Me.ckbTrabEstudante.TabIndex = 1
        Me.ckbTrabEstudante.Text = "Trabalhador estudante"
        '
        'txtPercurso
        '
        Me.txtPercurso.AllowDrag = False
        Me.txtPercurso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtPercurso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPercurso.ForeColor = System.Drawing.Color.DimGray
        Me.txtPercurso.Location = New System.Drawing.Point(86, 115)
        Me.txtPercurso.Multiline = True
        Me.txtPercurso.Name = "txtPercurso"
        Me.txtPercurso.Size = New System.Drawing.Size(608, 48)
        Me.txtPercurso.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(27, 123)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(51, 17)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Percurso"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PACooperacao
        '
        Me.PACooperacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle3D
        Me.PACooperacao.Controls.Add(Label19)
        Me.PACooperacao.Controls.Add(Label18)
        Me.PACooperacao.Controls.Add(Me.mskValidade)
        Me.PACooperacao.Controls.Add(Me.mskInicio)
        Me.PACooperacao.Controls.Add(Me.rbtEncEncEdu)
        Me.PACooperacao.Controls.Add(Me.rbtEncOrgEstatal)
        Me.PACooperacao.Location = New System.Drawing.Point(279, 53)
        Me.PACooperacao.Name = "PACooperacao"
        Me.PACooperacao.Size = New System.Drawing.Size(415, 54)
        Me.PACooperacao.TabIndex = 3
        Me.PACooperacao.Visible = False
        '
        'Label19
        '
        Label19.Location = New System.Drawing.Point(261, 24)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(47, 23)
        Label19.TabIndex = 0
        Label19.Text = "Validade"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Label18.Location = New System.Drawing.Point(261, 1)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(47, 23)
        Label18.TabIndex = 0
        Label18.Text = "Início"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mskValidade
        '
        Me.mskValidade.AllowDrag = False
        Me.mskValidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.mskValidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.mskValidade.CustomStyle = "Masked"
        Me.mskValidade.ForeColor = System.Drawing.Color.DimGray
        Me.mskValidade.Location = New System.Drawing.Point(312, 27)
        Me.mskValidade.Mask = "##-##-####"
        Me.mskValidade.Name = "mskValidade"
        Me.mskValidade.Size = New System.Drawing.Size(100, 20)
        Me.mskValidade.TabIndex = 3
        Me.mskValidade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'mskInicio
        '
        Me.mskInicio.AllowDrag = False
        Me.mskInicio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.mskInicio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.mskInicio.CustomStyle = "Masked"
        Me.mskInicio.ForeColor = System.Drawing.Color.DimGray
        Me.mskInicio.Location = New System.Drawing.Point(312, 3)
        Me.mskInicio.Mask = "##-##-####"
        Me.mskInicio.Name = "mskInicio"
        Me.mskInicio.Size = New System.Drawing.Size(100, 20)
        Me.mskInicio.TabIndex = 2
        Me.mskInicio.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'rbtEncEncEdu
        '
        Me.rbtEncEncEdu.Location = New System.Drawing.Point(8, 27)
        Me.rbtEncEncEdu.Name = "rbtEncEncEdu"
        Me.rbtEncEncEdu.Size = New System.Drawing.Size(247, 24)
        Me.rbtEncEncEdu.TabIndex = 1
        Me.rbtEncEncEdu.Text = "Encaminhado pelo Encarregado de Educação"
        '
        'rbtEncOrgEstatal
        '
        Me.rbtEncOrgEstatal.Location = New System.Drawing.Point(8, 3)
        Me.rbtEncOrgEstatal.Name = "rbtEncOrgEstatal"
        Me.rbtEncOrgEstatal.Size = New System.Drawing.Size(205, 24)
        Me.rbtEncOrgEstatal.TabIndex = 0
        Me.rbtEncOrgEstatal.Text = "Encaminhado por Organismo Estatal"
        '
        'PADesenvolvimento
        '
        Me.PADesenvolvimento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle3D
        Me.PADesenvolvimento.Controls.Add(Me.txtCapitacao)
        Me.PADesenvolvimento.Controls.Add(Me.Label17)
        Me.PADesenvolvimento.Location = New System.Drawing.Point(309, 53)
        Me.PADesenvolvimento.Name = "PADesenvolvimento"
        Me.PADesenvolvimento.Size = New System.Drawing.Size(385, 48)
        Me.PADesenvolvimento.TabIndex = 3
        Me.PADesenvolvimento.Visible = False
        '
        'txtCapitacao
        '
        Me.txtCapitacao.AllowDrag = False
        Me.txtCapitacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtCapitacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCapitacao.Location = New System.Drawing.Point(199, 14)
        Me.txtCapitacao.Name = "txtCapitacao"
        Me.txtCapitacao.Size = New System.Drawing.Size(87, 20)
        Me.txtCapitacao.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(8, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(185, 23)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Capitação do Agregado Familiar"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.Location = New System.Drawing.Point(14, 48)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(158, 17)
        Label16.TabIndex = 0
        Label16.Text = "Tem acesso à Internet em casa"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PAContratoME
        '
        Me.PAContratoME.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle3D
        Me.PAContratoME.Controls.Add(Me.cmbContratoME)
        Me.PAContratoME.Controls.Add(Label14)
        Me.PAContratoME.Location = New System.Drawing.Point(255, 21)
        Me.PAContratoME.Name = "PAContratoME"
        Me.PAContratoME.Size = New System.Drawing.Size(243, 26)
        Me.PAContratoME.TabIndex = 2
        '
        'cmbContratoME
        '
        Me.cmbContratoME.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbContratoME.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbContratoME.ForeColor = System.Drawing.Color.DimGray
        Me.cmbContratoME.Location = New System.Drawing.Point(106, 2)
        Me.cmbContratoME.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.cmbContratoME.Name = "cmbContratoME"
        Me.cmbContratoME.Size = New System.Drawing.Size(116, 21)
        Me.cmbContratoME.TabIndex = 0
        '
        'CmbInternet
        '
        Me.CmbInternet.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbInternet.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbInternet.DropDownWidth = 63
        Me.CmbInternet.ForeColor = System.Drawing.Color.DimGray
        Me.CmbInternet.Location = New System.Drawing.Point(182, 47)
        Me.CmbInternet.Name = "CmbInternet"
        Me.CmbInternet.Size = New System.Drawing.Size(63, 21)
        Me.CmbInternet.TabIndex = 0
        '
        'Label15
        '
        Label15.Location = New System.Drawing.Point(14, 23)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(129, 17)
        Label15.TabIndex = 0
        Label15.Text = "Tem computador em casa"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbComputador
        '
        Me.CmbComputador.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbComputador.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbComputador.DropDownWidth = 63
        Me.CmbComputador.ForeColor = System.Drawing.Color.DimGray
        Me.CmbComputador.Location = New System.Drawing.Point(182, 22)
        Me.CmbComputador.Name = "CmbComputador"
        Me.CmbComputador.Size = New System.Drawing.Size(63, 21)
        Me.CmbComputador.TabIndex = 0
        '
        'ckbNecessEsp
        '
        Me.ckbNecessEsp.Location = New System.Drawing.Point(11, 8)
        Me.ckbNecessEsp.Name = "ckbNecessEsp"
        Me.ckbNecessEsp.Size = New System.Drawing.Size(138, 24)
        Me.ckbNecessEsp.TabIndex = 1
        Me.ckbNecessEsp.Text = "Necessidades Especiais"
        '
        'grpEE
        '
        Me.grpEE.Controls.Add(Me.pnlEE)
        Me.grpEE.Controls.Add(Label8)
        Me.grpEE.Controls.Add(Me.TxtNomeEncarregadoEducacao)
        Me.grpEE.Controls.Add(Me.btnRefresh)
        Me.grpEE.Controls.Add(Label1)
        Me.grpEE.Controls.Add(Me.CmbParentescoEncarregadoEducacao)
        Me.grpEE.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.grpEE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEE.ForeColor = System.Drawing.Color.Black
        Me.grpEE.Location = New System.Drawing.Point(9, 9)
        Me.grpEE.Name = "grpEE"
        Me.grpEE.Size = New System.Drawing.Size(706, 316)
        Me.grpEE.TabIndex = 2
        Me.grpEE.TabStop = False
        Me.grpEE.Text = "Encarregado de Educação"
        '
        'pnlEE
        '
        Me.pnlEE.Controls.Add(Me.TxtResidencia)
        Me.pnlEE.Controls.Add(Label5)
        Me.pnlEE.Controls.Add(Label2)
        Me.pnlEE.Controls.Add(Me.CmbSituacaoEmprego)
        Me.pnlEE.Controls.Add(Me.TxtNIF)
        Me.pnlEE.Controls.Add(Label6)
        Me.pnlEE.Controls.Add(Label11)
        Me.pnlEE.Controls.Add(Me.CmbProfissao)
        Me.pnlEE.Controls.Add(Me.btnCodigoPostal)
        Me.pnlEE.Controls.Add(Label22)
        Me.pnlEE.Controls.Add(Label12)
        Me.pnlEE.Controls.Add(Me.btnProcurarProfissao)
        Me.pnlEE.Controls.Add(Me.TxtLocalidade)
        Me.pnlEE.Controls.Add(Label7)
        Me.pnlEE.Controls.Add(Me.cmbNaturalidade)
        Me.pnlEE.Controls.Add(Me.txtFax)
        Me.pnlEE.Controls.Add(Me.TxtSegundaParteCodigoPostal)
        Me.pnlEE.Controls.Add(Label10)
        Me.pnlEE.Controls.Add(Label9)
        Me.pnlEE.Controls.Add(Me.CmbFormacaoAcademica)
        Me.pnlEE.Controls.Add(Me.TxtPrimeiraParteCodigoPostal)
        Me.pnlEE.Controls.Add(Me.TxtEmail)
        Me.pnlEE.Controls.Add(Me.cmbNacionalidade)
        Me.pnlEE.Controls.Add(Me.CmbDistrito)
        Me.pnlEE.Controls.Add(Me.TxtTelemovel)
        Me.pnlEE.Controls.Add(Me.CmbConcelho)
        Me.pnlEE.Controls.Add(Label3)
        Me.pnlEE.Controls.Add(Label13)
        Me.pnlEE.Controls.Add(Me.TxtTelefone)
        Me.pnlEE.Controls.Add(Me.CmbFreguesia)
        Me.pnlEE.Location = New System.Drawing.Point(3, 46)
        Me.pnlEE.Name = "pnlEE"
        Me.pnlEE.Size = New System.Drawing.Size(703, 262)
        Me.pnlEE.TabIndex = 1
        '
        'TxtResidencia
        '
        Me.TxtResidencia.AllowDrag = False
        Me.TxtResidencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtResidencia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtResidencia.ForeColor = System.Drawing.Color.DimGray
        Me.TxtResidencia.Location = New System.Drawing.Point(82, 3)
        Me.TxtResidencia.Multiline = True
        Me.TxtResidencia.Name = "TxtResidencia"
        Me.TxtResidencia.Size = New System.Drawing.Size(366, 75)
        Me.TxtResidencia.TabIndex = 0
        '
        'CmbSituacaoEmprego
        '
        Me.CmbSituacaoEmprego.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbSituacaoEmprego.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbSituacaoEmprego.ForeColor = System.Drawing.Color.DimGray
        Me.CmbSituacaoEmprego.Location = New System.Drawing.Point(82, 236)
        Me.CmbSituacaoEmprego.Name = "CmbSituacaoEmprego"
        Me.CmbSituacaoEmprego.Size = New System.Drawing.Size(609, 21)
        Me.CmbSituacaoEmprego.TabIndex = 0
        '
        'TxtNIF
        '
        Me.TxtNIF.AllowDrag = False
        Me.TxtNIF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtNIF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtNIF.ForeColor = System.Drawing.Color.DimGray
        Me.TxtNIF.Location = New System.Drawing.Point(536, 3)
        Me.TxtNIF.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtNIF.Name = "TxtNIF"
        Me.TxtNIF.Size = New System.Drawing.Size(155, 21)
        Me.TxtNIF.TabIndex = 0
        Me.TxtNIF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmbProfissao
        '
        Me.CmbProfissao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbProfissao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbProfissao.ForeColor = System.Drawing.Color.DimGray
        Me.CmbProfissao.Location = New System.Drawing.Point(82, 205)
        Me.CmbProfissao.Name = "CmbProfissao"
        Me.CmbProfissao.Size = New System.Drawing.Size(581, 21)
        Me.CmbProfissao.TabIndex = 0
        '
        'btnCodigoPostal
        '
        Me.btnCodigoPostal.BackColor = System.Drawing.Color.White
        Me.btnCodigoPostal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCodigoPostal.ForeColor = System.Drawing.Color.Blue
        Me.btnCodigoPostal.Location = New System.Drawing.Point(401, 85)
        Me.btnCodigoPostal.Name = "btnCodigoPostal"
        Me.btnCodigoPostal.Size = New System.Drawing.Size(23, 22)
        Me.btnCodigoPostal.TabIndex = 0
        Me.btnCodigoPostal.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btnCodigoPostal, "Seleccionar Localidade")
        '
        'btnProcurarProfissao
        '
        Me.btnProcurarProfissao.BackColor = System.Drawing.Color.White
        Me.btnProcurarProfissao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProcurarProfissao.ForeColor = System.Drawing.Color.Blue
        Me.btnProcurarProfissao.Location = New System.Drawing.Point(667, 204)
        Me.btnProcurarProfissao.Name = "btnProcurarProfissao"
        Me.btnProcurarProfissao.Size = New System.Drawing.Size(23, 22)
        Me.btnProcurarProfissao.TabIndex = 0
        Me.btnProcurarProfissao.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btnProcurarProfissao, "Seleccionar Profissão")
        '
        'TxtLocalidade
        '
        Me.TxtLocalidade.AllowDrag = False
        Me.TxtLocalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtLocalidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtLocalidade.ForeColor = System.Drawing.Color.DimGray
        Me.TxtLocalidade.Location = New System.Drawing.Point(178, 86)
        Me.TxtLocalidade.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtLocalidade.Name = "TxtLocalidade"
        Me.TxtLocalidade.ReadOnly = True
        Me.TxtLocalidade.Size = New System.Drawing.Size(218, 21)
        Me.TxtLocalidade.TabIndex = 0
        '
        'cmbNaturalidade
        '
        Me.cmbNaturalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbNaturalidade.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNaturalidade.ForeColor = System.Drawing.Color.DimGray
        Me.cmbNaturalidade.Location = New System.Drawing.Point(536, 31)
        Me.cmbNaturalidade.Name = "cmbNaturalidade"
        Me.cmbNaturalidade.Size = New System.Drawing.Size(155, 21)
        Me.cmbNaturalidade.TabIndex = 0
        '
        'txtFax
        '
        Me.txtFax.AllowDrag = False
        Me.txtFax.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtFax.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFax.ForeColor = System.Drawing.Color.DimGray
        Me.txtFax.Location = New System.Drawing.Point(82, 145)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(94, 21)
        Me.txtFax.TabIndex = 0
        Me.txtFax.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtSegundaParteCodigoPostal
        '
        Me.TxtSegundaParteCodigoPostal.AllowDrag = False
        Me.TxtSegundaParteCodigoPostal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtSegundaParteCodigoPostal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtSegundaParteCodigoPostal.ForeColor = System.Drawing.Color.DimGray
        Me.TxtSegundaParteCodigoPostal.Location = New System.Drawing.Point(146, 86)
        Me.TxtSegundaParteCodigoPostal.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtSegundaParteCodigoPostal.Name = "TxtSegundaParteCodigoPostal"
        Me.TxtSegundaParteCodigoPostal.Size = New System.Drawing.Size(27, 21)
        Me.TxtSegundaParteCodigoPostal.TabIndex = 0
        Me.TxtSegundaParteCodigoPostal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmbFormacaoAcademica
        '
        Me.CmbFormacaoAcademica.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbFormacaoAcademica.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbFormacaoAcademica.ForeColor = System.Drawing.Color.DimGray
        Me.CmbFormacaoAcademica.Location = New System.Drawing.Point(82, 174)
        Me.CmbFormacaoAcademica.Name = "CmbFormacaoAcademica"
        Me.CmbFormacaoAcademica.Size = New System.Drawing.Size(609, 21)
        Me.CmbFormacaoAcademica.TabIndex = 0
        '
        'TxtPrimeiraParteCodigoPostal
        '
        Me.TxtPrimeiraParteCodigoPostal.AllowDrag = False
        Me.TxtPrimeiraParteCodigoPostal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtPrimeiraParteCodigoPostal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtPrimeiraParteCodigoPostal.ForeColor = System.Drawing.Color.DimGray
        Me.TxtPrimeiraParteCodigoPostal.Location = New System.Drawing.Point(82, 86)
        Me.TxtPrimeiraParteCodigoPostal.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtPrimeiraParteCodigoPostal.Name = "TxtPrimeiraParteCodigoPostal"
        Me.TxtPrimeiraParteCodigoPostal.Size = New System.Drawing.Size(60, 21)
        Me.TxtPrimeiraParteCodigoPostal.TabIndex = 0
        Me.TxtPrimeiraParteCodigoPostal.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'TxtEmail
        '
        Me.TxtEmail.AllowDrag = False
        Me.TxtEmail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtEmail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtEmail.ForeColor = System.Drawing.Color.DimGray
        Me.TxtEmail.Location = New System.Drawing.Point(225, 145)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(465, 21)
        Me.TxtEmail.TabIndex = 0
        '
        'cmbNacionalidade
        '
        Me.cmbNacionalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbNacionalidade.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNacionalidade.ForeColor = System.Drawing.Color.DimGray
        Me.cmbNacionalidade.Location = New System.Drawing.Point(536, 57)
        Me.cmbNacionalidade.Name = "cmbNacionalidade"
        Me.cmbNacionalidade.Size = New System.Drawing.Size(155, 21)
        Me.cmbNacionalidade.TabIndex = 0
        '
        'CmbDistrito
        '
        Me.CmbDistrito.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbDistrito.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbDistrito.ForeColor = System.Drawing.Color.DimGray
        Me.CmbDistrito.Location = New System.Drawing.Point(82, 116)
        Me.CmbDistrito.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 4, 0)
        Me.CmbDistrito.Name = "CmbDistrito"
        Me.CmbDistrito.Size = New System.Drawing.Size(198, 21)
        Me.CmbDistrito.TabIndex = 0
        '
        'TxtTelemovel
        '
        Me.TxtTelemovel.AllowDrag = False
        Me.TxtTelemovel.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtTelemovel.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtTelemovel.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTelemovel.Location = New System.Drawing.Point(596, 86)
        Me.TxtTelemovel.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtTelemovel.Name = "TxtTelemovel"
        Me.TxtTelemovel.Size = New System.Drawing.Size(94, 21)
        Me.TxtTelemovel.TabIndex = 0
        Me.TxtTelemovel.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmbConcelho
        '
        Me.CmbConcelho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbConcelho.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbConcelho.ForeColor = System.Drawing.Color.DimGray
        Me.CmbConcelho.Location = New System.Drawing.Point(284, 116)
        Me.CmbConcelho.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 4, 0)
        Me.CmbConcelho.Name = "CmbConcelho"
        Me.CmbConcelho.Size = New System.Drawing.Size(198, 21)
        Me.CmbConcelho.TabIndex = 0
        '
        'TxtTelefone
        '
        Me.TxtTelefone.AllowDrag = False
        Me.TxtTelefone.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtTelefone.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtTelefone.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTelefone.Location = New System.Drawing.Point(497, 86)
        Me.TxtTelefone.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtTelefone.Name = "TxtTelefone"
        Me.TxtTelefone.Size = New System.Drawing.Size(94, 21)
        Me.TxtTelefone.TabIndex = 0
        Me.TxtTelefone.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'CmbFreguesia
        '
        Me.CmbFreguesia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbFreguesia.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbFreguesia.ForeColor = System.Drawing.Color.DimGray
        Me.CmbFreguesia.Location = New System.Drawing.Point(486, 116)
        Me.CmbFreguesia.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.CmbFreguesia.Name = "CmbFreguesia"
        Me.CmbFreguesia.Size = New System.Drawing.Size(205, 21)
        Me.CmbFreguesia.TabIndex = 0
        '
        'TxtNomeEncarregadoEducacao
        '
        Me.TxtNomeEncarregadoEducacao.AllowDrag = False
        Me.TxtNomeEncarregadoEducacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtNomeEncarregadoEducacao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtNomeEncarregadoEducacao.ForeColor = System.Drawing.Color.DimGray
        Me.TxtNomeEncarregadoEducacao.Location = New System.Drawing.Point(245, 21)
        Me.TxtNomeEncarregadoEducacao.Margin = New Gizmox.WebGUI.Forms.Padding(0)
        Me.TxtNomeEncarregadoEducacao.Name = "TxtNomeEncarregadoEducacao"
        Me.TxtNomeEncarregadoEducacao.Size = New System.Drawing.Size(289, 21)
        Me.TxtNomeEncarregadoEducacao.TabIndex = 0
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.White
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.Color.Blue
        Me.btnRefresh.Location = New System.Drawing.Point(174, 21)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(23, 22)
        Me.btnRefresh.TabIndex = 0
        Me.btnRefresh.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Actualizar dados")
        '
        'CmbParentescoEncarregadoEducacao
        '
        Me.CmbParentescoEncarregadoEducacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.CmbParentescoEncarregadoEducacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.CmbParentescoEncarregadoEducacao.ForeColor = System.Drawing.Color.DimGray
        Me.CmbParentescoEncarregadoEducacao.Location = New System.Drawing.Point(86, 21)
        Me.CmbParentescoEncarregadoEducacao.Name = "CmbParentescoEncarregadoEducacao"
        Me.CmbParentescoEncarregadoEducacao.Size = New System.Drawing.Size(86, 21)
        Me.CmbParentescoEncarregadoEducacao.TabIndex = 0
        '
        'BtGravar
        '
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.Blue
        Me.BtGravar.Location = New System.Drawing.Point(692, 575)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 0
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar")
        '
        'txtIDCodigoPostal
        '
        Me.txtIDCodigoPostal.AllowDrag = False
        Me.txtIDCodigoPostal.Location = New System.Drawing.Point(645, 663)
        Me.txtIDCodigoPostal.Name = "txtIDCodigoPostal"
        Me.txtIDCodigoPostal.Size = New System.Drawing.Size(31, 20)
        Me.txtIDCodigoPostal.TabIndex = 1
        Me.txtIDCodigoPostal.Visible = False
        '
        'FlowLayoutPanel12
        '
        Me.FlowLayoutPanel12.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle3D
        Me.FlowLayoutPanel12.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel12.Location = New System.Drawing.Point(8, 81)
        Me.FlowLayoutPanel12.Name = "FlowLayoutPanel12"
        Me.FlowLayoutPanel12.Size = New System.Drawing.Size(222, 20)
        Me.FlowLayoutPanel12.TabIndex = 0
        Me.FlowLayoutPanel12.WrapContents = False
        '
        'grpNEE
        '
        Me.grpNEE.Controls.Add(Me.pnlNEE)
        Me.grpNEE.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.grpNEE.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNEE.ForeColor = System.Drawing.Color.Black
        Me.grpNEE.Location = New System.Drawing.Point(9, 510)
        Me.grpNEE.Name = "grpNEE"
        Me.grpNEE.Size = New System.Drawing.Size(706, 60)
        Me.grpNEE.TabIndex = 4
        Me.grpNEE.TabStop = False
        Me.grpNEE.Text = "Sinalizações relativas à educação especial"
        '
        'pnlNEE
        '
        Me.pnlNEE.Controls.Add(Me.ckbNecessEsp)
        Me.pnlNEE.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.pnlNEE.Location = New System.Drawing.Point(3, 17)
        Me.pnlNEE.Name = "pnlNEE"
        Me.pnlNEE.Size = New System.Drawing.Size(700, 40)
        Me.pnlNEE.TabIndex = 0
        '
        'JRegistoDados
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.grpNEE)
        Me.Controls.Add(Me.BtGravar)
        Me.Controls.Add(Me.txtIDCodigoPostal)
        Me.Controls.Add(Me.grpEE)
        Me.Controls.Add(GroupBox2)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(725, 608)
        Me.Text = "REGISTO DE DADOS"
        GroupBox2.ResumeLayout(False)
        Me.PACooperacao.ResumeLayout(False)
        Me.PADesenvolvimento.ResumeLayout(False)
        Me.PAContratoME.ResumeLayout(False)
        Me.grpEE.ResumeLayout(False)
        Me.pnlEE.ResumeLayout(False)
        Me.grpNEE.ResumeLayout(False)
        Me.pnlNEE.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmbParentescoEncarregadoEducacao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents TxtNomeEncarregadoEducacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtNIF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtResidencia As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtSegundaParteCodigoPostal As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtLocalidade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnCodigoPostal As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TxtTelefone As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents TxtTelemovel As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmbFreguesia As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents CmbConcelho As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents CmbDistrito As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents TxtEmail As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents CmbFormacaoAcademica As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents CmbProfissao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents CmbSituacaoEmprego As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents CmbInternet As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents CmbComputador As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents btnProcurarProfissao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbNacionalidade As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbNaturalidade As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtFax As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents FlowLayoutPanel12 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents TxtPrimeiraParteCodigoPostal As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtIDCodigoPostal As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnRefresh As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ckbNecessEsp As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents PAContratoME As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbContratoME As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents PADesenvolvimento As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PACooperacao As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents rbtEncEncEdu As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtEncOrgEstatal As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents mskValidade As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents mskInicio As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtCapitacao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label17 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label20 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtPercurso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents grpEE As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents ckbTrabEstudante As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents pnlEE As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents grpNEE As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents pnlNEE As Gizmox.WebGUI.Forms.Panel
End Class
