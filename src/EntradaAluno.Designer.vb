<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntradaAluno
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
        Me.lblNomeEscola = New Gizmox.WebGUI.Forms.Label()
        Me.picboxFotografia = New Gizmox.WebGUI.Forms.PictureBox()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.PbLogoHeaderAluno = New Gizmox.WebGUI.Forms.PictureBox()
        Me.lblNomeAluno = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.PbLogoHeaderAluno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNomeEscola
        '
        Me.lblNomeEscola.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeEscola.ForeColor = System.Drawing.Color.White
        Me.lblNomeEscola.Location = New System.Drawing.Point(8, 69)
        Me.lblNomeEscola.Name = "lblNomeEscola"
        Me.lblNomeEscola.Size = New System.Drawing.Size(422, 23)
        Me.lblNomeEscola.TabIndex = 0
        Me.lblNomeEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picboxFotografia
        '
        Me.picboxFotografia.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.picboxFotografia.BackColor = System.Drawing.Color.Transparent
        Me.picboxFotografia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.picboxFotografia.Location = New System.Drawing.Point(434, 8)
        Me.picboxFotografia.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.picboxFotografia.Name = "picboxFotografia"
        Me.picboxFotografia.Size = New System.Drawing.Size(79, 86)
        Me.picboxFotografia.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PbLogoHeaderAluno)
        Me.Panel1.Location = New System.Drawing.Point(8, 9)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(417, 54)
        Me.Panel1.TabIndex = 0
        '
        'PbLogoHeaderAluno
        '
        Me.PbLogoHeaderAluno.BackColor = System.Drawing.Color.Transparent
        Me.PbLogoHeaderAluno.Location = New System.Drawing.Point(0, 1)
        Me.PbLogoHeaderAluno.Name = "PbLogoHeaderAluno"
        Me.PbLogoHeaderAluno.Size = New System.Drawing.Size(190, 50)
        Me.PbLogoHeaderAluno.TabIndex = 0
        Me.PbLogoHeaderAluno.TabStop = False
        '
        'lblNomeAluno
        '
        Me.lblNomeAluno.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblNomeAluno.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeAluno.ForeColor = System.Drawing.Color.White
        Me.lblNomeAluno.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNomeAluno.Location = New System.Drawing.Point(524, 9)
        Me.lblNomeAluno.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.lblNomeAluno.Name = "lblNomeAluno"
        Me.lblNomeAluno.Size = New System.Drawing.Size(469, 57)
        Me.lblNomeAluno.TabIndex = 0
        Me.lblNomeAluno.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EntradaAluno
        '
        Me.Controls.Add(Me.lblNomeEscola)
        Me.Controls.Add(Me.lblNomeAluno)
        Me.Controls.Add(Me.picboxFotografia)
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(1000, 100)
        Me.Panel1.ResumeLayout(False)
        CType(Me.PbLogoHeaderAluno, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picboxFotografia As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents lblNomeAluno As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PbLogoHeaderAluno As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents lblNomeEscola As Gizmox.WebGUI.Forms.Label

End Class
