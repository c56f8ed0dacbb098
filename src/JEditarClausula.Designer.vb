<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEditarClausula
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
        Me.btGravar = New Gizmox.WebGUI.Forms.Button
        Me.txtClausula = New Gizmox.WebGUI.Forms.TextBox
        Me.txtTitulo = New Gizmox.WebGUI.Forms.TextBox
        Me.txtDescricao = New Gizmox.WebGUI.Forms.TextBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(20, 9)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(55, 23)
        Label1.TabIndex = 0
        Label1.Text = "Cláusula"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.Location = New System.Drawing.Point(34, 35)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(40, 23)
        Label2.TabIndex = 0
        Label2.Text = "Título"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.Location = New System.Drawing.Point(20, 67)
        Label3.Margin = New Gizmox.WebGUI.Forms.Padding(0, 3, 0, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(65, 18)
        Label3.TabIndex = 0
        Label3.Text = "Descrição:"
        '
        'btGravar
        '
        Me.btGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.Blue
        Me.btGravar.Location = New System.Drawing.Point(459, 150)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 7
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'txtClausula
        '
        Me.txtClausula.AllowDrag = False
        Me.txtClausula.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtClausula.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtClausula.ForeColor = System.Drawing.Color.DimGray
        Me.txtClausula.Location = New System.Drawing.Point(78, 12)
        Me.txtClausula.Name = "txtClausula"
        Me.txtClausula.Size = New System.Drawing.Size(175, 20)
        Me.txtClausula.TabIndex = 0
        '
        'txtTitulo
        '
        Me.txtTitulo.AllowDrag = False
        Me.txtTitulo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtTitulo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtTitulo.ForeColor = System.Drawing.Color.DimGray
        Me.txtTitulo.Location = New System.Drawing.Point(78, 38)
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New System.Drawing.Size(404, 20)
        Me.txtTitulo.TabIndex = 0
        '
        'txtDescricao
        '
        Me.txtDescricao.AllowDrag = False
        Me.txtDescricao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtDescricao.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricao.Location = New System.Drawing.Point(20, 88)
        Me.txtDescricao.Multiline = True
        Me.txtDescricao.Name = "txtDescricao"
        Me.txtDescricao.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtDescricao.Size = New System.Drawing.Size(462, 54)
        Me.txtDescricao.TabIndex = 0
        '
        'JEditarClausula
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(Label1)
        Me.Controls.Add(Me.txtClausula)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.txtTitulo)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.txtDescricao)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(504, 185)
        Me.Text = "REGISTO DA CLÁUSULA"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtClausula As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtTitulo As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents txtDescricao As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
End Class
