<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DadosEscola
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
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label4 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim Label13 As Gizmox.WebGUI.Forms.Label
        Dim Label14 As Gizmox.WebGUI.Forms.Label
        Dim Label15 As Gizmox.WebGUI.Forms.Label
        Dim Label16 As Gizmox.WebGUI.Forms.Label
        Dim Label17 As Gizmox.WebGUI.Forms.Label
        Dim Label18 As Gizmox.WebGUI.Forms.Label
        Dim Label19 As Gizmox.WebGUI.Forms.Label
        Dim Label20 As Gizmox.WebGUI.Forms.Label
        Dim Label21 As Gizmox.WebGUI.Forms.Label
        Dim Label22 As Gizmox.WebGUI.Forms.Label
        Dim Label23 As Gizmox.WebGUI.Forms.Label
        Dim Label24 As Gizmox.WebGUI.Forms.Label
        Dim Label25 As Gizmox.WebGUI.Forms.Label
        Dim Label26 As Gizmox.WebGUI.Forms.Label
        Dim Label27 As Gizmox.WebGUI.Forms.Label
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
        Dim FlowLayoutPanel11 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel10 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
        Dim FlowLayoutPanel13 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel12 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
        Dim FlowLayoutPanel9 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel8 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel7 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel6 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel5 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel4 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel3 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Me.txtNomeOrgaoGestao = New Gizmox.WebGUI.Forms.TextBox()
        Me.rbtOrgaoGestaoFeminino = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtOrgaoGestaoMasculino = New Gizmox.WebGUI.Forms.RadioButton()
        Me.cmbTipoOrgaoGestao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNomeServicoAdministrativo = New Gizmox.WebGUI.Forms.TextBox()
        Me.rbtServicoAdministrativoFeminino = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtServicoAdministrativoMasculino = New Gizmox.WebGUI.Forms.RadioButton()
        Me.cmbTipoServicoAdministrativo = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtObservacoesPortaria = New Gizmox.WebGUI.Forms.TextBox()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.cmbNatureza = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtNIF = New Gizmox.WebGUI.Forms.TextBox()
        Me.mkbNIB = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtAlvara = New Gizmox.WebGUI.Forms.TextBox()
        Me.mkbDataInicioActividade = New Gizmox.WebGUI.Forms.Label()
        Me.cmbDistrito = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbConcelho = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbFreguesia = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtTelefone = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTelemovel = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtFax = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEmail = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtMoradaEscola = New Gizmox.WebGUI.Forms.TextBox()
        Me.txt1ParteCodigoPostalEscola = New Gizmox.WebGUI.Forms.TextBox()
        Me.txt2ParteCodigoPostalEscola = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtLocalidadeEscola = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNomeEscolaImpressoes = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmbEquipaApoioEscolas = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbDireccaoRegionalEducacao = New Gizmox.WebGUI.Forms.ComboBox()
        Me.txtDescricaoPortaria = New Gizmox.WebGUI.Forms.TextBox()
        Me.mkbDataPortaria = New Gizmox.WebGUI.Forms.Label()
        Me.txtObsPortaria = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.txt1ParteCodigoMISI = New Gizmox.WebGUI.Forms.TextBox()
        Me.txt2ParteCodigoMISI = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNumeroCliente = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label4 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        Label13 = New Gizmox.WebGUI.Forms.Label()
        Label14 = New Gizmox.WebGUI.Forms.Label()
        Label15 = New Gizmox.WebGUI.Forms.Label()
        Label16 = New Gizmox.WebGUI.Forms.Label()
        Label17 = New Gizmox.WebGUI.Forms.Label()
        Label18 = New Gizmox.WebGUI.Forms.Label()
        Label19 = New Gizmox.WebGUI.Forms.Label()
        Label20 = New Gizmox.WebGUI.Forms.Label()
        Label21 = New Gizmox.WebGUI.Forms.Label()
        Label22 = New Gizmox.WebGUI.Forms.Label()
        Label23 = New Gizmox.WebGUI.Forms.Label()
        Label24 = New Gizmox.WebGUI.Forms.Label()
        Label25 = New Gizmox.WebGUI.Forms.Label()
        Label26 = New Gizmox.WebGUI.Forms.Label()
        Label27 = New Gizmox.WebGUI.Forms.Label()
        TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        FlowLayoutPanel11 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel10 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        FlowLayoutPanel13 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel12 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        FlowLayoutPanel9 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel8 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel7 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel6 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel5 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel4 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel3 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        GroupBox2.SuspendLayout()
        FlowLayoutPanel11.SuspendLayout()
        FlowLayoutPanel10.SuspendLayout()
        GroupBox3.SuspendLayout()
        FlowLayoutPanel13.SuspendLayout()
        FlowLayoutPanel12.SuspendLayout()
        GroupBox1.SuspendLayout()
        FlowLayoutPanel9.SuspendLayout()
        FlowLayoutPanel8.SuspendLayout()
        FlowLayoutPanel7.SuspendLayout()
        FlowLayoutPanel6.SuspendLayout()
        FlowLayoutPanel5.SuspendLayout()
        FlowLayoutPanel4.SuspendLayout()
        FlowLayoutPanel3.SuspendLayout()
        FlowLayoutPanel2.SuspendLayout()
        FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtNomeOrgaoGestao
        '
        Me.txtNomeOrgaoGestao.AllowDrag = False
        Me.txtNomeOrgaoGestao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNomeOrgaoGestao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtNomeOrgaoGestao.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeOrgaoGestao.Location = New System.Drawing.Point(59, 3)
        Me.txtNomeOrgaoGestao.Name = "txtNomeOrgaoGestao"
        Me.txtNomeOrgaoGestao.Size = New System.Drawing.Size(457, 20)
        Me.txtNomeOrgaoGestao.TabIndex = 0
        '
        'rbtOrgaoGestaoFeminino
        '
        Me.rbtOrgaoGestaoFeminino.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rbtOrgaoGestaoFeminino.ForeColor = System.Drawing.Color.Blue
        Me.rbtOrgaoGestaoFeminino.Location = New System.Drawing.Point(795, 2)
        Me.rbtOrgaoGestaoFeminino.Name = "rbtOrgaoGestaoFeminino"
        Me.rbtOrgaoGestaoFeminino.Size = New System.Drawing.Size(76, 24)
        Me.rbtOrgaoGestaoFeminino.TabIndex = 0
        Me.rbtOrgaoGestaoFeminino.Text = "Feminino"
        '
        'rbtOrgaoGestaoMasculino
        '
        Me.rbtOrgaoGestaoMasculino.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rbtOrgaoGestaoMasculino.ForeColor = System.Drawing.Color.DimGray
        Me.rbtOrgaoGestaoMasculino.Location = New System.Drawing.Point(0, 26)
        Me.rbtOrgaoGestaoMasculino.Name = "rbtOrgaoGestaoMasculino"
        Me.rbtOrgaoGestaoMasculino.Size = New System.Drawing.Size(70, 24)
        Me.rbtOrgaoGestaoMasculino.TabIndex = 0
        Me.rbtOrgaoGestaoMasculino.Text = "Masculino"
        '
        'cmbTipoOrgaoGestao
        '
        Me.cmbTipoOrgaoGestao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbTipoOrgaoGestao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoOrgaoGestao.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoOrgaoGestao.Location = New System.Drawing.Point(59, 3)
        Me.cmbTipoOrgaoGestao.Name = "cmbTipoOrgaoGestao"
        Me.cmbTipoOrgaoGestao.Size = New System.Drawing.Size(457, 21)
        Me.cmbTipoOrgaoGestao.TabIndex = 0
        '
        'txtNomeServicoAdministrativo
        '
        Me.txtNomeServicoAdministrativo.AllowDrag = False
        Me.txtNomeServicoAdministrativo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNomeServicoAdministrativo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtNomeServicoAdministrativo.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeServicoAdministrativo.Location = New System.Drawing.Point(59, 3)
        Me.txtNomeServicoAdministrativo.Name = "txtNomeServicoAdministrativo"
        Me.txtNomeServicoAdministrativo.Size = New System.Drawing.Size(457, 20)
        Me.txtNomeServicoAdministrativo.TabIndex = 0
        '
        'rbtServicoAdministrativoFeminino
        '
        Me.rbtServicoAdministrativoFeminino.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rbtServicoAdministrativoFeminino.ForeColor = System.Drawing.Color.Blue
        Me.rbtServicoAdministrativoFeminino.Location = New System.Drawing.Point(795, 2)
        Me.rbtServicoAdministrativoFeminino.Name = "rbtServicoAdministrativoFeminino"
        Me.rbtServicoAdministrativoFeminino.Size = New System.Drawing.Size(76, 24)
        Me.rbtServicoAdministrativoFeminino.TabIndex = 0
        Me.rbtServicoAdministrativoFeminino.Text = "Feminino"
        '
        'rbtServicoAdministrativoMasculino
        '
        Me.rbtServicoAdministrativoMasculino.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Left), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.rbtServicoAdministrativoMasculino.ForeColor = System.Drawing.Color.DimGray
        Me.rbtServicoAdministrativoMasculino.Location = New System.Drawing.Point(0, 26)
        Me.rbtServicoAdministrativoMasculino.Name = "rbtServicoAdministrativoMasculino"
        Me.rbtServicoAdministrativoMasculino.Size = New System.Drawing.Size(70, 24)
        Me.rbtServicoAdministrativoMasculino.TabIndex = 0
        Me.rbtServicoAdministrativoMasculino.Text = "Masculino"
        '
        'cmbTipoServicoAdministrativo
        '
        Me.cmbTipoServicoAdministrativo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbTipoServicoAdministrativo.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoServicoAdministrativo.ForeColor = System.Drawing.Color.DimGray
        Me.cmbTipoServicoAdministrativo.Location = New System.Drawing.Point(59, 3)
        Me.cmbTipoServicoAdministrativo.Name = "cmbTipoServicoAdministrativo"
        Me.cmbTipoServicoAdministrativo.Size = New System.Drawing.Size(457, 21)
        Me.cmbTipoServicoAdministrativo.TabIndex = 0
        '
        'txtObservacoesPortaria
        '
        Me.txtObservacoesPortaria.AllowDrag = False
        Me.txtObservacoesPortaria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtObservacoesPortaria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtObservacoesPortaria.ForeColor = System.Drawing.Color.Gray
        Me.txtObservacoesPortaria.Location = New System.Drawing.Point(163, -247)
        Me.txtObservacoesPortaria.Name = "txtObservacoesPortaria"
        Me.txtObservacoesPortaria.Size = New System.Drawing.Size(579, 20)
        Me.txtObservacoesPortaria.TabIndex = 0
        '
        'btGravar
        '
        Me.btGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.Blue
        Me.btGravar.Location = New System.Drawing.Point(939, 483)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar Dados da Escola")
        '
        'cmbNatureza
        '
        Me.cmbNatureza.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbNatureza.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbNatureza.ForeColor = System.Drawing.Color.DimGray
        Me.cmbNatureza.Location = New System.Drawing.Point(59, 3)
        Me.cmbNatureza.Name = "cmbNatureza"
        Me.cmbNatureza.Size = New System.Drawing.Size(370, 21)
        Me.cmbNatureza.TabIndex = 0
        '
        'txtNIF
        '
        Me.txtNIF.AllowDrag = False
        Me.txtNIF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNIF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtNIF.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIF.Location = New System.Drawing.Point(35, 3)
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.Size = New System.Drawing.Size(100, 21)
        Me.txtNIF.TabIndex = 0
        Me.txtNIF.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'mkbNIB
        '
        Me.mkbNIB.AllowDrag = False
        Me.mkbNIB.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.mkbNIB.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.mkbNIB.CustomStyle = "Masked"
        Me.mkbNIB.ForeColor = System.Drawing.Color.DimGray
        Me.mkbNIB.Location = New System.Drawing.Point(169, 3)
        Me.mkbNIB.Mask = "####-###-#############-##"
        Me.mkbNIB.Name = "mkbNIB"
        Me.mkbNIB.Size = New System.Drawing.Size(189, 20)
        Me.mkbNIB.TabIndex = 0
        Me.mkbNIB.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtAlvara
        '
        Me.txtAlvara.AllowDrag = False
        Me.txtAlvara.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtAlvara.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtAlvara.ForeColor = System.Drawing.Color.DimGray
        Me.txtAlvara.Location = New System.Drawing.Point(414, 3)
        Me.txtAlvara.Name = "txtAlvara"
        Me.txtAlvara.Size = New System.Drawing.Size(104, 21)
        Me.txtAlvara.TabIndex = 0
        Me.txtAlvara.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'mkbDataInicioActividade
        '
        Me.mkbDataInicioActividade.BackColor = System.Drawing.Color.White
        Me.mkbDataInicioActividade.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.mkbDataInicioActividade.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.mkbDataInicioActividade.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.mkbDataInicioActividade.ForeColor = System.Drawing.Color.DimGray
        Me.mkbDataInicioActividade.Location = New System.Drawing.Point(630, 0)
        Me.mkbDataInicioActividade.Name = "mkbDataInicioActividade"
        Me.mkbDataInicioActividade.Size = New System.Drawing.Size(100, 20)
        Me.mkbDataInicioActividade.TabIndex = 0
        Me.mkbDataInicioActividade.Text = "__-__-____"
        Me.mkbDataInicioActividade.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbDistrito
        '
        Me.cmbDistrito.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbDistrito.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistrito.ForeColor = System.Drawing.Color.DimGray
        Me.cmbDistrito.Location = New System.Drawing.Point(59, 3)
        Me.cmbDistrito.Name = "cmbDistrito"
        Me.cmbDistrito.Size = New System.Drawing.Size(248, 21)
        Me.cmbDistrito.TabIndex = 0
        '
        'cmbConcelho
        '
        Me.cmbConcelho.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbConcelho.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbConcelho.ForeColor = System.Drawing.Color.DimGray
        Me.cmbConcelho.Location = New System.Drawing.Point(371, 3)
        Me.cmbConcelho.Name = "cmbConcelho"
        Me.cmbConcelho.Size = New System.Drawing.Size(248, 21)
        Me.cmbConcelho.TabIndex = 0
        '
        'cmbFreguesia
        '
        Me.cmbFreguesia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbFreguesia.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbFreguesia.ForeColor = System.Drawing.Color.DimGray
        Me.cmbFreguesia.Location = New System.Drawing.Point(3, 30)
        Me.cmbFreguesia.Name = "cmbFreguesia"
        Me.cmbFreguesia.Size = New System.Drawing.Size(248, 21)
        Me.cmbFreguesia.TabIndex = 0
        '
        'txtTelefone
        '
        Me.txtTelefone.AllowDrag = False
        Me.txtTelefone.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtTelefone.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtTelefone.ForeColor = System.Drawing.Color.DimGray
        Me.txtTelefone.Location = New System.Drawing.Point(59, 3)
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(100, 21)
        Me.txtTelefone.TabIndex = 0
        Me.txtTelefone.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtTelemovel
        '
        Me.txtTelemovel.AllowDrag = False
        Me.txtTelemovel.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtTelemovel.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtTelemovel.ForeColor = System.Drawing.Color.DimGray
        Me.txtTelemovel.Location = New System.Drawing.Point(229, 3)
        Me.txtTelemovel.Name = "txtTelemovel"
        Me.txtTelemovel.Size = New System.Drawing.Size(100, 21)
        Me.txtTelemovel.TabIndex = 0
        Me.txtTelemovel.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtFax
        '
        Me.txtFax.AllowDrag = False
        Me.txtFax.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtFax.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtFax.ForeColor = System.Drawing.Color.DimGray
        Me.txtFax.Location = New System.Drawing.Point(368, 3)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(100, 21)
        Me.txtFax.TabIndex = 0
        Me.txtFax.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtEmail
        '
        Me.txtEmail.AllowDrag = False
        Me.txtEmail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtEmail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtEmail.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmail.Location = New System.Drawing.Point(513, 3)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(397, 20)
        Me.txtEmail.TabIndex = 0
        Me.txtEmail.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtMoradaEscola
        '
        Me.txtMoradaEscola.AllowDrag = False
        Me.txtMoradaEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtMoradaEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtMoradaEscola.ForeColor = System.Drawing.Color.DimGray
        Me.txtMoradaEscola.Location = New System.Drawing.Point(59, 3)
        Me.txtMoradaEscola.Name = "txtMoradaEscola"
        Me.txtMoradaEscola.Size = New System.Drawing.Size(441, 20)
        Me.txtMoradaEscola.TabIndex = 0
        Me.txtMoradaEscola.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt1ParteCodigoPostalEscola
        '
        Me.txt1ParteCodigoPostalEscola.AllowDrag = False
        Me.txt1ParteCodigoPostalEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txt1ParteCodigoPostalEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txt1ParteCodigoPostalEscola.ForeColor = System.Drawing.Color.DimGray
        Me.txt1ParteCodigoPostalEscola.Location = New System.Drawing.Point(581, 3)
        Me.txt1ParteCodigoPostalEscola.Name = "txt1ParteCodigoPostalEscola"
        Me.txt1ParteCodigoPostalEscola.Size = New System.Drawing.Size(35, 20)
        Me.txt1ParteCodigoPostalEscola.TabIndex = 0
        Me.txt1ParteCodigoPostalEscola.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt2ParteCodigoPostalEscola
        '
        Me.txt2ParteCodigoPostalEscola.AllowDrag = False
        Me.txt2ParteCodigoPostalEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txt2ParteCodigoPostalEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txt2ParteCodigoPostalEscola.ForeColor = System.Drawing.Color.DimGray
        Me.txt2ParteCodigoPostalEscola.Location = New System.Drawing.Point(622, 3)
        Me.txt2ParteCodigoPostalEscola.Margin = New Gizmox.WebGUI.Forms.Padding(7, 0, 0, 0)
        Me.txt2ParteCodigoPostalEscola.Name = "txt2ParteCodigoPostalEscola"
        Me.txt2ParteCodigoPostalEscola.Size = New System.Drawing.Size(27, 20)
        Me.txt2ParteCodigoPostalEscola.TabIndex = 0
        Me.txt2ParteCodigoPostalEscola.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtLocalidadeEscola
        '
        Me.txtLocalidadeEscola.AllowDrag = False
        Me.txtLocalidadeEscola.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtLocalidadeEscola.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtLocalidadeEscola.ForeColor = System.Drawing.Color.DimGray
        Me.txtLocalidadeEscola.Location = New System.Drawing.Point(3, 29)
        Me.txtLocalidadeEscola.Margin = New Gizmox.WebGUI.Forms.Padding(7, 0, 0, 0)
        Me.txtLocalidadeEscola.Name = "txtLocalidadeEscola"
        Me.txtLocalidadeEscola.Size = New System.Drawing.Size(288, 20)
        Me.txtLocalidadeEscola.TabIndex = 0
        '
        'txtNomeEscolaImpressoes
        '
        Me.txtNomeEscolaImpressoes.AllowDrag = False
        Me.txtNomeEscolaImpressoes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNomeEscolaImpressoes.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtNomeEscolaImpressoes.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeEscolaImpressoes.Location = New System.Drawing.Point(3, 26)
        Me.txtNomeEscolaImpressoes.Name = "txtNomeEscolaImpressoes"
        Me.txtNomeEscolaImpressoes.Size = New System.Drawing.Size(757, 20)
        Me.txtNomeEscolaImpressoes.TabIndex = 0
        '
        'cmbEquipaApoioEscolas
        '
        Me.cmbEquipaApoioEscolas.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbEquipaApoioEscolas.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbEquipaApoioEscolas.ForeColor = System.Drawing.Color.DimGray
        Me.cmbEquipaApoioEscolas.Location = New System.Drawing.Point(149, 3)
        Me.cmbEquipaApoioEscolas.Name = "cmbEquipaApoioEscolas"
        Me.cmbEquipaApoioEscolas.Size = New System.Drawing.Size(418, 21)
        Me.cmbEquipaApoioEscolas.TabIndex = 0
        '
        'cmbDireccaoRegionalEducacao
        '
        Me.cmbDireccaoRegionalEducacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.cmbDireccaoRegionalEducacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbDireccaoRegionalEducacao.ForeColor = System.Drawing.Color.DimGray
        Me.cmbDireccaoRegionalEducacao.Location = New System.Drawing.Point(736, 3)
        Me.cmbDireccaoRegionalEducacao.Name = "cmbDireccaoRegionalEducacao"
        Me.cmbDireccaoRegionalEducacao.Size = New System.Drawing.Size(189, 21)
        Me.cmbDireccaoRegionalEducacao.TabIndex = 0
        '
        'txtDescricaoPortaria
        '
        Me.txtDescricaoPortaria.AllowDrag = False
        Me.txtDescricaoPortaria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtDescricaoPortaria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtDescricaoPortaria.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoPortaria.Location = New System.Drawing.Point(59, 3)
        Me.txtDescricaoPortaria.Name = "txtDescricaoPortaria"
        Me.txtDescricaoPortaria.Size = New System.Drawing.Size(145, 20)
        Me.txtDescricaoPortaria.TabIndex = 0
        Me.txtDescricaoPortaria.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'mkbDataPortaria
        '
        Me.mkbDataPortaria.BackColor = System.Drawing.Color.White
        Me.mkbDataPortaria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.mkbDataPortaria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.mkbDataPortaria.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.mkbDataPortaria.ForeColor = System.Drawing.Color.DimGray
        Me.mkbDataPortaria.Location = New System.Drawing.Point(210, 0)
        Me.mkbDataPortaria.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.mkbDataPortaria.Name = "mkbDataPortaria"
        Me.mkbDataPortaria.Size = New System.Drawing.Size(70, 20)
        Me.mkbDataPortaria.TabIndex = 0
        Me.mkbDataPortaria.Text = "__-__-____"
        Me.mkbDataPortaria.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtObsPortaria
        '
        Me.txtObsPortaria.AllowDrag = False
        Me.txtObsPortaria.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtObsPortaria.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtObsPortaria.ForeColor = System.Drawing.Color.DimGray
        Me.txtObsPortaria.Location = New System.Drawing.Point(323, 3)
        Me.txtObsPortaria.Name = "txtObsPortaria"
        Me.txtObsPortaria.Size = New System.Drawing.Size(608, 20)
        Me.txtObsPortaria.TabIndex = 0
        Me.txtObsPortaria.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código da Escola (MISI)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt1ParteCodigoMISI
        '
        Me.txt1ParteCodigoMISI.AllowDrag = False
        Me.txt1ParteCodigoMISI.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txt1ParteCodigoMISI.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txt1ParteCodigoMISI.ForeColor = System.Drawing.Color.DimGray
        Me.txt1ParteCodigoMISI.Location = New System.Drawing.Point(131, 3)
        Me.txt1ParteCodigoMISI.Name = "txt1ParteCodigoMISI"
        Me.txt1ParteCodigoMISI.Size = New System.Drawing.Size(73, 20)
        Me.txt1ParteCodigoMISI.TabIndex = 0
        Me.txt1ParteCodigoMISI.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txt2ParteCodigoMISI
        '
        Me.txt2ParteCodigoMISI.AllowDrag = False
        Me.txt2ParteCodigoMISI.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txt2ParteCodigoMISI.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txt2ParteCodigoMISI.Enabled = False
        Me.txt2ParteCodigoMISI.ForeColor = System.Drawing.Color.DimGray
        Me.txt2ParteCodigoMISI.Location = New System.Drawing.Point(210, 3)
        Me.txt2ParteCodigoMISI.Margin = New Gizmox.WebGUI.Forms.Padding(7, 0, 0, 0)
        Me.txt2ParteCodigoMISI.Name = "txt2ParteCodigoMISI"
        Me.txt2ParteCodigoMISI.Size = New System.Drawing.Size(545, 20)
        Me.txt2ParteCodigoMISI.TabIndex = 0
        Me.txt2ParteCodigoMISI.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'txtNumeroCliente
        '
        Me.txtNumeroCliente.AllowDrag = False
        Me.txtNumeroCliente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtNumeroCliente.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtNumeroCliente.ForeColor = System.Drawing.Color.DimGray
        Me.txtNumeroCliente.Location = New System.Drawing.Point(808, 3)
        Me.txtNumeroCliente.Name = "txtNumeroCliente"
        Me.txtNumeroCliente.Size = New System.Drawing.Size(81, 20)
        Me.txtNumeroCliente.TabIndex = 0
        Me.txtNumeroCliente.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Label2.ForeColor = System.Drawing.Color.Blue
        Label2.Location = New System.Drawing.Point(761, 0)
        Label2.Margin = New Gizmox.WebGUI.Forms.Padding(65, 0, 0, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(41, 23)
        Label2.TabIndex = 0
        Label2.Text = "Cliente"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.ForeColor = System.Drawing.Color.Blue
        Label3.Location = New System.Drawing.Point(3, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(50, 23)
        Label3.TabIndex = 0
        Label3.Text = "Portaria"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Label4.ForeColor = System.Drawing.Color.Blue
        Label4.Location = New System.Drawing.Point(286, 0)
        Label4.Margin = New Gizmox.WebGUI.Forms.Padding(25, 0, 0, 0)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(31, 23)
        Label4.TabIndex = 0
        Label4.Text = "Obs."
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.ForeColor = System.Drawing.Color.Blue
        Label5.Location = New System.Drawing.Point(3, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(140, 23)
        Label5.TabIndex = 0
        Label5.Text = "Equipa de Apoio às Escolas"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Label6.ForeColor = System.Drawing.Color.Blue
        Label6.Location = New System.Drawing.Point(573, 0)
        Label6.Margin = New Gizmox.WebGUI.Forms.Padding(30, 0, 0, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(157, 23)
        Label6.TabIndex = 0
        Label6.Text = "Direção Regional de Educação"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.ForeColor = System.Drawing.Color.Blue
        Label7.Location = New System.Drawing.Point(3, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(177, 23)
        Label7.TabIndex = 0
        Label7.Text = "Nome da Escola para Impressões"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.ForeColor = System.Drawing.Color.Blue
        Label8.Location = New System.Drawing.Point(3, 0)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(50, 23)
        Label8.TabIndex = 0
        Label8.Text = "Morada"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.ForeColor = System.Drawing.Color.Blue
        Label9.Location = New System.Drawing.Point(506, 0)
        Label9.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(69, 23)
        Label9.TabIndex = 0
        Label9.Text = "Cód. Postal"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.ForeColor = System.Drawing.Color.Blue
        Label10.Location = New System.Drawing.Point(3, 0)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(50, 23)
        Label10.TabIndex = 0
        Label10.Text = "Telefone"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.ForeColor = System.Drawing.Color.Blue
        Label11.Location = New System.Drawing.Point(165, 0)
        Label11.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(58, 23)
        Label11.TabIndex = 0
        Label11.Text = "Telemóvel"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.ForeColor = System.Drawing.Color.Blue
        Label12.Location = New System.Drawing.Point(335, 0)
        Label12.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(27, 23)
        Label12.TabIndex = 0
        Label12.Text = "Fax"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.ForeColor = System.Drawing.Color.Blue
        Label13.Location = New System.Drawing.Point(474, 0)
        Label13.Margin = New Gizmox.WebGUI.Forms.Padding(23, 0, 0, 0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(33, 23)
        Label13.TabIndex = 0
        Label13.Text = "Email"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.ForeColor = System.Drawing.Color.Blue
        Label14.Location = New System.Drawing.Point(3, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(50, 23)
        Label14.TabIndex = 0
        Label14.Text = "Distrito"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.ForeColor = System.Drawing.Color.Blue
        Label15.Location = New System.Drawing.Point(313, 0)
        Label15.Margin = New Gizmox.WebGUI.Forms.Padding(15, 0, 0, 0)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(52, 23)
        Label15.TabIndex = 0
        Label15.Text = "Concelho"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.ForeColor = System.Drawing.Color.Blue
        Label16.Location = New System.Drawing.Point(625, 0)
        Label16.Margin = New Gizmox.WebGUI.Forms.Padding(15, 0, 0, 0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(58, 23)
        Label16.TabIndex = 0
        Label16.Text = "Freguesia"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.ForeColor = System.Drawing.Color.Blue
        Label17.Location = New System.Drawing.Point(3, 0)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(26, 23)
        Label17.TabIndex = 0
        Label17.Text = "NIF"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Label18.ForeColor = System.Drawing.Color.Blue
        Label18.Location = New System.Drawing.Point(141, 0)
        Label18.Margin = New Gizmox.WebGUI.Forms.Padding(83, 0, 0, 0)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(22, 23)
        Label18.TabIndex = 0
        Label18.Text = "NIB"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Label19.ForeColor = System.Drawing.Color.Blue
        Label19.Location = New System.Drawing.Point(364, 0)
        Label19.Margin = New Gizmox.WebGUI.Forms.Padding(83, 0, 0, 0)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(44, 23)
        Label19.TabIndex = 0
        Label19.Text = "Alvará"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.ForeColor = System.Drawing.Color.Blue
        Label20.Location = New System.Drawing.Point(524, 0)
        Label20.Margin = New Gizmox.WebGUI.Forms.Padding(83, 0, 0, 0)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(100, 23)
        Label20.TabIndex = 0
        Label20.Text = "Início da Atividade"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Label21.ForeColor = System.Drawing.Color.Blue
        Label21.Location = New System.Drawing.Point(3, 0)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(50, 23)
        Label21.TabIndex = 0
        Label21.Text = "Natureza"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Label22.ForeColor = System.Drawing.Color.Blue
        Label22.Location = New System.Drawing.Point(3, 0)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(50, 23)
        Label22.TabIndex = 0
        Label22.Text = "Tipo"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Label23.ForeColor = System.Drawing.Color.Blue
        Label23.Location = New System.Drawing.Point(3, 0)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(50, 23)
        Label23.TabIndex = 0
        Label23.Text = "Nome"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Label24.ForeColor = System.Drawing.Color.Blue
        Label24.Location = New System.Drawing.Point(522, 0)
        Label24.Margin = New Gizmox.WebGUI.Forms.Padding(237, 0, 0, 0)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(45, 23)
        Label24.TabIndex = 0
        Label24.Text = "Sexo"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Label25.ForeColor = System.Drawing.Color.Blue
        Label25.Location = New System.Drawing.Point(3, 0)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(50, 23)
        Label25.TabIndex = 0
        Label25.Text = "Tipo"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Label26.ForeColor = System.Drawing.Color.Blue
        Label26.Location = New System.Drawing.Point(3, 0)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(50, 23)
        Label26.TabIndex = 0
        Label26.Text = "Nome"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Label27.ForeColor = System.Drawing.Color.Blue
        Label27.Location = New System.Drawing.Point(522, 0)
        Label27.Margin = New Gizmox.WebGUI.Forms.Padding(237, 0, 0, 0)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(45, 23)
        Label27.TabIndex = 0
        Label27.Text = "Sexo"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.ColumnCount = 3
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Controls.Add(GroupBox2, 1, 3)
        TableLayoutPanel1.Controls.Add(GroupBox3, 1, 5)
        TableLayoutPanel1.Controls.Add(Me.btGravar, 1, 7)
        TableLayoutPanel1.Controls.Add(GroupBox1, 1, 1)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 8
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 289.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 84.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 84.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 2.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 27.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(970, 511)
        TableLayoutPanel1.TabIndex = 0
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(FlowLayoutPanel11)
        GroupBox2.Controls.Add(FlowLayoutPanel10)
        GroupBox2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.ForeColor = System.Drawing.Color.Blue
        GroupBox2.Location = New System.Drawing.Point(8, 305)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(954, 82)
        GroupBox2.TabIndex = 0
        GroupBox2.TabStop = False
        GroupBox2.Text = " Órgão de Gestão  "
        '
        'FlowLayoutPanel11
        '
        FlowLayoutPanel11.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel11.Controls.Add(Label23)
        FlowLayoutPanel11.Controls.Add(Me.txtNomeOrgaoGestao)
        FlowLayoutPanel11.Controls.Add(Label24)
        FlowLayoutPanel11.Controls.Add(Me.rbtOrgaoGestaoFeminino)
        FlowLayoutPanel11.Controls.Add(Me.rbtOrgaoGestaoMasculino)
        FlowLayoutPanel11.Location = New System.Drawing.Point(12, 51)
        FlowLayoutPanel11.Name = "FlowLayoutPanel11"
        FlowLayoutPanel11.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel11.TabIndex = 1
        FlowLayoutPanel11.WrapContents = False
        '
        'FlowLayoutPanel10
        '
        FlowLayoutPanel10.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel10.Controls.Add(Label22)
        FlowLayoutPanel10.Controls.Add(Me.cmbTipoOrgaoGestao)
        FlowLayoutPanel10.Location = New System.Drawing.Point(12, 21)
        FlowLayoutPanel10.Name = "FlowLayoutPanel10"
        FlowLayoutPanel10.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel10.TabIndex = 0
        FlowLayoutPanel10.WrapContents = False
        '
        'GroupBox3
        '
        GroupBox3.Controls.Add(FlowLayoutPanel13)
        GroupBox3.Controls.Add(FlowLayoutPanel12)
        GroupBox3.Controls.Add(Me.txtObservacoesPortaria)
        GroupBox3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox3.ForeColor = System.Drawing.Color.Blue
        GroupBox3.Location = New System.Drawing.Point(8, 397)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New System.Drawing.Size(954, 82)
        GroupBox3.TabIndex = 0
        GroupBox3.TabStop = False
        GroupBox3.Text = "  Serviços Administrativos  "
        '
        'FlowLayoutPanel13
        '
        FlowLayoutPanel13.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel13.Controls.Add(Label26)
        FlowLayoutPanel13.Controls.Add(Me.txtNomeServicoAdministrativo)
        FlowLayoutPanel13.Controls.Add(Label27)
        FlowLayoutPanel13.Controls.Add(Me.rbtServicoAdministrativoFeminino)
        FlowLayoutPanel13.Controls.Add(Me.rbtServicoAdministrativoMasculino)
        FlowLayoutPanel13.Location = New System.Drawing.Point(12, 51)
        FlowLayoutPanel13.Name = "FlowLayoutPanel13"
        FlowLayoutPanel13.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel13.TabIndex = 1
        FlowLayoutPanel13.WrapContents = False
        '
        'FlowLayoutPanel12
        '
        FlowLayoutPanel12.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel12.Controls.Add(Label25)
        FlowLayoutPanel12.Controls.Add(Me.cmbTipoServicoAdministrativo)
        FlowLayoutPanel12.Location = New System.Drawing.Point(12, 21)
        FlowLayoutPanel12.Name = "FlowLayoutPanel12"
        FlowLayoutPanel12.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel12.TabIndex = 0
        FlowLayoutPanel12.WrapContents = False
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(FlowLayoutPanel9)
        GroupBox1.Controls.Add(FlowLayoutPanel8)
        GroupBox1.Controls.Add(FlowLayoutPanel7)
        GroupBox1.Controls.Add(FlowLayoutPanel6)
        GroupBox1.Controls.Add(FlowLayoutPanel5)
        GroupBox1.Controls.Add(FlowLayoutPanel4)
        GroupBox1.Controls.Add(FlowLayoutPanel3)
        GroupBox1.Controls.Add(FlowLayoutPanel2)
        GroupBox1.Controls.Add(FlowLayoutPanel1)
        GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.Blue
        GroupBox1.Location = New System.Drawing.Point(8, 8)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(954, 283)
        GroupBox1.TabIndex = 0
        GroupBox1.TabStop = False
        GroupBox1.Text = " Dados Identificativos da Escola  "
        '
        'FlowLayoutPanel9
        '
        FlowLayoutPanel9.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel9.Controls.Add(Label21)
        FlowLayoutPanel9.Controls.Add(Me.cmbNatureza)
        FlowLayoutPanel9.Location = New System.Drawing.Point(12, 257)
        FlowLayoutPanel9.Name = "FlowLayoutPanel9"
        FlowLayoutPanel9.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel9.TabIndex = 8
        FlowLayoutPanel9.WrapContents = False
        '
        'FlowLayoutPanel8
        '
        FlowLayoutPanel8.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel8.Controls.Add(Label17)
        FlowLayoutPanel8.Controls.Add(Me.txtNIF)
        FlowLayoutPanel8.Controls.Add(Label18)
        FlowLayoutPanel8.Controls.Add(Me.mkbNIB)
        FlowLayoutPanel8.Controls.Add(Label19)
        FlowLayoutPanel8.Controls.Add(Me.txtAlvara)
        FlowLayoutPanel8.Controls.Add(Label20)
        FlowLayoutPanel8.Controls.Add(Me.mkbDataInicioActividade)
        FlowLayoutPanel8.Location = New System.Drawing.Point(12, 227)
        FlowLayoutPanel8.Name = "FlowLayoutPanel8"
        FlowLayoutPanel8.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel8.TabIndex = 7
        FlowLayoutPanel8.WrapContents = False
        '
        'FlowLayoutPanel7
        '
        FlowLayoutPanel7.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel7.Controls.Add(Label14)
        FlowLayoutPanel7.Controls.Add(Me.cmbDistrito)
        FlowLayoutPanel7.Controls.Add(Label15)
        FlowLayoutPanel7.Controls.Add(Me.cmbConcelho)
        FlowLayoutPanel7.Controls.Add(Label16)
        FlowLayoutPanel7.Controls.Add(Me.cmbFreguesia)
        FlowLayoutPanel7.Location = New System.Drawing.Point(12, 197)
        FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        FlowLayoutPanel7.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel7.TabIndex = 6
        FlowLayoutPanel7.WrapContents = False
        '
        'FlowLayoutPanel6
        '
        FlowLayoutPanel6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel6.Controls.Add(Label10)
        FlowLayoutPanel6.Controls.Add(Me.txtTelefone)
        FlowLayoutPanel6.Controls.Add(Label11)
        FlowLayoutPanel6.Controls.Add(Me.txtTelemovel)
        FlowLayoutPanel6.Controls.Add(Label12)
        FlowLayoutPanel6.Controls.Add(Me.txtFax)
        FlowLayoutPanel6.Controls.Add(Label13)
        FlowLayoutPanel6.Controls.Add(Me.txtEmail)
        FlowLayoutPanel6.Location = New System.Drawing.Point(12, 167)
        FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        FlowLayoutPanel6.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel6.TabIndex = 5
        FlowLayoutPanel6.WrapContents = False
        '
        'FlowLayoutPanel5
        '
        FlowLayoutPanel5.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel5.Controls.Add(Label8)
        FlowLayoutPanel5.Controls.Add(Me.txtMoradaEscola)
        FlowLayoutPanel5.Controls.Add(Label9)
        FlowLayoutPanel5.Controls.Add(Me.txt1ParteCodigoPostalEscola)
        FlowLayoutPanel5.Controls.Add(Me.txt2ParteCodigoPostalEscola)
        FlowLayoutPanel5.Controls.Add(Me.txtLocalidadeEscola)
        FlowLayoutPanel5.Location = New System.Drawing.Point(12, 138)
        FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        FlowLayoutPanel5.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel5.TabIndex = 4
        FlowLayoutPanel5.WrapContents = False
        '
        'FlowLayoutPanel4
        '
        FlowLayoutPanel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel4.Controls.Add(Label7)
        FlowLayoutPanel4.Controls.Add(Me.txtNomeEscolaImpressoes)
        FlowLayoutPanel4.Location = New System.Drawing.Point(12, 109)
        FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        FlowLayoutPanel4.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel4.TabIndex = 3
        FlowLayoutPanel4.WrapContents = False
        '
        'FlowLayoutPanel3
        '
        FlowLayoutPanel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel3.Controls.Add(Label5)
        FlowLayoutPanel3.Controls.Add(Me.cmbEquipaApoioEscolas)
        FlowLayoutPanel3.Controls.Add(Label6)
        FlowLayoutPanel3.Controls.Add(Me.cmbDireccaoRegionalEducacao)
        FlowLayoutPanel3.Location = New System.Drawing.Point(12, 79)
        FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        FlowLayoutPanel3.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel3.TabIndex = 2
        FlowLayoutPanel3.WrapContents = False
        '
        'FlowLayoutPanel2
        '
        FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel2.Controls.Add(Label3)
        FlowLayoutPanel2.Controls.Add(Me.txtDescricaoPortaria)
        FlowLayoutPanel2.Controls.Add(Me.mkbDataPortaria)
        FlowLayoutPanel2.Controls.Add(Label4)
        FlowLayoutPanel2.Controls.Add(Me.txtObsPortaria)
        FlowLayoutPanel2.Location = New System.Drawing.Point(12, 50)
        FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        FlowLayoutPanel2.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel2.TabIndex = 1
        FlowLayoutPanel2.WrapContents = False
        '
        'FlowLayoutPanel1
        '
        FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        FlowLayoutPanel1.Controls.Add(Me.Label1)
        FlowLayoutPanel1.Controls.Add(Me.txt1ParteCodigoMISI)
        FlowLayoutPanel1.Controls.Add(Me.txt2ParteCodigoMISI)
        FlowLayoutPanel1.Controls.Add(Label2)
        FlowLayoutPanel1.Controls.Add(Me.txtNumeroCliente)
        FlowLayoutPanel1.Location = New System.Drawing.Point(12, 21)
        FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        FlowLayoutPanel1.Size = New System.Drawing.Size(936, 22)
        FlowLayoutPanel1.TabIndex = 0
        FlowLayoutPanel1.WrapContents = False
        '
        'DadosEscola
        '
        Me.Controls.Add(TableLayoutPanel1)
        Me.Size = New System.Drawing.Size(970, 511)
        GroupBox2.ResumeLayout(False)
        FlowLayoutPanel11.ResumeLayout(False)
        FlowLayoutPanel10.ResumeLayout(False)
        GroupBox3.ResumeLayout(False)
        FlowLayoutPanel13.ResumeLayout(False)
        FlowLayoutPanel12.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        FlowLayoutPanel9.ResumeLayout(False)
        FlowLayoutPanel8.ResumeLayout(False)
        FlowLayoutPanel7.ResumeLayout(False)
        FlowLayoutPanel6.ResumeLayout(False)
        FlowLayoutPanel5.ResumeLayout(False)
        FlowLayoutPanel4.ResumeLayout(False)
        FlowLayoutPanel3.ResumeLayout(False)
        FlowLayoutPanel2.ResumeLayout(False)
        FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtTelefone As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTelemovel As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtFax As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEmail As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtMoradaEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txt1ParteCodigoPostalEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txt2ParteCodigoPostalEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtLocalidadeEscola As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNomeEscolaImpressoes As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbEquipaApoioEscolas As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbDireccaoRegionalEducacao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtDescricaoPortaria As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtObservacoesPortaria As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txt1ParteCodigoMISI As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txt2ParteCodigoMISI As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNumeroCliente As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbNatureza As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNIF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents mkbNIB As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtAlvara As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents cmbDistrito As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbConcelho As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbFreguesia As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNomeOrgaoGestao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents rbtOrgaoGestaoFeminino As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtOrgaoGestaoMasculino As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents cmbTipoOrgaoGestao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtNomeServicoAdministrativo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents rbtServicoAdministrativoFeminino As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtServicoAdministrativoMasculino As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents cmbTipoServicoAdministrativo As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtObsPortaria As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents mkbDataPortaria As Gizmox.WebGUI.Forms.Label
    Friend WithEvents mkbDataInicioActividade As Gizmox.WebGUI.Forms.Label
End Class
