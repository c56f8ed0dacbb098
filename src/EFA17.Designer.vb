<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EFA17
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
        Me.btEFA01 = New Gizmox.WebGUI.Forms.Button()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btEFA01
        '
        Me.btEFA01.BackColor = System.Drawing.Color.Transparent
        Me.btEFA01.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btEFA01.CustomStyle = "F"
        Me.btEFA01.CustomTemplate = "Report"
        Me.btEFA01.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btEFA01.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btEFA01.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btEFA01.ForeColor = System.Drawing.Color.White
        Me.btEFA01.Location = New System.Drawing.Point(0, 0)
        Me.btEFA01.Name = "btEFA01"
        Me.btEFA01.Size = New System.Drawing.Size(46, 25)
        Me.btEFA01.TabIndex = 0
        Me.btEFA01.Text = "EFA17"
        Me.ToolTip1.SetToolTip(Me.btEFA01, "Convocatória")
        '
        'EFA17
        '
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.btEFA01)
        Me.Size = New System.Drawing.Size(46, 25)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btEFA01 As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
