<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuAlunos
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
        Me.MenuAlunosIdentificacao1 = New EducacaoFormacaoAdultos.MenuAlunosIdentificacao()
        Me.txtProcurar = New Gizmox.WebGUI.Forms.TextBox()
        Me.btNovo = New Gizmox.WebGUI.Forms.Button()
        Me.btnSincronisacao = New Gizmox.WebGUI.Forms.Button()
        Me.btSige = New Gizmox.WebGUI.Forms.Button()
        Me.ckbTodosOsAlunos = New Gizmox.WebGUI.Forms.CheckBox()
        Me.TabAlunos = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabIdentificacao = New Gizmox.WebGUI.Forms.TabPage()
        Me.tabHabilitacoes = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuAlunosHabilitacoes1 = New EducacaoFormacaoAdultos.MenuAlunosHabilitacoes()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Dim FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Panel1.SuspendLayout()
        FlowLayoutPanel1.SuspendLayout()
        CType(Me.TabAlunos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAlunos.SuspendLayout()
        Me.tabIdentificacao.SuspendLayout()
        Me.tabHabilitacoes.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.Blue
        Label1.Location = New System.Drawing.Point(3, 0)
        Label1.Margin = New Gizmox.WebGUI.Forms.Padding(1, 6, 0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(74, 23)
        Label1.TabIndex = 0
        Label1.Text = "Procurar"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Panel1.AutoScroll = True
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        Panel1.Controls.Add(Me.MenuAlunosIdentificacao1)
        Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel1.Location = New System.Drawing.Point(4, 4)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(992, 297)
        Panel1.TabIndex = 0
        '
        'MenuAlunosIdentificacao1
        '
        Me.MenuAlunosIdentificacao1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChangeDesigned
        Me.MenuAlunosIdentificacao1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuAlunosIdentificacao1.Location = New System.Drawing.Point(0, 0)
        Me.MenuAlunosIdentificacao1.Name = "MenuAlunosIdentificacao1"
        Me.MenuAlunosIdentificacao1.Size = New System.Drawing.Size(992, 320)
        Me.MenuAlunosIdentificacao1.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Fixed3D
        FlowLayoutPanel1.Controls.Add(Label1)
        FlowLayoutPanel1.Controls.Add(Me.txtProcurar)
        FlowLayoutPanel1.Controls.Add(Me.btNovo)
        FlowLayoutPanel1.Controls.Add(Me.btnSincronisacao)
        FlowLayoutPanel1.Controls.Add(Me.btSige)
        FlowLayoutPanel1.Controls.Add(Me.ckbTodosOsAlunos)
        FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        FlowLayoutPanel1.Size = New System.Drawing.Size(1000, 36)
        FlowLayoutPanel1.TabIndex = 0
        FlowLayoutPanel1.WrapContents = False
        '
        'txtProcurar
        '
        Me.txtProcurar.AllowDrag = False
        Me.txtProcurar.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtProcurar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProcurar.ForeColor = System.Drawing.Color.DimGray
        Me.txtProcurar.Location = New System.Drawing.Point(83, 3)
        Me.txtProcurar.Margin = New Gizmox.WebGUI.Forms.Padding(0, 7, 0, 0)
        Me.txtProcurar.Name = "txtProcurar"
        Me.txtProcurar.Size = New System.Drawing.Size(300, 20)
        Me.txtProcurar.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.txtProcurar, "Procurar por número ou nome")
        '
        'btNovo
        '
        Me.btNovo.BackColor = System.Drawing.Color.White
        Me.btNovo.CustomTemplate = "BtAdicionar_Style"
        Me.btNovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovo.ForeColor = System.Drawing.Color.Blue
        Me.btNovo.Location = New System.Drawing.Point(389, 3)
        Me.btNovo.Margin = New Gizmox.WebGUI.Forms.Padding(10, 6, 0, 0)
        Me.btNovo.Name = "btNovo"
        Me.btNovo.Size = New System.Drawing.Size(23, 23)
        Me.btNovo.TabIndex = 0
        Me.btNovo.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovo, "Inserir novo aluno")
        '
        'btnSincronisacao
        '
        Me.btnSincronisacao.BackColor = System.Drawing.Color.White
        Me.btnSincronisacao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSincronisacao.ForeColor = System.Drawing.Color.Blue
        Me.btnSincronisacao.Location = New System.Drawing.Point(418, 3)
        Me.btnSincronisacao.Margin = New Gizmox.WebGUI.Forms.Padding(10, 6, 0, 0)
        Me.btnSincronisacao.Name = "btnSincronisacao"
        Me.btnSincronisacao.Size = New System.Drawing.Size(23, 23)
        Me.btnSincronisacao.TabIndex = 0
        Me.btnSincronisacao.Text = "W"
        Me.ToolTip1.SetToolTip(Me.btnSincronisacao, "Atualizar Identificações dos Alunos com o winga")
        '
        'btSige
        '
        Me.btSige.BackColor = System.Drawing.Color.White
        Me.btSige.CustomTemplate = "BtActualizarSige_Style"
        Me.btSige.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSige.ForeColor = System.Drawing.Color.Blue
        Me.btSige.Location = New System.Drawing.Point(447, 3)
        Me.btSige.Margin = New Gizmox.WebGUI.Forms.Padding(10, 6, 0, 0)
        Me.btSige.Name = "btSige"
        Me.btSige.Size = New System.Drawing.Size(23, 23)
        Me.btSige.TabIndex = 0
        Me.btSige.Text = "S"
        Me.ToolTip1.SetToolTip(Me.btSige, "Atualizar Dados dos Alunos/Turmas no S.I.G.E.")
        '
        'ckbTodosOsAlunos
        '
        Me.ckbTodosOsAlunos.ForeColor = System.Drawing.Color.Blue
        Me.ckbTodosOsAlunos.Location = New System.Drawing.Point(549, 2)
        Me.ckbTodosOsAlunos.Margin = New Gizmox.WebGUI.Forms.Padding(75, 2, 0, 0)
        Me.ckbTodosOsAlunos.Name = "ckbTodosOsAlunos"
        Me.ckbTodosOsAlunos.Size = New System.Drawing.Size(209, 24)
        Me.ckbTodosOsAlunos.TabIndex = 0
        Me.ckbTodosOsAlunos.Text = "Procurar em todos os Alunos"
        '
        'TabAlunos
        '
        Me.TabAlunos.Controls.Add(Me.tabIdentificacao)
        Me.TabAlunos.Controls.Add(Me.tabHabilitacoes)
        Me.TabAlunos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabAlunos.Location = New System.Drawing.Point(0, 36)
        Me.TabAlunos.Name = "TabAlunos"
        Me.TabAlunos.SelectedIndex = 0
        Me.TabAlunos.Size = New System.Drawing.Size(1000, 346)
        Me.TabAlunos.TabIndex = 0
        '
        'tabIdentificacao
        '
        Me.tabIdentificacao.BackColor = System.Drawing.Color.White
        Me.tabIdentificacao.Controls.Add(Panel1)
        Me.tabIdentificacao.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabIdentificacao.Location = New System.Drawing.Point(0, 0)
        Me.tabIdentificacao.Name = "tabIdentificacao"
        Me.tabIdentificacao.Size = New System.Drawing.Size(992, 297)
        Me.tabIdentificacao.TabIndex = 0
        Me.tabIdentificacao.Text = "Identificação"
        '
        'tabHabilitacoes
        '
        Me.tabHabilitacoes.BackColor = System.Drawing.Color.White
        Me.tabHabilitacoes.Controls.Add(Me.MenuAlunosHabilitacoes1)
        Me.tabHabilitacoes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabHabilitacoes.Location = New System.Drawing.Point(0, 0)
        Me.tabHabilitacoes.Name = "tabHabilitacoes"
        Me.tabHabilitacoes.Size = New System.Drawing.Size(992, 320)
        Me.tabHabilitacoes.TabIndex = 1
        Me.tabHabilitacoes.Text = "Habilitações"
        '
        'MenuAlunosHabilitacoes1
        '
        Me.MenuAlunosHabilitacoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChangeDesigned
        Me.MenuAlunosHabilitacoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuAlunosHabilitacoes1.Location = New System.Drawing.Point(0, 0)
        Me.MenuAlunosHabilitacoes1.Name = "MenuAlunosHabilitacoes1"
        Me.MenuAlunosHabilitacoes1.Size = New System.Drawing.Size(992, 320)
        Me.MenuAlunosHabilitacoes1.TabIndex = 0
        '
        'MenuAlunos
        '
        Me.Controls.Add(Me.TabAlunos)
        Me.Controls.Add(FlowLayoutPanel1)
        Me.Size = New System.Drawing.Size(1000, 382)
        Panel1.ResumeLayout(False)
        FlowLayoutPanel1.ResumeLayout(False)
        CType(Me.TabAlunos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAlunos.ResumeLayout(False)
        Me.tabIdentificacao.ResumeLayout(False)
        Me.tabHabilitacoes.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabAlunos As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabIdentificacao As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents txtProcurar As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btNovo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ckbTodosOsAlunos As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents MenuAlunosIdentificacao1 As EducacaoFormacaoAdultos.MenuAlunosIdentificacao
    Friend WithEvents tabHabilitacoes As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuAlunosHabilitacoes1 As EducacaoFormacaoAdultos.MenuAlunosHabilitacoes
    Friend WithEvents btnSincronisacao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btSige As Gizmox.WebGUI.Forms.Button

End Class
