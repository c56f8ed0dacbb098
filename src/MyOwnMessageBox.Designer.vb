<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyOwnMessageBox
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Me.LblMessageText = New Gizmox.WebGUI.Forms.Label()
        Me.BtFechar = New Gizmox.WebGUI.Forms.Button()
        Me.SuspendLayout()
        '
        'LblMessageText
        '
        Me.LblMessageText.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or (Gizmox.WebGUI.Forms.AnchorStyles.Left Or Gizmox.WebGUI.Forms.AnchorStyles.Right)), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.LblMessageText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMessageText.Location = New System.Drawing.Point(14, 14)
        Me.LblMessageText.Margin = New Gizmox.WebGUI.Forms.Padding(5)
        Me.LblMessageText.Name = "LblMessageText"
        Me.LblMessageText.Size = New System.Drawing.Size(294, 131)
        Me.LblMessageText.TabIndex = 4
        '
        'BtFechar
        '
        Me.BtFechar.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        Me.BtFechar.BackColor = System.Drawing.Color.White
        Me.BtFechar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtFechar.ForeColor = System.Drawing.Color.Blue
        Me.BtFechar.Location = New System.Drawing.Point(146, 150)
        Me.BtFechar.Name = "BtFechar"
        Me.BtFechar.Size = New System.Drawing.Size(40, 25)
        Me.BtFechar.TabIndex = 0
        Me.BtFechar.Text = "OK"
        '
        'MyOwnMessageBox
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.BtFechar)
        Me.Controls.Add(Me.LblMessageText)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(320, 184)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblMessageText As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BtFechar As Gizmox.WebGUI.Forms.Button
End Class
