<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EFA10
    Inherits InovarMais.Core.Web.UserControlBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btEFA10 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btEFA10
        '
        Me.btEFA10.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btEFA10.CustomStyle = "F"
        Me.btEFA10.CustomTemplate = "Report"
        Me.btEFA10.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btEFA10.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btEFA10.ForeColor = System.Drawing.Color.White
        Me.btEFA10.Location = New System.Drawing.Point(0, 0)
        Me.btEFA10.Name = "btEFA10"
        Me.btEFA10.Size = New System.Drawing.Size(40, 25)
        Me.btEFA10.TabIndex = 0
        Me.btEFA10.Text = "EFA10"
        Me.ToolTip1.SetToolTip(Me.btEFA10, "Certidão de matrícula")
        '
        'EFA10
        '
        Me.Controls.Add(Me.btEFA10)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btEFA10 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
