<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JAddModulo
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
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.txtCodUFCD = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblNomeModulo = New Gizmox.WebGUI.Forms.Label()
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.btPesquisa = New Gizmox.WebGUI.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código UFCD"
        '
        'txtCodUFCD
        '
        Me.txtCodUFCD.AllowDrag = False
        Me.txtCodUFCD.Location = New System.Drawing.Point(12, 30)
        Me.txtCodUFCD.Name = "txtCodUFCD"
        Me.txtCodUFCD.Size = New System.Drawing.Size(125, 20)
        Me.txtCodUFCD.TabIndex = 1
        '
        'lblNomeModulo
        '
        Me.lblNomeModulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeModulo.Location = New System.Drawing.Point(9, 62)
        Me.lblNomeModulo.Name = "lblNomeModulo"
        Me.lblNomeModulo.Size = New System.Drawing.Size(334, 37)
        Me.lblNomeModulo.TabIndex = 2
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.Blue
        Me.btnGuardar.Location = New System.Drawing.Point(320, 112)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 25)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        '
        'btPesquisa
        '
        Me.btPesquisa.BackColor = System.Drawing.Color.White
        Me.btPesquisa.CustomTemplate = "PreVisualizar"
        Me.btPesquisa.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btPesquisa.ForeColor = System.Drawing.Color.Blue
        Me.btPesquisa.Location = New System.Drawing.Point(140, 27)
        Me.btPesquisa.Name = "btPesquisa"
        Me.btPesquisa.Size = New System.Drawing.Size(23, 25)
        Me.btPesquisa.TabIndex = 0
        Me.btPesquisa.Text = "G"
        '
        'JAddModulo
        '
        Me.Controls.Add(Me.btPesquisa)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.lblNomeModulo)
        Me.Controls.Add(Me.txtCodUFCD)
        Me.Controls.Add(Me.Label1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(352, 146)
        Me.Text = "Adicionar módulo"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtCodUFCD As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lblNomeModulo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btPesquisa As Gizmox.WebGUI.Forms.Button
End Class
