Imports Gizmox.WebGUI.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarraMenu
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gizmox WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Gizmox WebGUI Form Designer
    'It can be modified using the Gizmox WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.lblAlunos = New Gizmox.WebGUI.Forms.Label()
        Me.LblInicial = New Gizmox.WebGUI.Forms.Label()
        Me.lblTurmas = New Gizmox.WebGUI.Forms.Label()
        Me.lblSumarios = New Gizmox.WebGUI.Forms.Label()
        Me.lblActas = New Gizmox.WebGUI.Forms.Label()
        Me.lblDiversos = New Gizmox.WebGUI.Forms.Label()
        Me.lblGestao = New Gizmox.WebGUI.Forms.Label()
        Me.lblSair = New Gizmox.WebGUI.Forms.Label()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.DarkGray
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Controls.Add(Me.lblAlunos)
        Me.FlowLayoutPanel1.Controls.Add(Me.LblInicial)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblTurmas)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblSumarios)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblActas)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblDiversos)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblGestao)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblSair)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(1000, 30)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'lblAlunos
        '
        Me.lblAlunos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblAlunos.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlunos.Location = New System.Drawing.Point(0, 0)
        Me.lblAlunos.Name = "lblAlunos"
        Me.lblAlunos.Size = New System.Drawing.Size(124, 30)
        Me.lblAlunos.TabIndex = 0
        Me.lblAlunos.Text = "Alunos"
        Me.lblAlunos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblInicial
        '
        Me.LblInicial.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.LblInicial.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInicial.Location = New System.Drawing.Point(124, 0)
        Me.LblInicial.Name = "LblInicial"
        Me.LblInicial.Size = New System.Drawing.Size(124, 30)
        Me.LblInicial.TabIndex = 0
        Me.LblInicial.Text = "Faltas"
        Me.LblInicial.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTurmas
        '
        Me.lblTurmas.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblTurmas.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTurmas.Location = New System.Drawing.Point(248, 0)
        Me.lblTurmas.Name = "lblTurmas"
        Me.lblTurmas.Size = New System.Drawing.Size(124, 30)
        Me.lblTurmas.TabIndex = 0
        Me.lblTurmas.Text = "Cursos/Turmas"
        Me.lblTurmas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSumarios
        '
        Me.lblSumarios.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblSumarios.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumarios.Location = New System.Drawing.Point(372, 0)
        Me.lblSumarios.Name = "lblSumarios"
        Me.lblSumarios.Size = New System.Drawing.Size(124, 30)
        Me.lblSumarios.TabIndex = 0
        Me.lblSumarios.Text = "Sumários"
        Me.lblSumarios.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblActas
        '
        Me.lblActas.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblActas.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActas.Location = New System.Drawing.Point(496, 0)
        Me.lblActas.Name = "lblActas"
        Me.lblActas.Size = New System.Drawing.Size(124, 30)
        Me.lblActas.TabIndex = 0
        Me.lblActas.Text = "Atas"
        Me.lblActas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDiversos
        '
        Me.lblDiversos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblDiversos.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiversos.Location = New System.Drawing.Point(620, 0)
        Me.lblDiversos.Name = "lblDiversos"
        Me.lblDiversos.Size = New System.Drawing.Size(124, 30)
        Me.lblDiversos.TabIndex = 0
        Me.lblDiversos.Text = "Diversos"
        Me.lblDiversos.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGestao
        '
        Me.lblGestao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblGestao.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGestao.Location = New System.Drawing.Point(744, 0)
        Me.lblGestao.Name = "lblGestao"
        Me.lblGestao.Size = New System.Drawing.Size(124, 30)
        Me.lblGestao.TabIndex = 0
        Me.lblGestao.Text = "Área Gestão"
        Me.lblGestao.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSair
        '
        Me.lblSair.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lblSair.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSair.Location = New System.Drawing.Point(868, 0)
        Me.lblSair.Name = "lblSair"
        Me.lblSair.Size = New System.Drawing.Size(124, 30)
        Me.lblSair.TabIndex = 0
        Me.lblSair.Text = "Sair"
        Me.lblSair.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BarraMenu
        '
        Me.BackColor = System.Drawing.Color.DarkGray
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Size = New System.Drawing.Size(1000, 30)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblAlunos As Label
    Friend WithEvents lblTurmas As Label
    Friend WithEvents lblSumarios As Label
    Friend WithEvents lblDiversos As Label
    Friend WithEvents lblSair As Label
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents lblActas As Label
    Friend WithEvents lblGestao As Label
    Friend WithEvents LblInicial As Label
End Class
