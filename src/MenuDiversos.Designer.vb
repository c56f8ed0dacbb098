<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuDiversos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuDiversos))
        Dim TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim TableLayoutPanel2 As Gizmox.WebGUI.Forms.TableLayoutPanel
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.DadosEscola2 = New EducacaoFormacaoAdultos.DadosEscola()
        Me.BarraImpressoes1 = New EducacaoFormacaoAdultos.BarraImpressoes()
        Me.DadosConfiguracoes1 = New EducacaoFormacaoAdultos.DadosConfiguracoes()
        Me.BarraImpressoes2 = New EducacaoFormacaoAdultos.BarraImpressoes()
        Me.TabDiversos = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabEscola = New Gizmox.WebGUI.Forms.TabPage()
        Me.tabUtilizadores = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuDiversosUtilizadores1 = New EducacaoFormacaoAdultos.MenuDiversosUtilizadores()
        Me.tabConfiguracoes = New Gizmox.WebGUI.Forms.TabPage()
        Me.TabDestaques = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuDestaques1 = New InovarDestaques.MenuDestaques()
        TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        TableLayoutPanel2 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Panel2.SuspendLayout()
        CType(Me.TabDiversos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabDiversos.SuspendLayout()
        Me.tabEscola.SuspendLayout()
        Me.tabUtilizadores.SuspendLayout()
        Me.tabConfiguracoes.SuspendLayout()
        Me.TabDestaques.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        TableLayoutPanel1.ColumnCount = 3
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 976.0!))
        TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 1)
        TableLayoutPanel1.Controls.Add(Me.BarraImpressoes1, 0, 3)
        TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 4
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 6.0!))
        TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        TableLayoutPanel1.Size = New System.Drawing.Size(992, 356)
        TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle3D
        Me.Panel1.Controls.Add(Me.DadosEscola2)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(970, 314)
        Me.Panel1.TabIndex = 0
        '
        'DadosEscola2
        '
        Me.DadosEscola2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.DadosEscola2.Location = New System.Drawing.Point(3, 3)
        Me.DadosEscola2.Name = "DadosEscola2"
        Me.DadosEscola2.Size = New System.Drawing.Size(967, 511)
        Me.DadosEscola2.TabIndex = 0
        '
        'BarraImpressoes1
        '
        Me.BarraImpressoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        TableLayoutPanel1.SetColumnSpan(Me.BarraImpressoes1, 3)
        Me.BarraImpressoes1.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.BarraImpressoes1.Location = New System.Drawing.Point(0, 331)
        Me.BarraImpressoes1.Name = "BarraImpressoes1"
        Me.BarraImpressoes1.Size = New System.Drawing.Size(992, 25)
        Me.BarraImpressoes1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        TableLayoutPanel2.ColumnCount = 3
        TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        TableLayoutPanel2.Controls.Add(Panel2, 1, 1)
        TableLayoutPanel2.Controls.Add(Me.BarraImpressoes2, 0, 3)
        TableLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        TableLayoutPanel2.Name = "TableLayoutPanel2"
        TableLayoutPanel2.RowCount = 4
        TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 6.0!))
        TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        TableLayoutPanel2.Size = New System.Drawing.Size(992, 371)
        TableLayoutPanel2.TabIndex = 0
        '
        'Panel2
        '
        Panel2.AutoScroll = True
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle3D
        Panel2.Controls.Add(Me.DadosConfiguracoes1)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Panel2.Location = New System.Drawing.Point(8, 8)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(982, 320)
        Panel2.TabIndex = 0
        '
        'DadosConfiguracoes1
        '
        Me.DadosConfiguracoes1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.DadosConfiguracoes1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DadosConfiguracoes1.Location = New System.Drawing.Point(0, 0)
        Me.DadosConfiguracoes1.Name = "DadosConfiguracoes1"
        Me.DadosConfiguracoes1.Size = New System.Drawing.Size(982, 320)
        Me.DadosConfiguracoes1.TabIndex = 0
        '
        'BarraImpressoes2
        '
        Me.BarraImpressoes2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        TableLayoutPanel2.SetColumnSpan(Me.BarraImpressoes2, 4)
        Me.BarraImpressoes2.CustomTemplate = "BarraImpressao"
        Me.BarraImpressoes2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.BarraImpressoes2.Location = New System.Drawing.Point(0, 331)
        Me.BarraImpressoes2.Name = "BarraImpressoes2"
        Me.BarraImpressoes2.Size = New System.Drawing.Size(992, 25)
        Me.BarraImpressoes2.TabIndex = 0
        '
        'TabDiversos
        '
        Me.TabDiversos.Controls.Add(Me.tabEscola)
        Me.TabDiversos.Controls.Add(Me.tabUtilizadores)
        Me.TabDiversos.Controls.Add(Me.tabConfiguracoes)
        Me.TabDiversos.Controls.Add(Me.TabDestaques)
        Me.TabDiversos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabDiversos.Location = New System.Drawing.Point(0, 0)
        Me.TabDiversos.Name = "TabDiversos"
        Me.TabDiversos.SelectedIndex = 0
        Me.TabDiversos.Size = New System.Drawing.Size(1000, 382)
        Me.TabDiversos.TabIndex = 0
        '
        'tabEscola
        '
        Me.tabEscola.BackColor = System.Drawing.Color.White
        Me.tabEscola.Controls.Add(TableLayoutPanel1)
        Me.tabEscola.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabEscola.Location = New System.Drawing.Point(4, 22)
        Me.tabEscola.Name = "tabEscola"
        Me.tabEscola.Size = New System.Drawing.Size(192, 74)
        Me.tabEscola.TabIndex = 0
        Me.tabEscola.Text = "Escola"
        '
        'tabUtilizadores
        '
        Me.tabUtilizadores.BackColor = System.Drawing.Color.White
        Me.tabUtilizadores.Controls.Add(Me.MenuDiversosUtilizadores1)
        Me.tabUtilizadores.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabUtilizadores.Location = New System.Drawing.Point(0, 0)
        Me.tabUtilizadores.Name = "tabUtilizadores"
        Me.tabUtilizadores.Size = New System.Drawing.Size(100, 100)
        Me.tabUtilizadores.TabIndex = 2
        Me.tabUtilizadores.Text = "Utilizadores"
        '
        'MenuDiversosUtilizadores1
        '
        Me.MenuDiversosUtilizadores1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuDiversosUtilizadores1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuDiversosUtilizadores1.Location = New System.Drawing.Point(0, 0)
        Me.MenuDiversosUtilizadores1.Name = "MenuDiversosUtilizadores1"
        Me.MenuDiversosUtilizadores1.Size = New System.Drawing.Size(992, 371)
        Me.MenuDiversosUtilizadores1.TabIndex = 0
        '
        'tabConfiguracoes
        '
        Me.tabConfiguracoes.BackColor = System.Drawing.Color.White
        Me.tabConfiguracoes.Controls.Add(TableLayoutPanel2)
        Me.tabConfiguracoes.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabConfiguracoes.Location = New System.Drawing.Point(0, 0)
        Me.tabConfiguracoes.Name = "tabConfiguracoes"
        Me.tabConfiguracoes.Size = New System.Drawing.Size(992, 356)
        Me.tabConfiguracoes.TabIndex = 3
        Me.tabConfiguracoes.Text = "Configurações"
        '
        'TabDestaques
        '
        Me.TabDestaques.Controls.Add(Me.MenuDestaques1)
        Me.TabDestaques.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabDestaques.Location = New System.Drawing.Point(0, 0)
        Me.TabDestaques.Name = "TabDestaques"
        Me.TabDestaques.Size = New System.Drawing.Size(992, 356)
        Me.TabDestaques.TabIndex = 4
        Me.TabDestaques.Text = "Destaques"
        '
        'MenuDestaques1
        '
        Me.MenuDestaques1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuDestaques1.BackColor = System.Drawing.Color.White
        Me.MenuDestaques1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuDestaques1.Location = New System.Drawing.Point(0, 0)
        Me.MenuDestaques1.Mensagem1 = Nothing
        Me.MenuDestaques1.Mensagem21 = Nothing
        Me.MenuDestaques1.Name = "MenuDestaques1"
        Me.MenuDestaques1.PodeEditar1 = False
        Me.MenuDestaques1.PodeEditar2 = False
        Me.MenuDestaques1.Size = New System.Drawing.Size(992, 356)
        Me.MenuDestaques1.TabIndex = 0
        '
        'MenuDiversos
        '
        Me.Controls.Add(Me.TabDiversos)
        Me.Size = New System.Drawing.Size(1000, 382)
        Me.Panel1.ResumeLayout(False)
        Panel2.ResumeLayout(False)
        CType(Me.TabDiversos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabDiversos.ResumeLayout(False)
        Me.tabEscola.ResumeLayout(False)
        Me.tabUtilizadores.ResumeLayout(False)
        Me.tabConfiguracoes.ResumeLayout(False)
        Me.TabDestaques.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabDiversos As Global.Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabEscola As Global.Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabUtilizadores As Global.Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents tabConfiguracoes As Global.Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents DadosConfiguracoes1 As EducacaoFormacaoAdultos.DadosConfiguracoes
    Friend WithEvents MenuDiversosUtilizadores1 As EducacaoFormacaoAdultos.MenuDiversosUtilizadores
    Friend WithEvents Panel1 As Global.Gizmox.WebGUI.Forms.Panel
    Friend WithEvents DadosEscola2 As EducacaoFormacaoAdultos.DadosEscola
    Friend WithEvents BarraImpressoes1 As EducacaoFormacaoAdultos.BarraImpressoes
    Friend WithEvents BarraImpressoes2 As EducacaoFormacaoAdultos.BarraImpressoes
    Friend WithEvents TabDestaques As Global.Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuDestaques1 As InovarDestaques.MenuDestaques

End Class
