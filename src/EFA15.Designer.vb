<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EFA15
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.btEFA04 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btEFA04
        '
        Me.btEFA04.BackColor = System.Drawing.Color.Transparent
        Me.btEFA04.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btEFA04.CustomStyle = "F"
        Me.btEFA04.CustomTemplate = "Report"
        Me.btEFA04.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btEFA04.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btEFA04.ForeColor = System.Drawing.Color.White
        Me.btEFA04.Location = New System.Drawing.Point(0, 0)
        Me.btEFA04.Name = "btEFA04"
        Me.btEFA04.Size = New System.Drawing.Size(46, 25)
        Me.btEFA04.TabIndex = 0
        Me.btEFA04.Text = "EFA15"
        Me.ToolTip1.SetToolTip(Me.btEFA04, "Relação de horas frequentadas alunos")
        '
        'EFA15
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.btEFA04)
        Me.Size = New System.Drawing.Size(46, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btEFA04 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
