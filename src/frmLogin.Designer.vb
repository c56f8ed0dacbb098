<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits Gizmox.WebGUI.Forms.Authentication.LogonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents cmdOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtLogin As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtSenha As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents pnl_dadosInovar As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents lblmenorFundo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnErros As EB068
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents LblMaiorBottom As Gizmox.WebGUI.Forms.Label
    Friend WithEvents pb_imagemLogin As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents pb_tituloAPP As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents lblRevision As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblEscola As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lbl_bottomFundoLogin As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PnlLoginDestaques As InovarDestaques.VisualizarDestaqueLogin
    Friend WithEvents PnlLoginDefault As InovarDestaques.VisualizarLoginDefault
    Friend WithEvents PbLogoEscola As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents lnkLoginAgire As Gizmox.WebGUI.Forms.LinkLabel
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel()
        Me.PbLogoEscola = New Gizmox.WebGUI.Forms.PictureBox()
        Me.lblEscola = New Gizmox.WebGUI.Forms.Label()
        Me.lblRevision = New Gizmox.WebGUI.Forms.Label()
        Me.pb_tituloAPP = New Gizmox.WebGUI.Forms.PictureBox()
        Me.pb_imagemLogin = New Gizmox.WebGUI.Forms.PictureBox()
        Me.txtLogin = New Gizmox.WebGUI.Forms.TextBox()
        Me.cmdOK = New Gizmox.WebGUI.Forms.Button()
        Me.txtSenha = New Gizmox.WebGUI.Forms.TextBox()
        Me.pnl_dadosInovar = New Gizmox.WebGUI.Forms.Panel()
        Me.PnlLoginDestaques = New InovarDestaques.VisualizarDestaqueLogin()
        Me.PnlLoginDefault = New InovarDestaques.VisualizarLoginDefault()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.lblmenorFundo = New Gizmox.WebGUI.Forms.Label()
        Me.lnkLoginAgire = New Gizmox.WebGUI.Forms.LinkLabel()
        Me.LblMaiorBottom = New Gizmox.WebGUI.Forms.Label()
        Me.lbl_bottomFundoLogin = New Gizmox.WebGUI.Forms.Label()
        Me.btnErros = New EB068()
        Me.Panel2.SuspendLayout()
        CType(Me.PbLogoEscola, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_tituloAPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb_imagemLogin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl_dadosInovar.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.PbLogoEscola)
        Me.Panel2.Controls.Add(Me.lblEscola)
        Me.Panel2.Controls.Add(Me.lnkLoginAgire)
        Me.Panel2.Controls.Add(Me.lblRevision)
        Me.Panel2.Controls.Add(Me.pb_tituloAPP)
        Me.Panel2.Controls.Add(Me.btnErros)
        Me.Panel2.Controls.Add(Me.pb_imagemLogin)
        Me.Panel2.Controls.Add(Me.txtLogin)
        Me.Panel2.Controls.Add(Me.cmdOK)
        Me.Panel2.Controls.Add(Me.txtSenha)
        Me.Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 70)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(700, 279)
        Me.Panel2.TabIndex = 0
        '
        'PbLogoEscola
        '
        Me.PbLogoEscola.BackColor = System.Drawing.Color.Transparent
        Me.PbLogoEscola.Location = New System.Drawing.Point(465, 0)
        Me.PbLogoEscola.Name = "PbLogoEscola"
        Me.PbLogoEscola.Size = New System.Drawing.Size(220, 100)
        Me.PbLogoEscola.TabIndex = 7
        Me.PbLogoEscola.TabStop = False
        '
        'lblEscola
        '
        Me.lblEscola.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEscola.Location = New System.Drawing.Point(20, 69)
        Me.lblEscola.Name = "lblEscola"
        Me.lblEscola.Size = New System.Drawing.Size(417, 38)
        Me.lblEscola.TabIndex = 6
        Me.lblEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRevision
        '
        Me.lblRevision.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRevision.ForeColor = System.Drawing.Color.DarkGray
        Me.lblRevision.Location = New System.Drawing.Point(20, 49)
        Me.lblRevision.Name = "lblRevision"
        Me.lblRevision.Size = New System.Drawing.Size(385, 14)
        Me.lblRevision.TabIndex = 5
        '
        'pb_tituloAPP
        '
        Me.pb_tituloAPP.BackColor = System.Drawing.Color.White
        Me.pb_tituloAPP.Location = New System.Drawing.Point(22, 0)
        Me.pb_tituloAPP.Name = "pb_tituloAPP"
        Me.pb_tituloAPP.Size = New System.Drawing.Size(185, 49)
        Me.pb_tituloAPP.SizeMode = Gizmox.WebGUI.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_tituloAPP.TabIndex = 4
        Me.pb_tituloAPP.TabStop = False
        '
        'lnkLoginAgire
        '
        Me.lnkLoginAgire.AutoSize = True
        Me.lnkLoginAgire.ClientMode = False
        Me.lnkLoginAgire.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkLoginAgire.LinkColor = System.Drawing.Color.Blue
        Me.lnkLoginAgire.Location = New System.Drawing.Point(137, 237)
        Me.lnkLoginAgire.Name = "lnkLoginAgire"
        Me.lnkLoginAgire.Size = New System.Drawing.Size(56, 13)
        Me.lnkLoginAgire.TabIndex = 9
        Me.lnkLoginAgire.TabStop = True
        Me.lnkLoginAgire.Text = "Login AGIRE"
        Me.lnkLoginAgire.Visible = False
        '
        'pb_imagemLogin
        '
        Me.pb_imagemLogin.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.pb_imagemLogin.BackColor = System.Drawing.Color.White
        Me.pb_imagemLogin.Location = New System.Drawing.Point(483, 119)
        Me.pb_imagemLogin.Name = "pb_imagemLogin"
        Me.pb_imagemLogin.Size = New System.Drawing.Size(202, 162)
        Me.pb_imagemLogin.SizeMode = Gizmox.WebGUI.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_imagemLogin.TabIndex = 3
        Me.pb_imagemLogin.TabStop = False
        '
        'txtLogin
        '
        Me.txtLogin.AllowDrag = False
        Me.txtLogin.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtLogin.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Silver)
        Me.txtLogin.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogin.ForeColor = System.Drawing.Color.DimGray
        Me.txtLogin.Location = New System.Drawing.Point(22, 112)
        Me.txtLogin.MaxLength = 50
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(383, 43)
        Me.txtLogin.TabIndex = 0
        Me.txtLogin.Text = ""
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmdOK.BackColor = System.Drawing.Color.White
        Me.cmdOK.CustomStyle = "F"
        Me.cmdOK.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(22, 225)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(105, 50)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = " "
        '
        'txtSenha
        '
        Me.txtSenha.AllowDrag = False
        Me.txtSenha.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.txtSenha.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Silver)
        Me.txtSenha.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSenha.ForeColor = System.Drawing.Color.DimGray
        Me.txtSenha.Location = New System.Drawing.Point(22, 169)
        Me.txtSenha.MaxLength = 50
        Me.txtSenha.Name = "txtSenha"
        Me.txtSenha.Size = New System.Drawing.Size(383, 43)
        Me.txtSenha.TabIndex = 1
        Me.txtSenha.Text = ""
        Me.txtSenha.UseSystemPasswordChar = True
        '
        'pnl_dadosInovar
        '
        Me.pnl_dadosInovar.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.pnl_dadosInovar.Controls.Add(Me.PnlLoginDestaques)
        Me.pnl_dadosInovar.Controls.Add(Me.PnlLoginDefault)
        Me.pnl_dadosInovar.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.pnl_dadosInovar.Location = New System.Drawing.Point(0, 349)
        Me.pnl_dadosInovar.Name = "pnl_dadosInovar"
        Me.pnl_dadosInovar.Size = New System.Drawing.Size(700, 192)
        Me.pnl_dadosInovar.TabIndex = 3
        '
        'PnlLoginDestaques
        '
        Me.PnlLoginDestaques.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PnlLoginDestaques.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.PnlLoginDestaques.Location = New System.Drawing.Point(0, 0)
        Me.PnlLoginDestaques.Name = "PnlLoginDestaques"
        Me.PnlLoginDestaques.Size = New System.Drawing.Size(700, 192)
        Me.PnlLoginDestaques.TabIndex = 1
        '
        'PnlLoginDefault
        '
        Me.PnlLoginDefault.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.PnlLoginDefault.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.PnlLoginDefault.Location = New System.Drawing.Point(0, 0)
        Me.PnlLoginDefault.Name = "PnlLoginDefault"
        Me.PnlLoginDefault.Size = New System.Drawing.Size(700, 192)
        Me.PnlLoginDefault.TabIndex = 0
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 700.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pnl_dadosInovar, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblmenorFundo, 0, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(2, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 20.05731!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 79.9427!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 192.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(685, 550)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'lblmenorFundo
        '
        Me.lblmenorFundo.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.lblmenorFundo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmenorFundo.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblmenorFundo.Location = New System.Drawing.Point(0, 541)
        Me.lblmenorFundo.Name = "lblmenorFundo"
        Me.lblmenorFundo.Padding = New Gizmox.WebGUI.Forms.Padding(22, 0, 0, 0)
        Me.lblmenorFundo.Size = New System.Drawing.Size(700, 9)
        Me.lblmenorFundo.TabIndex = 0
        Me.lblmenorFundo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblMaiorBottom
        '
        Me.LblMaiorBottom.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.LblMaiorBottom.Location = New System.Drawing.Point(0, 384)
        Me.LblMaiorBottom.Name = "LblMaiorBottom"
        Me.LblMaiorBottom.Size = New System.Drawing.Size(688, 162)
        Me.LblMaiorBottom.TabIndex = 5
        Me.LblMaiorBottom.Text = " "
        '
        'lbl_bottomFundoLogin
        '
        Me.lbl_bottomFundoLogin.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.lbl_bottomFundoLogin.Location = New System.Drawing.Point(0, 520)
        Me.lbl_bottomFundoLogin.Name = "lbl_bottomFundoLogin"
        Me.lbl_bottomFundoLogin.Size = New System.Drawing.Size(688, 38)
        Me.lbl_bottomFundoLogin.TabIndex = 6
        '
        'btnErros
        '
        Me.btnErros.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.btnErros.Location = New System.Drawing.Point(262, 9)
        Me.btnErros.Name = "btnErros"
        Me.btnErros.Size = New System.Drawing.Size(40, 25)
        Me.btnErros.TabIndex = 0
        Me.btnErros.Visible = False
        '
        'frmLogin
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.LblMaiorBottom)
        Me.Controls.Add(Me.lbl_bottomFundoLogin)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.FormStyle = Gizmox.WebGUI.Forms.FormStyle.MDIChild
        Me.Size = New System.Drawing.Size(688, 550)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterParent
        Me.Text = "Educação Formação Adultos - Login"
        Me.Panel2.ResumeLayout(False)
        CType(Me.PbLogoEscola, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_tituloAPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb_imagemLogin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl_dadosInovar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
