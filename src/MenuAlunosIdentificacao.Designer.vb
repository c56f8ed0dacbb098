<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuAlunosIdentificacao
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
        Me.txtResidencia = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbDistritoResidencia = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbConcelhoResidencia = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbFreguesiaResidencia = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtCodPostal4 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCodPostal3 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtLocalidade = New Gizmox.WebGUI.Forms.TextBox()
        Me.btProcurarLocalidade = New Gizmox.WebGUI.Forms.Button()
        Me.txtTelefone = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTelemovel = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtFax = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCorreioElectronico = New Gizmox.WebGUI.Forms.TextBox()
        Me.rbtSexoFeminino = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtSexoMasculino = New Gizmox.WebGUI.Forms.RadioButton()
        Me.msktxtDataNascimento = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtNumeroElementosAgregadoFamiliar = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbTipoTransporte = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtPercursoEmMinutos = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbTipoIdentificacao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNIdentificacao1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtCodIdent2 = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.msktxtValidade = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtNIB = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNIF = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbDistrito = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbConcelho = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbFreguesia = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbNumeroIdentificativoAbonoFamilia = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNumeroIdentificativoAbonoFamilia = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtSIGO = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbNaturalidade = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbNacionalidade = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbSistemaDeSaude = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNumeroBeneficiario = New Gizmox.WebGUI.Forms.TextBox()
        Me.grpContactos = New Gizmox.WebGUI.Forms.GroupBox()
        Me.pnlContactos = New Gizmox.WebGUI.Forms.Panel()
        Me.grpAlunos = New Gizmox.WebGUI.Forms.GroupBox()
        Me.pnlAluno = New Gizmox.WebGUI.Forms.Panel()
        Me.txtNomeAluno = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtProcesso = New Gizmox.WebGUI.Forms.TextBox()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btSige = New Gizmox.WebGUI.Forms.Button()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label8 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label9 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label10 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label11 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label12 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label13 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label14 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label15 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label16 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label17 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label18 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label19 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label20 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label21 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label22 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label23 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label24 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label25 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label26 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label27 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label28 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Label29 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim FlowLayoutPanel11 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel12 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel9 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel10 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim Label30 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel7 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel6 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel4 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim FlowLayoutPanel5 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim FlowLayoutPanel8 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim Label5 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        FlowLayoutPanel11.SuspendLayout()
        FlowLayoutPanel12.SuspendLayout()
        FlowLayoutPanel9.SuspendLayout()
        FlowLayoutPanel10.SuspendLayout()
        FlowLayoutPanel1.SuspendLayout()
        FlowLayoutPanel7.SuspendLayout()
        FlowLayoutPanel2.SuspendLayout()
        FlowLayoutPanel6.SuspendLayout()
        FlowLayoutPanel4.SuspendLayout()
        FlowLayoutPanel5.SuspendLayout()
        FlowLayoutPanel8.SuspendLayout()
        Me.grpContactos.SuspendLayout()
        Me.pnlContactos.SuspendLayout()
        Me.grpAlunos.SuspendLayout()
        Me.pnlAluno.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.ForeColor = System.Drawing.Color.Blue
        Label1.Location = New System.Drawing.Point(15, 0)
        Label1.Margin = New Gizmox.WebGUI.Forms.Padding(15, 0, 0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(40, 23)
        Label1.TabIndex = 0
        Label1.Text = "Sexo"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Label2.ForeColor = System.Drawing.Color.Blue
        Label2.Location = New System.Drawing.Point(211, 0)
        Label2.Margin = New Gizmox.WebGUI.Forms.Padding(15, 0, 0, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(109, 23)
        Label2.TabIndex = 0
        Label2.Text = "Data de Nascimento"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.ForeColor = System.Drawing.Color.Blue
        Label3.Location = New System.Drawing.Point(3, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(98, 23)
        Label3.TabIndex = 0
        Label3.Text = "Tipo Identificação"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.ForeColor = System.Drawing.Color.Blue
        Label8.Location = New System.Drawing.Point(799, 0)
        Label8.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(25, 23)
        Label8.TabIndex = 0
        Label8.Text = "NIF"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.ForeColor = System.Drawing.Color.Blue
        Label9.Location = New System.Drawing.Point(556, 0)
        Label9.Margin = New Gizmox.WebGUI.Forms.Padding(40, 0, 0, 0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(37, 23)
        Label9.TabIndex = 0
        Label9.Text = "NIB"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.ForeColor = System.Drawing.Color.Blue
        Label10.Location = New System.Drawing.Point(0, 0)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(204, 23)
        Label10.TabIndex = 0
        Label10.Text = "N.º Identificativo do Abono de Família"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.ForeColor = System.Drawing.Color.Blue
        Label11.Location = New System.Drawing.Point(3, 0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(77, 23)
        Label11.TabIndex = 0
        Label11.Text = "Naturalidade"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.ForeColor = System.Drawing.Color.Blue
        Label12.Location = New System.Drawing.Point(574, 0)
        Label12.Margin = New Gizmox.WebGUI.Forms.Padding(164, 0, 0, 0)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(87, 23)
        Label12.TabIndex = 0
        Label12.Text = "Nacionalidade"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.ForeColor = System.Drawing.Color.Blue
        Label13.Location = New System.Drawing.Point(3, 0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(77, 23)
        Label13.TabIndex = 0
        Label13.Text = "Distrito"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.ForeColor = System.Drawing.Color.Blue
        Label14.Location = New System.Drawing.Point(351, 0)
        Label14.Margin = New Gizmox.WebGUI.Forms.Padding(45, 0, 0, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(59, 23)
        Label14.TabIndex = 0
        Label14.Text = "Concelho"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.ForeColor = System.Drawing.Color.Blue
        Label15.Location = New System.Drawing.Point(684, 0)
        Label15.Margin = New Gizmox.WebGUI.Forms.Padding(45, 0, 0, 0)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(66, 23)
        Label15.TabIndex = 0
        Label15.Text = "Freguesia"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.ForeColor = System.Drawing.Color.Blue
        Label16.Location = New System.Drawing.Point(3, 0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(206, 23)
        Label16.TabIndex = 0
        Label16.Text = "N.º de Elementos do Agregado Familiar"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.ForeColor = System.Drawing.Color.Blue
        Label17.Location = New System.Drawing.Point(249, 0)
        Label17.Margin = New Gizmox.WebGUI.Forms.Padding(158, 0, 0, 0)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(70, 23)
        Label17.TabIndex = 0
        Label17.Text = "Transporte"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Label18.ForeColor = System.Drawing.Color.Blue
        Label18.Location = New System.Drawing.Point(810, 0)
        Label18.Margin = New Gizmox.WebGUI.Forms.Padding(164, 0, 0, 0)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(130, 23)
        Label18.TabIndex = 0
        Label18.Text = "Percurso (em  minutos)"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Label19.ForeColor = System.Drawing.Color.Blue
        Label19.Location = New System.Drawing.Point(3, 0)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(114, 23)
        Label19.TabIndex = 0
        Label19.Text = "Sistema de Saúde"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.ForeColor = System.Drawing.Color.Blue
        Label20.Location = New System.Drawing.Point(782, 0)
        Label20.Margin = New Gizmox.WebGUI.Forms.Padding(134, 0, 0, 0)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(87, 23)
        Label20.TabIndex = 0
        Label20.Text = "N.º Beneficiário"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Label21.ForeColor = System.Drawing.Color.Blue
        Label21.Location = New System.Drawing.Point(3, 0)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(77, 23)
        Label21.TabIndex = 0
        Label21.Text = "Residência"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Label22.ForeColor = System.Drawing.Color.Blue
        Label22.Location = New System.Drawing.Point(3, 0)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(77, 23)
        Label22.TabIndex = 0
        Label22.Text = "Distrito"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Label23.ForeColor = System.Drawing.Color.Blue
        Label23.Location = New System.Drawing.Point(301, 0)
        Label23.Margin = New Gizmox.WebGUI.Forms.Padding(45, 0, 0, 0)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(60, 23)
        Label23.TabIndex = 0
        Label23.Text = "Concelho"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Label24.ForeColor = System.Drawing.Color.Blue
        Label24.Location = New System.Drawing.Point(582, 0)
        Label24.Margin = New Gizmox.WebGUI.Forms.Padding(45, 0, 0, 0)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(66, 23)
        Label24.TabIndex = 0
        Label24.Text = "Freguesia"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Label25.ForeColor = System.Drawing.Color.Blue
        Label25.Location = New System.Drawing.Point(3, 0)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(76, 23)
        Label25.TabIndex = 0
        Label25.Text = "Código Postal"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Label26.ForeColor = System.Drawing.Color.Blue
        Label26.Location = New System.Drawing.Point(3, 0)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(76, 23)
        Label26.TabIndex = 0
        Label26.Text = "Telefone"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Label27.ForeColor = System.Drawing.Color.Blue
        Label27.Location = New System.Drawing.Point(191, 0)
        Label27.Margin = New Gizmox.WebGUI.Forms.Padding(14, 0, 0, 0)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(75, 23)
        Label27.TabIndex = 0
        Label27.Text = "Telemóvel"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Label28.ForeColor = System.Drawing.Color.Blue
        Label28.Location = New System.Drawing.Point(378, 0)
        Label28.Margin = New Gizmox.WebGUI.Forms.Padding(14, 0, 0, 0)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(39, 23)
        Label28.TabIndex = 0
        Label28.Text = "Fax"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Label29.ForeColor = System.Drawing.Color.Blue
        Label29.Location = New System.Drawing.Point(529, 0)
        Label29.Margin = New Gizmox.WebGUI.Forms.Padding(14, 0, 0, 0)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(115, 23)
        Label29.TabIndex = 0
        Label29.Text = "Correio Eletrónico"
        Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel11
        '
        FlowLayoutPanel11.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel11.Controls.Add(Label21)
        FlowLayoutPanel11.Controls.Add(Me.txtResidencia)
        FlowLayoutPanel11.Location = New System.Drawing.Point(3, 0)
        FlowLayoutPanel11.Name = "FlowLayoutPanel11"
        FlowLayoutPanel11.Size = New System.Drawing.Size(980, 22)
        FlowLayoutPanel11.TabIndex = 3
        FlowLayoutPanel11.WrapContents = False
        '
        'txtResidencia
        '
        Me.txtResidencia.AllowDrag = False
        Me.txtResidencia.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.txtResidencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtResidencia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtResidencia.ForeColor = System.Drawing.Color.DimGray
        Me.txtResidencia.Location = New System.Drawing.Point(80, 3)
        Me.txtResidencia.Name = "txtResidencia"
        Me.txtResidencia.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtResidencia.Size = New System.Drawing.Size(894, 20)
        Me.txtResidencia.TabIndex = 0
        '
        'FlowLayoutPanel12
        '
        FlowLayoutPanel12.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel12.Controls.Add(Label22)
        FlowLayoutPanel12.Controls.Add(Me.cmbDistritoResidencia)
        FlowLayoutPanel12.Controls.Add(Label23)
        FlowLayoutPanel12.Controls.Add(Me.cmbConcelhoResidencia)
        FlowLayoutPanel12.Controls.Add(Label24)
        FlowLayoutPanel12.Controls.Add(Me.cmbFreguesiaResidencia)
        FlowLayoutPanel12.Location = New System.Drawing.Point(3, 29)
        FlowLayoutPanel12.Name = "FlowLayoutPanel12"
        FlowLayoutPanel12.Size = New System.Drawing.Size(980, 22)
        FlowLayoutPanel12.TabIndex = 4
        FlowLayoutPanel12.WrapContents = False
        '
        'cmbDistritoResidencia
        '
        Me.cmbDistritoResidencia.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbDistritoResidencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbDistritoResidencia.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistritoResidencia.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDistritoResidencia.ForeColor = System.Drawing.Color.DimGray
        Me.cmbDistritoResidencia.Location = New System.Drawing.Point(86, 3)
        Me.cmbDistritoResidencia.Name = "cmbDistritoResidencia"
        Me.cmbDistritoResidencia.Size = New System.Drawing.Size(209, 21)
        Me.cmbDistritoResidencia.TabIndex = 0
        '
        'cmbConcelhoResidencia
        '
        Me.cmbConcelhoResidencia.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbConcelhoResidencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbConcelhoResidencia.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbConcelhoResidencia.ForeColor = System.Drawing.Color.DimGray
        Me.cmbConcelhoResidencia.Location = New System.Drawing.Point(367, 3)
        Me.cmbConcelhoResidencia.Name = "cmbConcelhoResidencia"
        Me.cmbConcelhoResidencia.Size = New System.Drawing.Size(209, 21)
        Me.cmbConcelhoResidencia.TabIndex = 0
        '
        'cmbFreguesiaResidencia
        '
        Me.cmbFreguesiaResidencia.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbFreguesiaResidencia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbFreguesiaResidencia.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFreguesiaResidencia.ForeColor = System.Drawing.Color.DimGray
        Me.cmbFreguesiaResidencia.Location = New System.Drawing.Point(654, 3)
        Me.cmbFreguesiaResidencia.Name = "cmbFreguesiaResidencia"
        Me.cmbFreguesiaResidencia.Size = New System.Drawing.Size(209, 21)
        Me.cmbFreguesiaResidencia.TabIndex = 0
        '
        'FlowLayoutPanel9
        '
        FlowLayoutPanel9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel9.Controls.Add(Label25)
        FlowLayoutPanel9.Controls.Add(Me.txtCodPostal4)
        FlowLayoutPanel9.Controls.Add(Me.txtCodPostal3)
        FlowLayoutPanel9.Controls.Add(Me.txtLocalidade)
        FlowLayoutPanel9.Controls.Add(Me.btProcurarLocalidade)
        FlowLayoutPanel9.Location = New System.Drawing.Point(3, 59)
        FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        FlowLayoutPanel9.Size = New System.Drawing.Size(980, 22)
        FlowLayoutPanel9.TabIndex = 1
        FlowLayoutPanel9.WrapContents = False
        '
        'txtCodPostal4
        '
        Me.txtCodPostal4.AllowDrag = False
        Me.txtCodPostal4.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtCodPostal4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodPostal4.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodPostal4.Location = New System.Drawing.Point(85, 3)
        Me.txtCodPostal4.Name = "txtCodPostal4"
        Me.txtCodPostal4.Size = New System.Drawing.Size(100, 21)
        Me.txtCodPostal4.TabIndex = 0
        Me.txtCodPostal4.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCodPostal3
        '
        Me.txtCodPostal3.AllowDrag = False
        Me.txtCodPostal3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtCodPostal3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodPostal3.ForeColor = System.Drawing.Color.Gray
        Me.txtCodPostal3.Location = New System.Drawing.Point(191, 3)
        Me.txtCodPostal3.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtCodPostal3.Name = "txtCodPostal3"
        Me.txtCodPostal3.Size = New System.Drawing.Size(51, 21)
        Me.txtCodPostal3.TabIndex = 0
        Me.txtCodPostal3.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtLocalidade
        '
        Me.txtLocalidade.AllowDrag = False
        Me.txtLocalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtLocalidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtLocalidade.ForeColor = System.Drawing.Color.DimGray
        Me.txtLocalidade.Location = New System.Drawing.Point(248, 3)
        Me.txtLocalidade.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtLocalidade.Name = "txtLocalidade"
        Me.txtLocalidade.Size = New System.Drawing.Size(363, 21)
        Me.txtLocalidade.TabIndex = 0
        Me.txtLocalidade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'btProcurarLocalidade
        '
        Me.btProcurarLocalidade.BackColor = System.Drawing.Color.White
        Me.btProcurarLocalidade.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btProcurarLocalidade.ForeColor = System.Drawing.Color.Blue
        Me.btProcurarLocalidade.Location = New System.Drawing.Point(617, 3)
        Me.btProcurarLocalidade.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.btProcurarLocalidade.Name = "btProcurarLocalidade"
        Me.btProcurarLocalidade.Size = New System.Drawing.Size(23, 21)
        Me.btProcurarLocalidade.TabIndex = 0
        Me.btProcurarLocalidade.Text = "?"
        Me.ToolTip1.SetToolTip(Me.btProcurarLocalidade, "Seleccionar Localidade")
        '
        'FlowLayoutPanel10
        '
        FlowLayoutPanel10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel10.Controls.Add(Label26)
        FlowLayoutPanel10.Controls.Add(Me.txtTelefone)
        FlowLayoutPanel10.Controls.Add(Label27)
        FlowLayoutPanel10.Controls.Add(Me.txtTelemovel)
        FlowLayoutPanel10.Controls.Add(Label28)
        FlowLayoutPanel10.Controls.Add(Me.txtFax)
        FlowLayoutPanel10.Controls.Add(Label29)
        FlowLayoutPanel10.Controls.Add(Me.txtCorreioElectronico)
        FlowLayoutPanel10.Location = New System.Drawing.Point(3, 88)
        FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        FlowLayoutPanel10.Size = New System.Drawing.Size(980, 22)
        FlowLayoutPanel10.TabIndex = 2
        FlowLayoutPanel10.WrapContents = False
        '
        'txtTelefone
        '
        Me.txtTelefone.AllowDrag = False
        Me.txtTelefone.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtTelefone.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTelefone.ForeColor = System.Drawing.Color.DimGray
        Me.txtTelefone.Location = New System.Drawing.Point(85, 3)
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(100, 21)
        Me.txtTelefone.TabIndex = 0
        Me.txtTelefone.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTelemovel
        '
        Me.txtTelemovel.AllowDrag = False
        Me.txtTelemovel.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtTelemovel.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTelemovel.ForeColor = System.Drawing.Color.DimGray
        Me.txtTelemovel.Location = New System.Drawing.Point(272, 3)
        Me.txtTelemovel.Name = "txtTelemovel"
        Me.txtTelemovel.Size = New System.Drawing.Size(100, 21)
        Me.txtTelemovel.TabIndex = 0
        Me.txtTelemovel.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtFax
        '
        Me.txtFax.AllowDrag = False
        Me.txtFax.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtFax.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtFax.ForeColor = System.Drawing.Color.DimGray
        Me.txtFax.Location = New System.Drawing.Point(423, 3)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(100, 21)
        Me.txtFax.TabIndex = 0
        Me.txtFax.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCorreioElectronico
        '
        Me.txtCorreioElectronico.AllowDrag = False
        Me.txtCorreioElectronico.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtCorreioElectronico.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCorreioElectronico.ForeColor = System.Drawing.Color.DimGray
        Me.txtCorreioElectronico.Location = New System.Drawing.Point(668, 3)
        Me.txtCorreioElectronico.Name = "txtCorreioElectronico"
        Me.txtCorreioElectronico.Size = New System.Drawing.Size(306, 20)
        Me.txtCorreioElectronico.TabIndex = 0
        '
        'Label30
        '
        Label30.ForeColor = System.Drawing.Color.Blue
        Label30.Location = New System.Drawing.Point(14, 17)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(44, 23)
        Label30.TabIndex = 1
        Label30.Text = "Nome"
        Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel1
        '
        FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel1.Controls.Add(Label1)
        FlowLayoutPanel1.Controls.Add(Me.rbtSexoFeminino)
        FlowLayoutPanel1.Controls.Add(Me.rbtSexoMasculino)
        FlowLayoutPanel1.Controls.Add(Label2)
        FlowLayoutPanel1.Controls.Add(Me.msktxtDataNascimento)
        FlowLayoutPanel1.Location = New System.Drawing.Point(6, 0)
        FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        FlowLayoutPanel1.Size = New System.Drawing.Size(977, 22)
        FlowLayoutPanel1.TabIndex = 0
        FlowLayoutPanel1.WrapContents = False
        '
        'rbtSexoFeminino
        '
        Me.rbtSexoFeminino.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rbtSexoFeminino.ForeColor = System.Drawing.Color.Blue
        Me.rbtSexoFeminino.Location = New System.Drawing.Point(55, 0)
        Me.rbtSexoFeminino.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 5)
        Me.rbtSexoFeminino.Name = "rbtSexoFeminino"
        Me.rbtSexoFeminino.Size = New System.Drawing.Size(67, 24)
        Me.rbtSexoFeminino.TabIndex = 0
        Me.rbtSexoFeminino.Text = "Feminino"
        '
        'rbtSexoMasculino
        '
        Me.rbtSexoMasculino.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rbtSexoMasculino.ForeColor = System.Drawing.Color.Blue
        Me.rbtSexoMasculino.Location = New System.Drawing.Point(122, 0)
        Me.rbtSexoMasculino.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 0, 5)
        Me.rbtSexoMasculino.Name = "rbtSexoMasculino"
        Me.rbtSexoMasculino.Size = New System.Drawing.Size(74, 24)
        Me.rbtSexoMasculino.TabIndex = 0
        Me.rbtSexoMasculino.Text = "Masculino"
        '
        'msktxtDataNascimento
        '
        Me.msktxtDataNascimento.AllowDrag = False
        Me.msktxtDataNascimento.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.msktxtDataNascimento.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.msktxtDataNascimento.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtDataNascimento.CustomStyle = "Masked"
        Me.msktxtDataNascimento.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtDataNascimento.Location = New System.Drawing.Point(323, 3)
        Me.msktxtDataNascimento.Mask = "##-##-####"
        Me.msktxtDataNascimento.Name = "msktxtDataNascimento"
        Me.msktxtDataNascimento.ReadOnly = True
        Me.msktxtDataNascimento.Size = New System.Drawing.Size(71, 20)
        Me.msktxtDataNascimento.TabIndex = 0
        Me.msktxtDataNascimento.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'FlowLayoutPanel7
        '
        FlowLayoutPanel7.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel7.Controls.Add(Label16)
        FlowLayoutPanel7.Controls.Add(Me.txtNumeroElementosAgregadoFamiliar)
        FlowLayoutPanel7.Controls.Add(Label17)
        FlowLayoutPanel7.Controls.Add(Me.cmbTipoTransporte)
        FlowLayoutPanel7.Controls.Add(Label18)
        FlowLayoutPanel7.Controls.Add(Me.txtPercursoEmMinutos)
        FlowLayoutPanel7.Location = New System.Drawing.Point(6, 177)
        FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        FlowLayoutPanel7.Size = New System.Drawing.Size(977, 22)
        FlowLayoutPanel7.TabIndex = 0
        FlowLayoutPanel7.WrapContents = False
        '
        'txtNumeroElementosAgregadoFamiliar
        '
        Me.txtNumeroElementosAgregadoFamiliar.AllowDrag = False
        Me.txtNumeroElementosAgregadoFamiliar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNumeroElementosAgregadoFamiliar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroElementosAgregadoFamiliar.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroElementosAgregadoFamiliar.Location = New System.Drawing.Point(215, 3)
        Me.txtNumeroElementosAgregadoFamiliar.Name = "txtNumeroElementosAgregadoFamiliar"
        Me.txtNumeroElementosAgregadoFamiliar.Size = New System.Drawing.Size(28, 21)
        Me.txtNumeroElementosAgregadoFamiliar.TabIndex = 0
        Me.txtNumeroElementosAgregadoFamiliar.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'cmbTipoTransporte
        '
        Me.cmbTipoTransporte.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbTipoTransporte.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoTransporte.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoTransporte.Location = New System.Drawing.Point(325, 3)
        Me.cmbTipoTransporte.Name = "cmbTipoTransporte"
        Me.cmbTipoTransporte.Size = New System.Drawing.Size(178, 21)
        Me.cmbTipoTransporte.TabIndex = 0
        '
        'txtPercursoEmMinutos
        '
        Me.txtPercursoEmMinutos.AllowDrag = False
        Me.txtPercursoEmMinutos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtPercursoEmMinutos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPercursoEmMinutos.ForeColor = System.Drawing.Color.DimGray
        Me.txtPercursoEmMinutos.Location = New System.Drawing.Point(943, 3)
        Me.txtPercursoEmMinutos.Name = "txtPercursoEmMinutos"
        Me.txtPercursoEmMinutos.Size = New System.Drawing.Size(28, 21)
        Me.txtPercursoEmMinutos.TabIndex = 0
        Me.txtPercursoEmMinutos.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'FlowLayoutPanel2
        '
        FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel2.Controls.Add(Label3)
        FlowLayoutPanel2.Controls.Add(Me.cmbTipoIdentificacao)
        FlowLayoutPanel2.Controls.Add(Me.txtNIdentificacao1)
        FlowLayoutPanel2.Controls.Add(Me.txtCodIdent2)
        FlowLayoutPanel2.Controls.Add(Me.Label4)
        FlowLayoutPanel2.Controls.Add(Me.msktxtValidade)
        FlowLayoutPanel2.Controls.Add(Label9)
        FlowLayoutPanel2.Controls.Add(Me.txtNIB)
        FlowLayoutPanel2.Controls.Add(Label8)
        FlowLayoutPanel2.Controls.Add(Me.txtNIF)
        FlowLayoutPanel2.Location = New System.Drawing.Point(6, 35)
        FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        FlowLayoutPanel2.Size = New System.Drawing.Size(977, 22)
        FlowLayoutPanel2.TabIndex = 0
        FlowLayoutPanel2.WrapContents = False
        '
        'cmbTipoIdentificacao
        '
        Me.cmbTipoIdentificacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbTipoIdentificacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoIdentificacao.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoIdentificacao.Location = New System.Drawing.Point(103, 0)
        Me.cmbTipoIdentificacao.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.cmbTipoIdentificacao.Name = "cmbTipoIdentificacao"
        Me.cmbTipoIdentificacao.Size = New System.Drawing.Size(121, 21)
        Me.cmbTipoIdentificacao.TabIndex = 0
        '
        'txtNIdentificacao1
        '
        Me.txtNIdentificacao1.AllowDrag = False
        Me.txtNIdentificacao1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNIdentificacao1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIdentificacao1.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIdentificacao1.Location = New System.Drawing.Point(234, 0)
        Me.txtNIdentificacao1.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.txtNIdentificacao1.Name = "txtNIdentificacao1"
        Me.txtNIdentificacao1.Size = New System.Drawing.Size(95, 20)
        Me.txtNIdentificacao1.TabIndex = 0
        Me.txtNIdentificacao1.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtCodIdent2
        '
        Me.txtCodIdent2.AllowDrag = False
        Me.txtCodIdent2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtCodIdent2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtCodIdent2.ForeColor = System.Drawing.Color.DimGray
        Me.txtCodIdent2.Location = New System.Drawing.Point(339, 0)
        Me.txtCodIdent2.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.txtCodIdent2.Name = "txtCodIdent2"
        Me.txtCodIdent2.Size = New System.Drawing.Size(31, 20)
        Me.txtCodIdent2.TabIndex = 0
        Me.txtCodIdent2.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(375, 0)
        Me.Label4.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 23)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Válido até"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'msktxtValidade
        '
        Me.msktxtValidade.AllowDrag = False
        Me.msktxtValidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.msktxtValidade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.msktxtValidade.CustomStyle = "Masked"
        Me.msktxtValidade.ForeColor = System.Drawing.Color.DimGray
        Me.msktxtValidade.Location = New System.Drawing.Point(437, 3)
        Me.msktxtValidade.Mask = "##-##-####"
        Me.msktxtValidade.Name = "msktxtValidade"
        Me.msktxtValidade.Size = New System.Drawing.Size(76, 20)
        Me.msktxtValidade.TabIndex = 0
        Me.msktxtValidade.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNIB
        '
        Me.txtNIB.AllowDrag = False
        Me.txtNIB.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNIB.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIB.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIB.Location = New System.Drawing.Point(596, 3)
        Me.txtNIB.Name = "txtNIB"
        Me.txtNIB.Size = New System.Drawing.Size(190, 20)
        Me.txtNIB.TabIndex = 0
        Me.txtNIB.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNIF
        '
        Me.txtNIF.AllowDrag = False
        Me.txtNIF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNIF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIF.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIF.Location = New System.Drawing.Point(829, 0)
        Me.txtNIF.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.Size = New System.Drawing.Size(142, 20)
        Me.txtNIF.TabIndex = 0
        Me.txtNIF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'FlowLayoutPanel6
        '
        FlowLayoutPanel6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel6.Controls.Add(Label13)
        FlowLayoutPanel6.Controls.Add(Me.cmbDistrito)
        FlowLayoutPanel6.Controls.Add(Label14)
        FlowLayoutPanel6.Controls.Add(Me.cmbConcelho)
        FlowLayoutPanel6.Controls.Add(Label15)
        FlowLayoutPanel6.Controls.Add(Me.cmbFreguesia)
        FlowLayoutPanel6.Location = New System.Drawing.Point(6, 143)
        FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        FlowLayoutPanel6.Size = New System.Drawing.Size(977, 22)
        FlowLayoutPanel6.TabIndex = 0
        FlowLayoutPanel6.WrapContents = False
        '
        'cmbDistrito
        '
        Me.cmbDistrito.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbDistrito.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistrito.ForeColor = System.Drawing.Color.DimGray
        Me.cmbDistrito.Location = New System.Drawing.Point(86, 3)
        Me.cmbDistrito.Name = "cmbDistrito"
        Me.cmbDistrito.Size = New System.Drawing.Size(229, 21)
        Me.cmbDistrito.TabIndex = 0
        '
        'cmbConcelho
        '
        Me.cmbConcelho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbConcelho.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbConcelho.ForeColor = System.Drawing.Color.DimGray
        Me.cmbConcelho.Location = New System.Drawing.Point(410, 0)
        Me.cmbConcelho.Name = "cmbConcelho"
        Me.cmbConcelho.Size = New System.Drawing.Size(229, 21)
        Me.cmbConcelho.TabIndex = 0
        '
        'cmbFreguesia
        '
        Me.cmbFreguesia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbFreguesia.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFreguesia.ForeColor = System.Drawing.Color.DimGray
        Me.cmbFreguesia.Location = New System.Drawing.Point(751, 0)
        Me.cmbFreguesia.Margin = New Gizmox.WebGUI.Forms.Padding(1, 0, 0, 0)
        Me.cmbFreguesia.Name = "cmbFreguesia"
        Me.cmbFreguesia.Size = New System.Drawing.Size(221, 21)
        Me.cmbFreguesia.TabIndex = 0
        '
        'FlowLayoutPanel4
        '
        FlowLayoutPanel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel4.Controls.Add(Label10)
        FlowLayoutPanel4.Controls.Add(Me.cmbNumeroIdentificativoAbonoFamilia)
        FlowLayoutPanel4.Controls.Add(Me.txtNumeroIdentificativoAbonoFamilia)
        FlowLayoutPanel4.Controls.Add(Label6)
        FlowLayoutPanel4.Controls.Add(Me.txtSIGO)
        FlowLayoutPanel4.Location = New System.Drawing.Point(6, 71)
        FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        FlowLayoutPanel4.Size = New System.Drawing.Size(977, 22)
        FlowLayoutPanel4.TabIndex = 0
        FlowLayoutPanel4.WrapContents = False
        '
        'cmbNumeroIdentificativoAbonoFamilia
        '
        Me.cmbNumeroIdentificativoAbonoFamilia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbNumeroIdentificativoAbonoFamilia.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNumeroIdentificativoAbonoFamilia.ForeColor = System.Drawing.Color.DimGray
        Me.cmbNumeroIdentificativoAbonoFamilia.Location = New System.Drawing.Point(204, 0)
        Me.cmbNumeroIdentificativoAbonoFamilia.Name = "cmbNumeroIdentificativoAbonoFamilia"
        Me.cmbNumeroIdentificativoAbonoFamilia.Size = New System.Drawing.Size(309, 21)
        Me.cmbNumeroIdentificativoAbonoFamilia.TabIndex = 0
        '
        'txtNumeroIdentificativoAbonoFamilia
        '
        Me.txtNumeroIdentificativoAbonoFamilia.AllowDrag = False
        Me.txtNumeroIdentificativoAbonoFamilia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNumeroIdentificativoAbonoFamilia.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroIdentificativoAbonoFamilia.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroIdentificativoAbonoFamilia.Location = New System.Drawing.Point(521, 0)
        Me.txtNumeroIdentificativoAbonoFamilia.Margin = New Gizmox.WebGUI.Forms.Padding(8, 0, 0, 0)
        Me.txtNumeroIdentificativoAbonoFamilia.Name = "txtNumeroIdentificativoAbonoFamilia"
        Me.txtNumeroIdentificativoAbonoFamilia.Size = New System.Drawing.Size(240, 21)
        Me.txtNumeroIdentificativoAbonoFamilia.TabIndex = 0
        Me.txtNumeroIdentificativoAbonoFamilia.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Label6.ForeColor = System.Drawing.Color.Blue
        Label6.Location = New System.Drawing.Point(801, 0)
        Label6.Margin = New Gizmox.WebGUI.Forms.Padding(40, 0, 0, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(52, 23)
        Label6.TabIndex = 0
        Label6.Text = "N.º SIGO"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSIGO
        '
        Me.txtSIGO.AllowDrag = False
        Me.txtSIGO.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtSIGO.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtSIGO.ForeColor = System.Drawing.Color.DimGray
        Me.txtSIGO.Location = New System.Drawing.Point(861, 0)
        Me.txtSIGO.Margin = New Gizmox.WebGUI.Forms.Padding(8, 0, 0, 0)
        Me.txtSIGO.Name = "txtSIGO"
        Me.txtSIGO.Size = New System.Drawing.Size(110, 21)
        Me.txtSIGO.TabIndex = 0
        Me.txtSIGO.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'FlowLayoutPanel5
        '
        FlowLayoutPanel5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel5.Controls.Add(Label11)
        FlowLayoutPanel5.Controls.Add(Me.cmbNaturalidade)
        FlowLayoutPanel5.Controls.Add(Label12)
        FlowLayoutPanel5.Controls.Add(Me.cmbNacionalidade)
        FlowLayoutPanel5.Location = New System.Drawing.Point(6, 107)
        FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        FlowLayoutPanel5.Size = New System.Drawing.Size(977, 22)
        FlowLayoutPanel5.TabIndex = 0
        FlowLayoutPanel5.WrapContents = False
        '
        'cmbNaturalidade
        '
        Me.cmbNaturalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbNaturalidade.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNaturalidade.ForeColor = System.Drawing.Color.DimGray
        Me.cmbNaturalidade.Location = New System.Drawing.Point(86, 3)
        Me.cmbNaturalidade.Name = "cmbNaturalidade"
        Me.cmbNaturalidade.Size = New System.Drawing.Size(333, 21)
        Me.cmbNaturalidade.TabIndex = 0
        '
        'cmbNacionalidade
        '
        Me.cmbNacionalidade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbNacionalidade.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNacionalidade.ForeColor = System.Drawing.Color.DimGray
        Me.cmbNacionalidade.Location = New System.Drawing.Point(661, 0)
        Me.cmbNacionalidade.Name = "cmbNacionalidade"
        Me.cmbNacionalidade.Size = New System.Drawing.Size(310, 21)
        Me.cmbNacionalidade.TabIndex = 0
        '
        'FlowLayoutPanel8
        '
        FlowLayoutPanel8.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel8.Controls.Add(Label19)
        FlowLayoutPanel8.Controls.Add(Me.cmbSistemaDeSaude)
        FlowLayoutPanel8.Controls.Add(Label20)
        FlowLayoutPanel8.Controls.Add(Me.txtNumeroBeneficiario)
        FlowLayoutPanel8.Location = New System.Drawing.Point(6, 209)
        FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        FlowLayoutPanel8.Size = New System.Drawing.Size(977, 22)
        FlowLayoutPanel8.TabIndex = 0
        FlowLayoutPanel8.WrapContents = False
        '
        'cmbSistemaDeSaude
        '
        Me.cmbSistemaDeSaude.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbSistemaDeSaude.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbSistemaDeSaude.ForeColor = System.Drawing.Color.DimGray
        Me.cmbSistemaDeSaude.Location = New System.Drawing.Point(123, 3)
        Me.cmbSistemaDeSaude.Name = "cmbSistemaDeSaude"
        Me.cmbSistemaDeSaude.Size = New System.Drawing.Size(534, 21)
        Me.cmbSistemaDeSaude.TabIndex = 0
        '
        'txtNumeroBeneficiario
        '
        Me.txtNumeroBeneficiario.AllowDrag = False
        Me.txtNumeroBeneficiario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNumeroBeneficiario.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumeroBeneficiario.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroBeneficiario.Location = New System.Drawing.Point(872, 3)
        Me.txtNumeroBeneficiario.Name = "txtNumeroBeneficiario"
        Me.txtNumeroBeneficiario.Size = New System.Drawing.Size(100, 21)
        Me.txtNumeroBeneficiario.TabIndex = 0
        Me.txtNumeroBeneficiario.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Label5.ForeColor = System.Drawing.Color.Blue
        Label5.Location = New System.Drawing.Point(665, 17)
        Label5.Margin = New Gizmox.WebGUI.Forms.Padding(30, 0, 0, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(60, 23)
        Label5.TabIndex = 0
        Label5.Text = "Processo"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpContactos
        '
        Me.grpContactos.Controls.Add(Me.pnlContactos)
        Me.grpContactos.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.grpContactos.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.grpContactos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpContactos.ForeColor = System.Drawing.Color.Blue
        Me.grpContactos.Location = New System.Drawing.Point(0, 316)
        Me.grpContactos.Name = "grpContactos"
        Me.grpContactos.Size = New System.Drawing.Size(950, 143)
        Me.grpContactos.TabIndex = 0
        Me.grpContactos.TabStop = False
        Me.grpContactos.Text = " Contactos  "
        '
        'pnlContactos
        '
        Me.pnlContactos.Controls.Add(FlowLayoutPanel11)
        Me.pnlContactos.Controls.Add(FlowLayoutPanel12)
        Me.pnlContactos.Controls.Add(FlowLayoutPanel9)
        Me.pnlContactos.Controls.Add(FlowLayoutPanel10)
        Me.pnlContactos.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.pnlContactos.Location = New System.Drawing.Point(3, 17)
        Me.pnlContactos.Name = "pnlContactos"
        Me.pnlContactos.Size = New System.Drawing.Size(944, 123)
        Me.pnlContactos.TabIndex = 5
        '
        'grpAlunos
        '
        Me.grpAlunos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer)))
        Me.grpAlunos.Controls.Add(Label30)
        Me.grpAlunos.Controls.Add(Me.pnlAluno)
        Me.grpAlunos.Controls.Add(Me.txtNomeAluno)
        Me.grpAlunos.Controls.Add(Label5)
        Me.grpAlunos.Controls.Add(Me.txtProcesso)
        Me.grpAlunos.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.grpAlunos.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.grpAlunos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAlunos.ForeColor = System.Drawing.Color.Blue
        Me.grpAlunos.Location = New System.Drawing.Point(0, 32)
        Me.grpAlunos.Name = "grpAlunos"
        Me.grpAlunos.Size = New System.Drawing.Size(950, 284)
        Me.grpAlunos.TabIndex = 0
        Me.grpAlunos.TabStop = False
        Me.grpAlunos.Text = "Aluno"
        '
        'pnlAluno
        '
        Me.pnlAluno.Controls.Add(FlowLayoutPanel1)
        Me.pnlAluno.Controls.Add(FlowLayoutPanel7)
        Me.pnlAluno.Controls.Add(FlowLayoutPanel2)
        Me.pnlAluno.Controls.Add(FlowLayoutPanel6)
        Me.pnlAluno.Controls.Add(FlowLayoutPanel4)
        Me.pnlAluno.Controls.Add(FlowLayoutPanel5)
        Me.pnlAluno.Controls.Add(FlowLayoutPanel8)
        Me.pnlAluno.Location = New System.Drawing.Point(3, 47)
        Me.pnlAluno.Name = "pnlAluno"
        Me.pnlAluno.Size = New System.Drawing.Size(986, 233)
        Me.pnlAluno.TabIndex = 1
        '
        'txtNomeAluno
        '
        Me.txtNomeAluno.AllowDrag = False
        Me.txtNomeAluno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNomeAluno.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNomeAluno.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeAluno.Location = New System.Drawing.Point(61, 20)
        Me.txtNomeAluno.Name = "txtNomeAluno"
        Me.txtNomeAluno.Size = New System.Drawing.Size(578, 20)
        Me.txtNomeAluno.TabIndex = 1
        '
        'txtProcesso
        '
        Me.txtProcesso.AllowDrag = False
        Me.txtProcesso.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtProcesso.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcesso.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcesso.Location = New System.Drawing.Point(735, 20)
        Me.txtProcesso.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.txtProcesso.Name = "txtProcesso"
        Me.txtProcesso.ReadOnly = True
        Me.txtProcesso.Size = New System.Drawing.Size(95, 20)
        Me.txtProcesso.TabIndex = 0
        Me.txtProcesso.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'btGravar
        '
        Me.btGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.Blue
        Me.btGravar.Location = New System.Drawing.Point(898, 4)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 24)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'ToolTip1
        '
        '
        'btSige
        '
        Me.btSige.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btSige.BackColor = System.Drawing.Color.White
        Me.btSige.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSige.ForeColor = System.Drawing.Color.Blue
        Me.btSige.Location = New System.Drawing.Point(921, 4)
        Me.btSige.Name = "btSige"
        Me.btSige.Size = New System.Drawing.Size(23, 24)
        Me.btSige.TabIndex = 0
        Me.btSige.Text = "S"
        Me.ToolTip1.SetToolTip(Me.btSige, "Exporta SIGE")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btGravar)
        Me.Panel1.Controls.Add(Me.btSige)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(950, 32)
        Me.Panel1.TabIndex = 1
        '
        'MenuAlunosIdentificacao
        '
        Me.AutoScroll = True
        Me.Controls.Add(Me.grpContactos)
        Me.Controls.Add(Me.grpAlunos)
        Me.Controls.Add(Me.Panel1)
        Me.Location = New System.Drawing.Point(15, 15)
        Me.Size = New System.Drawing.Size(992, 461)
        FlowLayoutPanel11.ResumeLayout(False)
        FlowLayoutPanel12.ResumeLayout(False)
        FlowLayoutPanel9.ResumeLayout(False)
        FlowLayoutPanel10.ResumeLayout(False)
        FlowLayoutPanel1.ResumeLayout(False)
        FlowLayoutPanel7.ResumeLayout(False)
        FlowLayoutPanel2.ResumeLayout(False)
        FlowLayoutPanel6.ResumeLayout(False)
        FlowLayoutPanel4.ResumeLayout(False)
        FlowLayoutPanel5.ResumeLayout(False)
        FlowLayoutPanel8.ResumeLayout(False)
        Me.grpContactos.ResumeLayout(False)
        Me.pnlContactos.ResumeLayout(False)
        Me.grpAlunos.ResumeLayout(False)
        Me.pnlAluno.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbtSexoFeminino As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtSexoMasculino As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents msktxtDataNascimento As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents msktxtValidade As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtNIF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNIB As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbNumeroIdentificativoAbonoFamilia As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNumeroIdentificativoAbonoFamilia As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbNaturalidade As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbNacionalidade As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbDistrito As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbConcelho As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbFreguesia As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNumeroElementosAgregadoFamiliar As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbTipoTransporte As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtPercursoEmMinutos As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbSistemaDeSaude As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNumeroBeneficiario As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCorreioElectronico As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTelefone As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTelemovel As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFax As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodPostal4 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodPostal3 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtLocalidade As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btProcurarLocalidade As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtResidencia As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbDistritoResidencia As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbConcelhoResidencia As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbFreguesiaResidencia As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtNomeAluno As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbTipoIdentificacao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNIdentificacao1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtCodIdent2 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btSige As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtProcesso As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtSIGO As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents pnlContactos As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents pnlAluno As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents grpContactos As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents grpAlunos As Gizmox.WebGUI.Forms.GroupBox

End Class
