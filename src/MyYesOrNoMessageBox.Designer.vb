<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyYesOrNoMessageBox
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.LblMessageText = New Gizmox.WebGUI.Forms.Label
        Me.BtNao = New Gizmox.WebGUI.Forms.Button
        Me.BtSim = New Gizmox.WebGUI.Forms.Button
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.SuspendLayout()
        '
        'LblMessageText
        '
        Me.LblMessageText.Anchor = CType(CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right, Gizmox.WebGUI.Forms.AnchorStyles), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.LblMessageText.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMessageText.Location = New System.Drawing.Point(14, 9)
        Me.LblMessageText.Name = "LblMessageText"
        Me.LblMessageText.Size = New System.Drawing.Size(294, 148)
        Me.LblMessageText.TabIndex = 4
        '
        'BtNao
        '
        Me.BtNao.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtNao.BackColor = System.Drawing.Color.White
        Me.BtNao.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtNao.ForeColor = System.Drawing.Color.Blue
        Me.BtNao.Location = New System.Drawing.Point(171, 167)
        Me.BtNao.Name = "BtNao"
        Me.BtNao.Size = New System.Drawing.Size(40, 25)
        Me.BtNao.TabIndex = 0
        Me.BtNao.Text = "Não"
        '
        'BtSim
        '
        Me.BtSim.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtSim.BackColor = System.Drawing.Color.White
        Me.BtSim.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtSim.ForeColor = System.Drawing.Color.Blue
        Me.BtSim.Location = New System.Drawing.Point(119, 167)
        Me.BtSim.Name = "BtSim"
        Me.BtSim.Size = New System.Drawing.Size(40, 25)
        Me.BtSim.TabIndex = 0
        Me.BtSim.Text = "Sim"
        '
        'MyYesOrNoMessageBox
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.BtSim)
        Me.Controls.Add(Me.BtNao)
        Me.Controls.Add(Me.LblMessageText)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Size = New System.Drawing.Size(320, 203)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblMessageText As Gizmox.WebGUI.Forms.Label
    Friend WithEvents BtNao As Gizmox.WebGUI.Forms.Button
    Friend WithEvents BtSim As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
