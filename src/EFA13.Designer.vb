<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EFA13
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
        Me.btEFA12 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btEFA12
        '
        Me.btEFA12.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btEFA12.CustomStyle = "F"
        Me.btEFA12.CustomTemplate = "Report"
        Me.btEFA12.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btEFA12.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btEFA12.ForeColor = System.Drawing.Color.White
        Me.btEFA12.Location = New System.Drawing.Point(0, 0)
        Me.btEFA12.Name = "btEFA12"
        Me.btEFA12.Size = New System.Drawing.Size(40, 25)
        Me.btEFA12.TabIndex = 0
        Me.btEFA12.Text = "EFA13"
        Me.ToolTip1.SetToolTip(Me.btEFA12, "Requerimento de anulação de matricula por disciplina")
        '
        'EFA13
        '
        Me.Controls.Add(Me.btEFA12)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents btEFA12 As Gizmox.WebGUI.Forms.Button
    Private WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
