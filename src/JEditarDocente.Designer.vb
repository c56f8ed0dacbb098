<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEditarDocente
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Me.btGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.lblNome = New Gizmox.WebGUI.Forms.Label()
        Me.txtNomeReduzido = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtNIF = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtBI = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtEmail = New Gizmox.WebGUI.Forms.TextBox()
        Me.txtTelefone = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Label2 = New Gizmox.WebGUI.Forms.Label()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.Location = New System.Drawing.Point(12, 38)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(96, 23)
        Label2.TabIndex = 4
        Label2.Text = "Nome Reduzido"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.Location = New System.Drawing.Point(12, 64)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(96, 23)
        Label3.TabIndex = 5
        Label3.Text = "NIF"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.Location = New System.Drawing.Point(12, 90)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(96, 23)
        Label5.TabIndex = 6
        Label5.Text = "BI"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.Location = New System.Drawing.Point(12, 142)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(96, 23)
        Label6.TabIndex = 7
        Label6.Text = "Email"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(12, 116)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(96, 23)
        Label1.TabIndex = 7
        Label1.Text = "Telefone"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btGuardar
        '
        Me.btGuardar.BackColor = System.Drawing.Color.White
        Me.btGuardar.CustomTemplate = "BtGravar_Style"
        Me.btGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGuardar.ForeColor = System.Drawing.Color.Blue
        Me.btGuardar.Location = New System.Drawing.Point(299, 173)
        Me.btGuardar.Name = "btGuardar"
        Me.btGuardar.Size = New System.Drawing.Size(25, 23)
        Me.btGuardar.TabIndex = 6
        Me.btGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGuardar, "Gravar")
        '
        'lblNome
        '
        Me.lblNome.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNome.Location = New System.Drawing.Point(12, 9)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(312, 23)
        Me.lblNome.TabIndex = 3
        Me.lblNome.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNomeReduzido
        '
        Me.txtNomeReduzido.AllowDrag = False
        Me.txtNomeReduzido.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtNomeReduzido.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNomeReduzido.ForeColor = System.Drawing.Color.DimGray
        Me.txtNomeReduzido.Location = New System.Drawing.Point(114, 41)
        Me.txtNomeReduzido.Name = "txtNomeReduzido"
        Me.txtNomeReduzido.Size = New System.Drawing.Size(210, 20)
        Me.txtNomeReduzido.TabIndex = 8
        '
        'txtNIF
        '
        Me.txtNIF.AllowDrag = False
        Me.txtNIF.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtNIF.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNIF.ForeColor = System.Drawing.Color.DimGray
        Me.txtNIF.Location = New System.Drawing.Point(114, 67)
        Me.txtNIF.Name = "txtNIF"
        Me.txtNIF.Size = New System.Drawing.Size(113, 20)
        Me.txtNIF.TabIndex = 9
        '
        'txtBI
        '
        Me.txtBI.AllowDrag = False
        Me.txtBI.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtBI.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtBI.ForeColor = System.Drawing.Color.DimGray
        Me.txtBI.Location = New System.Drawing.Point(114, 93)
        Me.txtBI.Name = "txtBI"
        Me.txtBI.Size = New System.Drawing.Size(113, 20)
        Me.txtBI.TabIndex = 10
        '
        'txtEmail
        '
        Me.txtEmail.AllowDrag = False
        Me.txtEmail.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtEmail.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtEmail.ForeColor = System.Drawing.Color.DimGray
        Me.txtEmail.Location = New System.Drawing.Point(114, 145)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(210, 20)
        Me.txtEmail.TabIndex = 11
        '
        'txtTelefone
        '
        Me.txtTelefone.AllowDrag = False
        Me.txtTelefone.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtTelefone.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtTelefone.ForeColor = System.Drawing.Color.DimGray
        Me.txtTelefone.Location = New System.Drawing.Point(114, 119)
        Me.txtTelefone.Name = "txtTelefone"
        Me.txtTelefone.Size = New System.Drawing.Size(113, 20)
        Me.txtTelefone.TabIndex = 12
        '
        'JEditarDocente
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btGuardar)
        Me.Controls.Add(Me.txtTelefone)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtBI)
        Me.Controls.Add(Me.txtNIF)
        Me.Controls.Add(Me.txtNomeReduzido)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Label6)
        Me.Controls.Add(Label5)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.lblNome)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(336, 206)
        Me.Text = "EDITAR DOCENTE"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblNome As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNomeReduzido As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtNIF As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtBI As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtEmail As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTelefone As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
