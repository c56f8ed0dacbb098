<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntradaSimples
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.lblNomeEscola = New Gizmox.WebGUI.Forms.Label
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Me.PbLogoHeader = New Gizmox.WebGUI.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        CType(Me.PbLogoHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNomeEscola
        '
        Me.lblNomeEscola.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeEscola.ForeColor = System.Drawing.Color.White
        Me.lblNomeEscola.Location = New System.Drawing.Point(8, 69)
        Me.lblNomeEscola.Name = "lblNomeEscola"
        Me.lblNomeEscola.Size = New System.Drawing.Size(969, 23)
        Me.lblNomeEscola.TabIndex = 0
        Me.lblNomeEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PbLogoHeader)
        Me.Panel1.Location = New System.Drawing.Point(8, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(417, 54)
        Me.Panel1.TabIndex = 0
        '
        'PbLogoHeader
        '
        Me.PbLogoHeader.Location = New System.Drawing.Point(0, 1)
        Me.PbLogoHeader.Name = "PbLogoHeader"
        Me.PbLogoHeader.Size = New System.Drawing.Size(190, 50)
        Me.PbLogoHeader.TabIndex = 0
        Me.PbLogoHeader.TabStop = False
        '
        'EntradaSimples
        '
        Me.Controls.Add(Me.lblNomeEscola)
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(1000, 100)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PbLogoHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNomeEscola As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PbLogoHeader As Gizmox.WebGUI.Forms.PictureBox

End Class
