<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class JConfigContratos
    Inherits InovarMais.Core.Web.FormBase

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.PA1 = New Gizmox.WebGUI.Forms.Panel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'PA1
        '
        Me.PA1.CustomTemplate = "PopUp"
        Me.PA1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.PA1.Location = New System.Drawing.Point(0, 0)
        Me.PA1.Name = "PA1"
        Me.PA1.Size = New System.Drawing.Size(970, 370)
        Me.PA1.TabIndex = 3
        '
        'JConfigContratos
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.PA1)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(970, 370)
        Me.Text = "REGISTO DE CONTRATOS"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PA1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
