<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuContratos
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
        Me.ConteudoClausula3 = New EducacaoFormacaoAdultos.ConteudoClausula()
        Me.SeleccaoClausula1 = New EducacaoFormacaoAdultos.SeleccaoClausula()
        Me.SuspendLayout()
        '
        'ConteudoClausula3
        '
        Me.ConteudoClausula3.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.ConteudoClausula3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ConteudoClausula3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.ConteudoClausula3.Location = New System.Drawing.Point(315, 0)
        Me.ConteudoClausula3.Name = "ConteudoClausula3"
        Me.ConteudoClausula3.Size = New System.Drawing.Size(652, 309)
        Me.ConteudoClausula3.TabIndex = 0
        '
        'SeleccaoClausula1
        '
        Me.SeleccaoClausula1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.SeleccaoClausula1.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.SeleccaoClausula1.Location = New System.Drawing.Point(0, 0)
        Me.SeleccaoClausula1.Name = "SeleccaoClausula1"
        Me.SeleccaoClausula1.Size = New System.Drawing.Size(315, 309)
        Me.SeleccaoClausula1.TabIndex = 0
        '
        'MenuContratos
        '
        Me.Controls.Add(Me.ConteudoClausula3)
        Me.Controls.Add(Me.SeleccaoClausula1)
        Me.Size = New System.Drawing.Size(967, 309)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ConteudoClausula3 As EducacaoFormacaoAdultos.ConteudoClausula
    Friend WithEvents SeleccaoClausula1 As EducacaoFormacaoAdultos.SeleccaoClausula
End Class
