<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EFA03
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.btEFA03 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btEFA03
        '
        Me.btEFA03.BackColor = System.Drawing.Color.Transparent
        Me.btEFA03.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btEFA03.CustomStyle = "F"
        Me.btEFA03.CustomTemplate = "Report"
        Me.btEFA03.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btEFA03.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.btEFA03.ForeColor = System.Drawing.Color.White
        Me.btEFA03.Location = New System.Drawing.Point(0, 0)
        Me.btEFA03.Name = "btEFA03"
        Me.btEFA03.Size = New System.Drawing.Size(46, 25)
        Me.btEFA03.TabIndex = 0
        Me.btEFA03.Text = "EFA03"
        Me.ToolTip1.SetToolTip(Me.btEFA03, "Relação de horas lecionadas do docente")
        '
        'EFA03
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.btEFA03)
        Me.Size = New System.Drawing.Size(46, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btEFA03 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
