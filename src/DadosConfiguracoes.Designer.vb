<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DadosConfiguracoes
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtPasswordSMTP = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtLoginSMTP = New Gizmox.WebGUI.Forms.TextBox()
        Me.ckbSSL = New Gizmox.WebGUI.Forms.CheckBox()
        Me.txtServidorSMTP = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtPorta = New Gizmox.WebGUI.Forms.TextBox()
        Me.rbtNumeracaoSim = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtNumeracaoNao = New Gizmox.WebGUI.Forms.RadioButton()
        Me.ckbUsoGestRec = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbUsoGestRecP = New Gizmox.WebGUI.Forms.CheckBox()
        Me.rbtSimSumario = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtNaoSumario = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtAlfabeticamente = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtProcOrdem = New Gizmox.WebGUI.Forms.RadioButton()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btExpCartoesJPM = New Gizmox.WebGUI.Forms.Button()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.ckbGrelha = New Gizmox.WebGUI.Forms.CheckBox()
        Me.Button1 = New Gizmox.WebGUI.Forms.Button()
        Me.CcGrelhaHoraria1 = New EducacaoFormacaoAdultos.CCGrelhaHoraria()
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label7 As Gizmox.WebGUI.Forms.Label
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Label9 As Gizmox.WebGUI.Forms.Label
        Dim Label10 As Gizmox.WebGUI.Forms.Label
        Dim Label11 As Gizmox.WebGUI.Forms.Label
        Dim Label12 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox4 As Gizmox.WebGUI.Forms.GroupBox
        Dim FlowLayoutPanel11 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel12 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel13 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim GroupBox5 As Gizmox.WebGUI.Forms.GroupBox
        Dim FlowLayoutPanel6 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim GroupBox6 As Gizmox.WebGUI.Forms.GroupBox
        Dim FlowLayoutPanel7 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim GroupBox2 As Gizmox.WebGUI.Forms.GroupBox
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label7 = New Gizmox.WebGUI.Forms.Label()
        Label8 = New Gizmox.WebGUI.Forms.Label()
        Label9 = New Gizmox.WebGUI.Forms.Label()
        Label10 = New Gizmox.WebGUI.Forms.Label()
        Label11 = New Gizmox.WebGUI.Forms.Label()
        Label12 = New Gizmox.WebGUI.Forms.Label()
        GroupBox4 = New Gizmox.WebGUI.Forms.GroupBox()
        FlowLayoutPanel11 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel12 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel13 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        GroupBox5 = New Gizmox.WebGUI.Forms.GroupBox()
        FlowLayoutPanel6 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        GroupBox6 = New Gizmox.WebGUI.Forms.GroupBox()
        FlowLayoutPanel7 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        GroupBox2 = New Gizmox.WebGUI.Forms.GroupBox()
        GroupBox4.SuspendLayout()
        FlowLayoutPanel11.SuspendLayout()
        FlowLayoutPanel12.SuspendLayout()
        FlowLayoutPanel13.SuspendLayout()
        GroupBox5.SuspendLayout()
        FlowLayoutPanel6.SuspendLayout()
        GroupBox6.SuspendLayout()
        FlowLayoutPanel7.SuspendLayout()
        FlowLayoutPanel1.SuspendLayout()
        FlowLayoutPanel2.SuspendLayout()
        GroupBox2.SuspendLayout()
        GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Label6.ForeColor = System.Drawing.Color.Blue
        Label6.Location = New System.Drawing.Point(3, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(164, 23)
        Label6.TabIndex = 0
        Label6.Text = "Utiliza numeração na turma?"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Label7.ForeColor = System.Drawing.Color.DimGray
        Label7.Location = New System.Drawing.Point(3, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(100, 25)
        Label7.TabIndex = 0
        Label7.Text = "Servidor de SMTP"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Label8.ForeColor = System.Drawing.Color.DimGray
        Label8.Location = New System.Drawing.Point(3, 0)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(100, 23)
        Label8.TabIndex = 0
        Label8.Text = "Login SMTP"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Label9.ForeColor = System.Drawing.Color.DimGray
        Label9.Location = New System.Drawing.Point(3, 0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(100, 23)
        Label9.TabIndex = 0
        Label9.Text = "Password SMTP"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.ForeColor = System.Drawing.Color.Blue
        Label10.Location = New System.Drawing.Point(3, 0)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(100, 23)
        Label10.TabIndex = 0
        Label10.Text = "Password SMTP"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.ForeColor = System.Drawing.Color.Blue
        Label11.Location = New System.Drawing.Point(3, 0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(100, 23)
        Label11.TabIndex = 0
        Label11.Text = "Login SMTP"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.ForeColor = System.Drawing.Color.Blue
        Label12.Location = New System.Drawing.Point(0, 0)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(100, 25)
        Label12.TabIndex = 0
        Label12.Text = "Servidor de SMTP"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox4
        '
        GroupBox4.Controls.Add(FlowLayoutPanel11)
        GroupBox4.Controls.Add(FlowLayoutPanel12)
        GroupBox4.Controls.Add(FlowLayoutPanel13)
        GroupBox4.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox4.ForeColor = System.Drawing.Color.Blue
        GroupBox4.Location = New System.Drawing.Point(10, 182)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New System.Drawing.Size(470, 112)
        GroupBox4.TabIndex = 0
        GroupBox4.TabStop = False
        GroupBox4.Text = " Conta de Email  "
        '
        'FlowLayoutPanel11
        '
        FlowLayoutPanel11.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        FlowLayoutPanel11.Controls.Add(Label10)
        FlowLayoutPanel11.Controls.Add(Me.txtPasswordSMTP)
        FlowLayoutPanel11.Location = New System.Drawing.Point(13, 82)
        FlowLayoutPanel11.Name = "FlowLayoutPanel11"
        FlowLayoutPanel11.Size = New System.Drawing.Size(445, 21)
        FlowLayoutPanel11.TabIndex = 2
        FlowLayoutPanel11.WrapContents = False
        '
        'txtPasswordSMTP
        '
        Me.txtPasswordSMTP.AllowDrag = False
        Me.txtPasswordSMTP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtPasswordSMTP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPasswordSMTP.ForeColor = System.Drawing.Color.DimGray
        Me.txtPasswordSMTP.Location = New System.Drawing.Point(110, 0)
        Me.txtPasswordSMTP.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.txtPasswordSMTP.Name = "txtPasswordSMTP"
        Me.txtPasswordSMTP.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPasswordSMTP.Size = New System.Drawing.Size(189, 20)
        Me.txtPasswordSMTP.TabIndex = 0
        '
        'FlowLayoutPanel12
        '
        FlowLayoutPanel12.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        FlowLayoutPanel12.Controls.Add(Label11)
        FlowLayoutPanel12.Controls.Add(Me.txtLoginSMTP)
        FlowLayoutPanel12.Controls.Add(Me.ckbSSL)
        FlowLayoutPanel12.Location = New System.Drawing.Point(13, 54)
        FlowLayoutPanel12.Name = "FlowLayoutPanel12"
        FlowLayoutPanel12.Size = New System.Drawing.Size(445, 21)
        FlowLayoutPanel12.TabIndex = 1
        FlowLayoutPanel12.WrapContents = False
        '
        'txtLoginSMTP
        '
        Me.txtLoginSMTP.AllowDrag = False
        Me.txtLoginSMTP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtLoginSMTP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtLoginSMTP.ForeColor = System.Drawing.Color.DimGray
        Me.txtLoginSMTP.Location = New System.Drawing.Point(110, 0)
        Me.txtLoginSMTP.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.txtLoginSMTP.Name = "txtLoginSMTP"
        Me.txtLoginSMTP.Size = New System.Drawing.Size(189, 20)
        Me.txtLoginSMTP.TabIndex = 0
        '
        'ckbSSL
        '
        Me.ckbSSL.Location = New System.Drawing.Point(309, 0)
        Me.ckbSSL.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.ckbSSL.Name = "ckbSSL"
        Me.ckbSSL.Size = New System.Drawing.Size(79, 17)
        Me.ckbSSL.TabIndex = 0
        Me.ckbSSL.Text = "SSL"
        '
        'FlowLayoutPanel13
        '
        FlowLayoutPanel13.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        FlowLayoutPanel13.Controls.Add(Label12)
        FlowLayoutPanel13.Controls.Add(Me.txtServidorSMTP)
        FlowLayoutPanel13.Controls.Add(Label2)
        FlowLayoutPanel13.Controls.Add(Me.txtPorta)
        FlowLayoutPanel13.Location = New System.Drawing.Point(13, 26)
        FlowLayoutPanel13.Name = "FlowLayoutPanel13"
        FlowLayoutPanel13.Size = New System.Drawing.Size(445, 21)
        FlowLayoutPanel13.TabIndex = 0
        FlowLayoutPanel13.WrapContents = False
        '
        'txtServidorSMTP
        '
        Me.txtServidorSMTP.AllowDrag = False
        Me.txtServidorSMTP.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtServidorSMTP.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtServidorSMTP.ForeColor = System.Drawing.Color.DimGray
        Me.txtServidorSMTP.Location = New System.Drawing.Point(110, 0)
        Me.txtServidorSMTP.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.txtServidorSMTP.Name = "txtServidorSMTP"
        Me.txtServidorSMTP.Size = New System.Drawing.Size(189, 20)
        Me.txtServidorSMTP.TabIndex = 0
        '
        'Label2
        '
        Label2.ForeColor = System.Drawing.Color.Blue
        Label2.Location = New System.Drawing.Point(309, 0)
        Label2.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(35, 25)
        Label2.TabIndex = 0
        Label2.Text = "Porta"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPorta
        '
        Me.txtPorta.AllowDrag = False
        Me.txtPorta.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtPorta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtPorta.ForeColor = System.Drawing.Color.DimGray
        Me.txtPorta.Location = New System.Drawing.Point(354, 0)
        Me.txtPorta.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.txtPorta.Name = "txtPorta"
        Me.txtPorta.Size = New System.Drawing.Size(59, 20)
        Me.txtPorta.TabIndex = 0
        '
        'GroupBox5
        '
        GroupBox5.Controls.Add(FlowLayoutPanel6)
        GroupBox5.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox5.ForeColor = System.Drawing.Color.Blue
        GroupBox5.Location = New System.Drawing.Point(10, 0)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New System.Drawing.Size(470, 50)
        GroupBox5.TabIndex = 0
        GroupBox5.TabStop = False
        GroupBox5.Text = "Numeração na Turma"
        '
        'FlowLayoutPanel6
        '
        FlowLayoutPanel6.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        FlowLayoutPanel6.Controls.Add(Label6)
        FlowLayoutPanel6.Controls.Add(Me.rbtNumeracaoSim)
        FlowLayoutPanel6.Controls.Add(Me.rbtNumeracaoNao)
        FlowLayoutPanel6.Location = New System.Drawing.Point(13, 17)
        FlowLayoutPanel6.Name = "FlowLayoutPanel6"
        FlowLayoutPanel6.Size = New System.Drawing.Size(445, 26)
        FlowLayoutPanel6.TabIndex = 0
        FlowLayoutPanel6.WrapContents = False
        '
        'rbtNumeracaoSim
        '
        Me.rbtNumeracaoSim.ForeColor = System.Drawing.Color.Blue
        Me.rbtNumeracaoSim.Location = New System.Drawing.Point(173, 3)
        Me.rbtNumeracaoSim.Margin = New Gizmox.WebGUI.Forms.Padding(35, 4, 0, 0)
        Me.rbtNumeracaoSim.Name = "rbtNumeracaoSim"
        Me.rbtNumeracaoSim.Size = New System.Drawing.Size(104, 24)
        Me.rbtNumeracaoSim.TabIndex = 0
        Me.rbtNumeracaoSim.Text = "Sim"
        '
        'rbtNumeracaoNao
        '
        Me.rbtNumeracaoNao.ForeColor = System.Drawing.Color.Blue
        Me.rbtNumeracaoNao.Location = New System.Drawing.Point(283, 3)
        Me.rbtNumeracaoNao.Margin = New Gizmox.WebGUI.Forms.Padding(25, 4, 0, 0)
        Me.rbtNumeracaoNao.Name = "rbtNumeracaoNao"
        Me.rbtNumeracaoNao.Size = New System.Drawing.Size(104, 24)
        Me.rbtNumeracaoNao.TabIndex = 0
        Me.rbtNumeracaoNao.Text = "Não"
        '
        'GroupBox6
        '
        GroupBox6.Controls.Add(FlowLayoutPanel7)
        GroupBox6.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox6.ForeColor = System.Drawing.Color.Blue
        GroupBox6.Location = New System.Drawing.Point(10, 122)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New System.Drawing.Size(470, 50)
        GroupBox6.TabIndex = 0
        GroupBox6.TabStop = False
        GroupBox6.Text = " Programa de Pessoal (GestRec/GestRecP)  "
        '
        'FlowLayoutPanel7
        '
        FlowLayoutPanel7.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        FlowLayoutPanel7.Controls.Add(Me.ckbUsoGestRec)
        FlowLayoutPanel7.Controls.Add(Me.ckbUsoGestRecP)
        FlowLayoutPanel7.Location = New System.Drawing.Point(13, 20)
        FlowLayoutPanel7.Name = "FlowLayoutPanel7"
        FlowLayoutPanel7.Size = New System.Drawing.Size(445, 21)
        FlowLayoutPanel7.TabIndex = 0
        FlowLayoutPanel7.WrapContents = False
        '
        'ckbUsoGestRec
        '
        Me.ckbUsoGestRec.ForeColor = System.Drawing.Color.Blue
        Me.ckbUsoGestRec.Location = New System.Drawing.Point(3, 3)
        Me.ckbUsoGestRec.Name = "ckbUsoGestRec"
        Me.ckbUsoGestRec.Size = New System.Drawing.Size(164, 23)
        Me.ckbUsoGestRec.TabIndex = 0
        Me.ckbUsoGestRec.Text = "Utiliza programa GestRec"
        '
        'ckbUsoGestRecP
        '
        Me.ckbUsoGestRecP.ForeColor = System.Drawing.Color.Blue
        Me.ckbUsoGestRecP.Location = New System.Drawing.Point(173, 3)
        Me.ckbUsoGestRecP.Margin = New Gizmox.WebGUI.Forms.Padding(125, 0, 0, 0)
        Me.ckbUsoGestRecP.Name = "ckbUsoGestRecP"
        Me.ckbUsoGestRecP.Size = New System.Drawing.Size(156, 24)
        Me.ckbUsoGestRecP.TabIndex = 0
        Me.ckbUsoGestRecP.Text = "Utiliza programa GestRecP"
        '
        'Label1
        '
        Label1.ForeColor = System.Drawing.Color.Blue
        Label1.Location = New System.Drawing.Point(3, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(164, 23)
        Label1.TabIndex = 0
        Label1.Text = "Sumarios por disciplina:"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel1
        '
        FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        FlowLayoutPanel1.Controls.Add(Label1)
        FlowLayoutPanel1.Controls.Add(Me.rbtSimSumario)
        FlowLayoutPanel1.Controls.Add(Me.rbtNaoSumario)
        FlowLayoutPanel1.Location = New System.Drawing.Point(13, 14)
        FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        FlowLayoutPanel1.Size = New System.Drawing.Size(445, 26)
        FlowLayoutPanel1.TabIndex = 0
        FlowLayoutPanel1.WrapContents = False
        '
        'rbtSimSumario
        '
        Me.rbtSimSumario.ForeColor = System.Drawing.Color.Blue
        Me.rbtSimSumario.Location = New System.Drawing.Point(173, 3)
        Me.rbtSimSumario.Margin = New Gizmox.WebGUI.Forms.Padding(35, 4, 0, 0)
        Me.rbtSimSumario.Name = "rbtSimSumario"
        Me.rbtSimSumario.Size = New System.Drawing.Size(104, 24)
        Me.rbtSimSumario.TabIndex = 0
        Me.rbtSimSumario.Text = "Sim"
        '
        'rbtNaoSumario
        '
        Me.rbtNaoSumario.ForeColor = System.Drawing.Color.Blue
        Me.rbtNaoSumario.Location = New System.Drawing.Point(283, 3)
        Me.rbtNaoSumario.Margin = New Gizmox.WebGUI.Forms.Padding(25, 4, 0, 0)
        Me.rbtNaoSumario.Name = "rbtNaoSumario"
        Me.rbtNaoSumario.Size = New System.Drawing.Size(104, 24)
        Me.rbtNaoSumario.TabIndex = 0
        Me.rbtNaoSumario.Text = "Não"
        '
        'FlowLayoutPanel2
        '
        FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        FlowLayoutPanel2.Controls.Add(Me.rbtAlfabeticamente)
        FlowLayoutPanel2.Controls.Add(Me.rbtProcOrdem)
        FlowLayoutPanel2.Location = New System.Drawing.Point(13, 17)
        FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        FlowLayoutPanel2.Size = New System.Drawing.Size(445, 26)
        FlowLayoutPanel2.TabIndex = 0
        FlowLayoutPanel2.WrapContents = False
        '
        'rbtAlfabeticamente
        '
        Me.rbtAlfabeticamente.ForeColor = System.Drawing.Color.Blue
        Me.rbtAlfabeticamente.Location = New System.Drawing.Point(35, 4)
        Me.rbtAlfabeticamente.Margin = New Gizmox.WebGUI.Forms.Padding(35, 4, 0, 0)
        Me.rbtAlfabeticamente.Name = "rbtAlfabeticamente"
        Me.rbtAlfabeticamente.Size = New System.Drawing.Size(104, 24)
        Me.rbtAlfabeticamente.TabIndex = 0
        Me.rbtAlfabeticamente.Text = "Alfabeticamente"
        '
        'rbtProcOrdem
        '
        Me.rbtProcOrdem.ForeColor = System.Drawing.Color.Blue
        Me.rbtProcOrdem.Location = New System.Drawing.Point(164, 4)
        Me.rbtProcOrdem.Margin = New Gizmox.WebGUI.Forms.Padding(25, 4, 0, 0)
        Me.rbtProcOrdem.Name = "rbtProcOrdem"
        Me.rbtProcOrdem.Size = New System.Drawing.Size(104, 24)
        Me.rbtProcOrdem.TabIndex = 0
        Me.rbtProcOrdem.Text = "Processo/Ordem"
        '
        'GroupBox2
        '
        GroupBox2.Controls.Add(FlowLayoutPanel2)
        GroupBox2.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox2.ForeColor = System.Drawing.Color.Blue
        GroupBox2.Location = New System.Drawing.Point(10, 61)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New System.Drawing.Size(470, 50)
        GroupBox2.TabIndex = 0
        GroupBox2.TabStop = False
        GroupBox2.Text = "Ordenação na Turma"
        '
        'btGravar
        '
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.Blue
        Me.btGravar.Location = New System.Drawing.Point(941, 6)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar Configurações")
        '
        'btExpCartoesJPM
        '
        Me.btExpCartoesJPM.BackColor = System.Drawing.Color.White
        Me.btExpCartoesJPM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btExpCartoesJPM.ForeColor = System.Drawing.Color.Blue
        Me.btExpCartoesJPM.Location = New System.Drawing.Point(23, 357)
        Me.btExpCartoesJPM.Name = "btExpCartoesJPM"
        Me.btExpCartoesJPM.Size = New System.Drawing.Size(445, 25)
        Me.btExpCartoesJPM.TabIndex = 0
        Me.btExpCartoesJPM.Text = "Exportação para cartões JPM"
        '
        'GroupBox1
        '
        GroupBox1.Controls.Add(FlowLayoutPanel1)
        GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox1.ForeColor = System.Drawing.Color.Blue
        GroupBox1.Location = New System.Drawing.Point(10, 303)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New System.Drawing.Size(470, 47)
        GroupBox1.TabIndex = 1
        GroupBox1.TabStop = False
        GroupBox1.Text = "Sumarios"
        '
        'ckbGrelha
        '
        Me.ckbGrelha.ForeColor = System.Drawing.Color.Blue
        Me.ckbGrelha.Location = New System.Drawing.Point(495, 4)
        Me.ckbGrelha.Name = "ckbGrelha"
        Me.ckbGrelha.Size = New System.Drawing.Size(136, 17)
        Me.ckbGrelha.TabIndex = 3
        Me.ckbGrelha.Text = Global.Microsoft.VisualBasic.ChrW(&H200B) & "Usa grelha horária"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Blue
        Me.Button1.Location = New System.Drawing.Point(23, 389)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(445, 25)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Transferência de sumários por disciplina para módulo"
        '
        'CcGrelhaHoraria1
        '
        Me.CcGrelhaHoraria1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.CcGrelhaHoraria1.Location = New System.Drawing.Point(490, 22)
        Me.CcGrelhaHoraria1.Name = "CcGrelhaHoraria1"
        Me.CcGrelhaHoraria1.Size = New System.Drawing.Size(325, 360)
        Me.CcGrelhaHoraria1.TabIndex = 2
        '
        'DadosConfiguracoes
        '
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ckbGrelha)
        Me.Controls.Add(Me.CcGrelhaHoraria1)
        Me.Controls.Add(Me.btExpCartoesJPM)
        Me.Controls.Add(GroupBox2)
        Me.Controls.Add(GroupBox1)
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(GroupBox4)
        Me.Controls.Add(GroupBox6)
        Me.Controls.Add(GroupBox5)
        Me.Size = New System.Drawing.Size(982, 421)
        GroupBox4.ResumeLayout(False)
        FlowLayoutPanel11.ResumeLayout(False)
        FlowLayoutPanel12.ResumeLayout(False)
        FlowLayoutPanel13.ResumeLayout(False)
        GroupBox5.ResumeLayout(False)
        FlowLayoutPanel6.ResumeLayout(False)
        GroupBox6.ResumeLayout(False)
        FlowLayoutPanel7.ResumeLayout(False)
        FlowLayoutPanel1.ResumeLayout(False)
        FlowLayoutPanel2.ResumeLayout(False)
        GroupBox2.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rbtNumeracaoSim As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtNumeracaoNao As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents ckbUsoGestRec As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbUsoGestRecP As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtPasswordSMTP As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtLoginSMTP As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtServidorSMTP As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents rbtSimSumario As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtNaoSumario As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtAlfabeticamente As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtProcOrdem As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents btExpCartoesJPM As Gizmox.WebGUI.Forms.Button
    Friend WithEvents CcGrelhaHoraria1 As EducacaoFormacaoAdultos.CCGrelhaHoraria
    Friend WithEvents ckbGrelha As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbSSL As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents txtPorta As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Button1 As Gizmox.WebGUI.Forms.Button
End Class
