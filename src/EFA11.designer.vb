<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EFA11
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btEFA11 = New Gizmox.WebGUI.Forms.Button()
        Me.SuspendLayout()
        '
        'btEFA11
        '
        Me.btEFA11.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.btEFA11.CustomStyle = "F"
        Me.btEFA11.CustomTemplate = "Report"
        Me.btEFA11.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.btEFA11.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.btEFA11.ForeColor = System.Drawing.Color.White
        Me.btEFA11.Location = New System.Drawing.Point(0, 0)
        Me.btEFA11.Name = "btEFA11"
        Me.btEFA11.Size = New System.Drawing.Size(40, 25)
        Me.btEFA11.TabIndex = 0
        Me.btEFA11.Text = "EFA11"
        Me.ToolTip1.SetToolTip(Me.btEFA11, "Contrato")
        '
        'EFA11
        '
        Me.Controls.Add(Me.btEFA11)
        Me.Size = New System.Drawing.Size(40, 25)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btEFA11 As Gizmox.WebGUI.Forms.Button
End Class
