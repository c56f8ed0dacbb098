<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EFA07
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
        Me.btEFA07 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btEFA07
        '
        Me.btEFA07.BackColor = System.Drawing.Color.Transparent
        Me.btEFA07.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btEFA07.CustomStyle = "F"
        Me.btEFA07.CustomTemplate = "Report"
        Me.btEFA07.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btEFA07.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btEFA07.ForeColor = System.Drawing.Color.White
        Me.btEFA07.Location = New System.Drawing.Point(0, 0)
        Me.btEFA07.Name = "btEFA07"
        Me.btEFA07.Size = New System.Drawing.Size(46, 25)
        Me.btEFA07.TabIndex = 0
        Me.btEFA07.Text = "EFA07"
        Me.ToolTip1.SetToolTip(Me.btEFA07, "Relação de horas lecionadas docente anual")
        '
        'EFA07
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.btEFA07)
        Me.Size = New System.Drawing.Size(46, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btEFA07 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
