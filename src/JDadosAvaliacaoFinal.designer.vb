<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDadosAvaliacaoFinal
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
    Me.btGravar = New Gizmox.WebGUI.Forms.Button
    Me.txtDadosAvaliacaoFinal = New Gizmox.WebGUI.Forms.TextBox
    Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
    Dim Label1 As Gizmox.WebGUI.Forms.Label
    Label1 = New Gizmox.WebGUI.Forms.Label()
    Me.SuspendLayout()
    '
    'Label1
    '
    Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Label1.Location = New System.Drawing.Point(9, 9)
    Label1.Name = "Label1"
    Label1.Size = New System.Drawing.Size(355, 19)
    Label1.TabIndex = 4
    Label1.Text = "Dados com interesse para o registo da avaliação final:"
    '
    'btGravar
    '
    Me.btGravar.BackColor = System.Drawing.Color.White
    Me.btGravar.CustomTemplate = "BtGravar_Style"
    Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btGravar.ForeColor = System.Drawing.Color.Blue
    Me.btGravar.Location = New System.Drawing.Point(363, 178)
    Me.btGravar.Name = "btGravar"
    Me.btGravar.Size = New System.Drawing.Size(23, 25)
    Me.btGravar.TabIndex = 0
    Me.btGravar.Text = "G"
    Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
    '
    'txtDadosAvaliacaoFinal
    '
    Me.txtDadosAvaliacaoFinal.AllowDrag = False
    Me.txtDadosAvaliacaoFinal.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
    Me.txtDadosAvaliacaoFinal.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
    Me.txtDadosAvaliacaoFinal.ForeColor = System.Drawing.Color.DimGray
    Me.txtDadosAvaliacaoFinal.Location = New System.Drawing.Point(12, 31)
    Me.txtDadosAvaliacaoFinal.Multiline = True
    Me.txtDadosAvaliacaoFinal.Name = "txtDadosAvaliacaoFinal"
    Me.txtDadosAvaliacaoFinal.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
    Me.txtDadosAvaliacaoFinal.Size = New System.Drawing.Size(374, 139)
    Me.txtDadosAvaliacaoFinal.TabIndex = 3
    '
    'JDadosAvaliacaoFinal
    '
    Me.BackColor = System.Drawing.Color.White
    Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
    Me.Controls.Add(Me.btGravar)
    Me.Controls.Add(Label1)
    Me.Controls.Add(Me.txtDadosAvaliacaoFinal)
    Me.CustomTemplate = "PopUp"
    Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
    Me.Size = New System.Drawing.Size(400, 213)
    Me.Text = "AVALIAÇÃO FINAL"
    Me.ResumeLayout(False)

End Sub
    Friend WithEvents txtDadosAvaliacaoFinal As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
