<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EntradaProfessor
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
        Dim Label8 As Gizmox.WebGUI.Forms.Label
        Dim Panel1 As Gizmox.WebGUI.Forms.Panel
        Me.cmbTurma = New Gizmox.WebGUI.Forms.ComboBox
        Me.lblNomeEscola = New Gizmox.WebGUI.Forms.Label
        Me.picboxFotografia = New Gizmox.WebGUI.Forms.PictureBox
        Me.lblNomeProfessor = New Gizmox.WebGUI.Forms.Label
        Me.Panel2 = New Gizmox.WebGUI.Forms.Panel
        Me.PbLogoHeader = New Gizmox.WebGUI.Forms.PictureBox
        Panel1 = New Gizmox.WebGUI.Forms.Panel
        Label8 = New Gizmox.WebGUI.Forms.Label
        Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PbLogoHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Panel1.Controls.Add(Me.cmbTurma)
        Panel1.Controls.Add(Label8)
        Panel1.Location = New System.Drawing.Point(736, 65)
        Panel1.Name = "Panel1"
        Panel1.Size = New System.Drawing.Size(257, 27)
        Panel1.TabIndex = 0
        '
        'cmbTurma
        '
        Me.cmbTurma.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbTurma.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTurma.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTurma.Location = New System.Drawing.Point(64, 3)
        Me.cmbTurma.Name = "cmbTurma"
        Me.cmbTurma.Size = New System.Drawing.Size(188, 22)
        Me.cmbTurma.TabIndex = 0
        '
        'Label8
        '
        Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.Color.White
        Label8.Location = New System.Drawing.Point(0, 1)
        Label8.Name = "Label1"
        Label8.Size = New System.Drawing.Size(64, 23)
        Label8.TabIndex = 0
        Label8.Text = "Turma"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNomeEscola
        '
        Me.lblNomeEscola.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblNomeEscola.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeEscola.ForeColor = System.Drawing.Color.White
        Me.lblNomeEscola.Location = New System.Drawing.Point(8, 69)
        Me.lblNomeEscola.Name = "lblNomeEscola"
        Me.lblNomeEscola.Size = New System.Drawing.Size(417, 23)
        Me.lblNomeEscola.TabIndex = 0
        Me.lblNomeEscola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picboxFotografia
        '
        Me.picboxFotografia.BackColor = System.Drawing.Color.Transparent
        Me.picboxFotografia.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.picboxFotografia.Location = New System.Drawing.Point(434, 8)
        Me.picboxFotografia.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.picboxFotografia.Name = "picboxFotografia"
        Me.picboxFotografia.Size = New System.Drawing.Size(79, 86)
        Me.picboxFotografia.TabIndex = 0
        Me.picboxFotografia.TabStop = False
        '
        'lblNomeProfessor
        '
        Me.lblNomeProfessor.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.lblNomeProfessor.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeProfessor.ForeColor = System.Drawing.Color.White
        Me.lblNomeProfessor.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNomeProfessor.Location = New System.Drawing.Point(524, 9)
        Me.lblNomeProfessor.Margin = New Gizmox.WebGUI.Forms.Padding(0, 2, 0, 0)
        Me.lblNomeProfessor.Name = "lblNomeProfessor"
        Me.lblNomeProfessor.Size = New System.Drawing.Size(469, 53)
        Me.lblNomeProfessor.TabIndex = 0
        Me.lblNomeProfessor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PbLogoHeader)
        Me.Panel2.Location = New System.Drawing.Point(8, 9)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(417, 54)
        Me.Panel2.TabIndex = 1
        '
        'PbLogoHeader
        '
        Me.PbLogoHeader.Location = New System.Drawing.Point(0, 1)
        Me.PbLogoHeader.Name = "PbLogoHeader"
        Me.PbLogoHeader.Size = New System.Drawing.Size(190, 50)
        Me.PbLogoHeader.TabIndex = 0
        Me.PbLogoHeader.TabStop = False
        '
        'EntradaProfessor
        '
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblNomeEscola)
        Me.Controls.Add(Me.picboxFotografia)
        Me.Controls.Add(Me.lblNomeProfessor)
        Me.Controls.Add(Panel1)
        Me.Size = New System.Drawing.Size(1000, 100)
        Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.PbLogoHeader, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picboxFotografia As Gizmox.WebGUI.Forms.PictureBox
    Friend WithEvents lblNomeEscola As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbTurma As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents lblNomeProfessor As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Panel2 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents PbLogoHeader As Gizmox.WebGUI.Forms.PictureBox

End Class
