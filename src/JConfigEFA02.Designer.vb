<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JConfigEFA02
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
        Me.btTodos = New Gizmox.WebGUI.Forms.Button()
        Me.btApenasOsSeus = New Gizmox.WebGUI.Forms.Button()
        Me.SuspendLayout()
        '
        'btTodos
        '
        Me.btTodos.BackColor = System.Drawing.Color.White
        Me.btTodos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btTodos.ForeColor = System.Drawing.Color.Blue
        Me.btTodos.Location = New System.Drawing.Point(9, 9)
        Me.btTodos.Name = "btTodos"
        Me.btTodos.Size = New System.Drawing.Size(78, 26)
        Me.btTodos.TabIndex = 0
        Me.btTodos.Text = "Todos"
        '
        'btApenasOsSeus
        '
        Me.btApenasOsSeus.BackColor = System.Drawing.Color.White
        Me.btApenasOsSeus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApenasOsSeus.ForeColor = System.Drawing.Color.Blue
        Me.btApenasOsSeus.Location = New System.Drawing.Point(97, 9)
        Me.btApenasOsSeus.Name = "btApenasOsSeus"
        Me.btApenasOsSeus.Size = New System.Drawing.Size(149, 26)
        Me.btApenasOsSeus.TabIndex = 0
        Me.btApenasOsSeus.Text = "Apenas os seus"
        '
        'JConfigEFA02
        '
        Me.BackColor = System.Drawing.Color.Silver
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Controls.Add(Me.btApenasOsSeus)
        Me.Controls.Add(Me.btTodos)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(256, 45)
        Me.Text = "QUE SUMÁRIOS DESTE MÓDULO QUER IMPRIMIR?"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btTodos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btApenasOsSeus As Gizmox.WebGUI.Forms.Button
End Class
