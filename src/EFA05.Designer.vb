<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EFA05
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Visual Basic Web Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Visual Basic Web Form Designer
    'It can be modified using the Visual Basic Web Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btEFA05 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btEFA05
        '
        Me.btEFA05.BackColor = System.Drawing.Color.Transparent
        Me.btEFA05.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btEFA05.CustomStyle = "F"
        Me.btEFA05.CustomTemplate = "Report"
        Me.btEFA05.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btEFA05.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btEFA05.ForeColor = System.Drawing.Color.White
        Me.btEFA05.Location = New System.Drawing.Point(0, 0)
        Me.btEFA05.Name = "btEFA05"
        Me.btEFA05.Size = New System.Drawing.Size(46, 25)
        Me.btEFA05.TabIndex = 0
        Me.btEFA05.Text = "EFA05"
        Me.ToolTip1.SetToolTip(Me.btEFA05, "Relação de horas frequentadas alunos")
        '
        'EFA05
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.btEFA05)
        Me.Size = New System.Drawing.Size(46, 25)
        Me.ResumeLayout(False)

   End Sub
    Friend WithEvents btEFA05 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
