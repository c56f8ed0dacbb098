<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class EFA08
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
        Me.btEFA08 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btEFA08
        '
        Me.btEFA08.BackColor = System.Drawing.Color.Transparent
        Me.btEFA08.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btEFA08.CustomStyle = "F"
        Me.btEFA08.CustomTemplate = "Report"
        Me.btEFA08.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btEFA08.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btEFA08.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEFA08.ForeColor = System.Drawing.Color.White
        Me.btEFA08.Location = New System.Drawing.Point(0, 0)
        Me.btEFA08.Name = "btEFA08"
        Me.btEFA08.Size = New System.Drawing.Size(46, 25)
        Me.btEFA08.TabIndex = 0
        Me.btEFA08.Text = "EFA08"
        Me.ToolTip1.SetToolTip(Me.btEFA08, "Relação turma - percurso")
        '
        'EFA08
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.btEFA08)
        Me.Size = New System.Drawing.Size(46, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btEFA08 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
