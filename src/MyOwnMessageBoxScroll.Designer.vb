<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyOwnMessageBoxScroll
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
        Me.BtFechar = New Gizmox.WebGUI.Forms.Button()
        Me.txtMessage = New Gizmox.WebGUI.Forms.TextBox()
        Me.SuspendLayout()
        '
        'BtFechar
        '
        Me.BtFechar.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Bottom
        Me.BtFechar.BackColor = System.Drawing.Color.White
        Me.BtFechar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtFechar.Location = New System.Drawing.Point(164, 203)
        Me.BtFechar.Name = "BtFechar"
        Me.BtFechar.Size = New System.Drawing.Size(40, 25)
        Me.BtFechar.TabIndex = 0
        Me.BtFechar.Text = "OK"
        '
        'txtMessage
        '
        Me.txtMessage.AllowDrag = False
        Me.txtMessage.BackColor = System.Drawing.Color.White
        Me.txtMessage.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Dotted
        Me.txtMessage.Location = New System.Drawing.Point(4, 12)
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.ReadOnly = True
        Me.txtMessage.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtMessage.Size = New System.Drawing.Size(353, 183)
        Me.txtMessage.TabIndex = 2
        '
        'MyOwnMessageBoxScroll
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.txtMessage)
        Me.Controls.Add(Me.BtFechar)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(363, 232)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtFechar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtMessage As Gizmox.WebGUI.Forms.TextBox
End Class
