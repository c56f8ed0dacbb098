<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EFA02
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
        Me.btEFA02 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btEFA02
        '
        Me.btEFA02.BackColor = System.Drawing.Color.Transparent
        Me.btEFA02.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btEFA02.CustomStyle = "F"
        Me.btEFA02.CustomTemplate = "Report"
        Me.btEFA02.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btEFA02.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.btEFA02.ForeColor = System.Drawing.Color.White
        Me.btEFA02.Location = New System.Drawing.Point(0, 0)
        Me.btEFA02.Name = "btEFA02"
        Me.btEFA02.Size = New System.Drawing.Size(46, 25)
        Me.btEFA02.TabIndex = 0
        Me.btEFA02.Text = "EFA02"
        Me.ToolTip1.SetToolTip(Me.btEFA02, "Registo de sumários por disciplina")
        '
        'EFA02
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.btEFA02)
        Me.Size = New System.Drawing.Size(46, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btEFA02 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
