<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EFA09
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.btEFA09 = New Gizmox.WebGUI.Forms.Button()
		Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
		Me.SuspendLayout()
		'
		'btEFA09
		'
		Me.btEFA09.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
		Me.btEFA09.CustomStyle = "F"
		Me.btEFA09.CustomTemplate = "Report"
		Me.btEFA09.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
		Me.btEFA09.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
		Me.btEFA09.ForeColor = System.Drawing.Color.White
		Me.btEFA09.Location = New System.Drawing.Point(0, 0)
		Me.btEFA09.Name = "btEFA09"
		Me.btEFA09.Size = New System.Drawing.Size(40, 25)
		Me.btEFA09.TabIndex = 0
		Me.btEFA09.Text = "EFA09"
		Me.ToolTip1.SetToolTip(Me.btEFA09, "Relação de turma - fotos")
		'
		'EFA09
		'
		Me.Controls.Add(Me.btEFA09)
		Me.Size = New System.Drawing.Size(40, 25)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents btEFA09 As Gizmox.WebGUI.Forms.Button
	Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
