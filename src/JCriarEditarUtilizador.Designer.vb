<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JCriarEditarUtilizador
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
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim lbNome As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Me.lblAviso = New Gizmox.WebGUI.Forms.Label()
        Me.txtPassword = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNomeUtilizador = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtLogin = New Gizmox.WebGUI.Forms.TextBox()
        Me.LsBPerfis = New Gizmox.WebGUI.Forms.CheckedListBox()
        Me.txtPassword1 = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblReptPass = New Gizmox.WebGUI.Forms.Label()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        lbNome = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.Location = New System.Drawing.Point(22, 92)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(51, 17)
        Label3.TabIndex = 0
        Label3.Text = "Perfis"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.Location = New System.Drawing.Point(7, 61)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(66, 23)
        Label2.TabIndex = 0
        Label2.Text = "Password"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbNome
        '
        lbNome.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbNome.Location = New System.Drawing.Point(29, 12)
        lbNome.Name = "lbNome"
        lbNome.Size = New System.Drawing.Size(44, 17)
        lbNome.TabIndex = 0
        lbNome.Text = "Nome"
        lbNome.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(26, 38)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(47, 17)
        Label1.TabIndex = 0
        Label1.Text = "Login"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAviso
        '
        Me.lblAviso.ForeColor = System.Drawing.Color.Red
        Me.lblAviso.Location = New System.Drawing.Point(269, 157)
        Me.lblAviso.Name = "lblAviso"
        Me.lblAviso.Size = New System.Drawing.Size(166, 35)
        Me.lblAviso.TabIndex = 1
        Me.lblAviso.Text = "Docentes são criados no Menu Docente"
        Me.lblAviso.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblAviso.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.AllowDrag = False
        Me.txtPassword.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtPassword.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtPassword.ForeColor = System.Drawing.Color.DimGray
        Me.txtPassword.Location = New System.Drawing.Point(84, 64)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(179, 20)
        Me.txtPassword.TabIndex = 3
        '
        'txtNomeUtilizador
        '
        Me.txtNomeUtilizador.AllowDrag = False
        Me.txtNomeUtilizador.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtNomeUtilizador.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtNomeUtilizador.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeUtilizador.Location = New System.Drawing.Point(84, 12)
        Me.txtNomeUtilizador.Name = "txtNomeUtilizador"
        Me.txtNomeUtilizador.Size = New System.Drawing.Size(352, 20)
        Me.txtNomeUtilizador.TabIndex = 1
        '
        'txtLogin
        '
        Me.txtLogin.AllowDrag = False
        Me.txtLogin.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtLogin.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtLogin.ForeColor = System.Drawing.Color.DimGray
        Me.txtLogin.Location = New System.Drawing.Point(84, 38)
        Me.txtLogin.Name = "txtLogin"
        Me.txtLogin.Size = New System.Drawing.Size(179, 20)
        Me.txtLogin.TabIndex = 2
        '
        'LsBPerfis
        '
        Me.LsBPerfis.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.LsBPerfis.ForeColor = System.Drawing.Color.DimGray
        Me.LsBPerfis.Location = New System.Drawing.Point(84, 92)
        Me.LsBPerfis.Name = "LsBPerfis"
        Me.LsBPerfis.SelectionMode = Gizmox.WebGUI.Forms.SelectionMode.MultiExtended
        Me.LsBPerfis.Size = New System.Drawing.Size(178, 116)
        Me.LsBPerfis.TabIndex = 4
        '
        'txtPassword1
        '
        Me.txtPassword1.AllowDrag = False
        Me.txtPassword1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtPassword1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtPassword1.ForeColor = System.Drawing.Color.DimGray
        Me.txtPassword1.Location = New System.Drawing.Point(272, 64)
        Me.txtPassword1.Margin = New Gizmox.WebGUI.Forms.Padding(10, 0, 0, 0)
        Me.txtPassword1.Name = "txtPassword1"
        Me.txtPassword1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword1.Size = New System.Drawing.Size(164, 20)
        Me.txtPassword1.TabIndex = 3
        '
        'lblReptPass
        '
        Me.lblReptPass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReptPass.Location = New System.Drawing.Point(269, 35)
        Me.lblReptPass.Name = "lblReptPass"
        Me.lblReptPass.Size = New System.Drawing.Size(167, 23)
        Me.lblReptPass.TabIndex = 0
        Me.lblReptPass.Text = "Repetir Password"
        Me.lblReptPass.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btGravar
        '
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.Blue
        Me.btGravar.Location = New System.Drawing.Point(412, 197)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 5
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'JCriarEditarUtilizador
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(Me.lblAviso)
        Me.Controls.Add(Me.LsBPerfis)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblReptPass)
        Me.Controls.Add(Me.txtPassword1)
        Me.Controls.Add(Me.txtLogin)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label2)
        Me.Controls.Add(lbNome)
        Me.Controls.Add(Me.txtNomeUtilizador)
        Me.Controls.Add(Label1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.[Fixed]
        Me.Size = New System.Drawing.Size(446, 232)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterScreen
        Me.Text = "EDITAR UTILIZADOR"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtPassword As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNomeUtilizador As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtLogin As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LsBPerfis As Gizmox.WebGUI.Forms.CheckedListBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents lblAviso As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtPassword1 As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblReptPass As Gizmox.WebGUI.Forms.Label
End Class
