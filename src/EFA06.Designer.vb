<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EFA06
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
        Me.btEFA06 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btEFA06
        '
        Me.btEFA06.BackColor = System.Drawing.Color.Transparent
        Me.btEFA06.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btEFA06.CustomStyle = "F"
        Me.btEFA06.CustomTemplate = "Report"
        Me.btEFA06.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btEFA06.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btEFA06.ForeColor = System.Drawing.Color.White
        Me.btEFA06.Location = New System.Drawing.Point(0, 0)
        Me.btEFA06.Name = "btEFA06"
        Me.btEFA06.Size = New System.Drawing.Size(46, 25)
        Me.btEFA06.TabIndex = 0
        Me.btEFA06.Text = "EFA06"
        Me.ToolTip1.SetToolTip(Me.btEFA06, "Relação de horas frequentadas anual")
        '
        'EFA06
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.btEFA06)
        Me.Size = New System.Drawing.Size(46, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btEFA06 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
