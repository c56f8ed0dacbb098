<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JConfigEFA01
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
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button()
        Me.ckbComOrdemNaTurma = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbSoMatriculados = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.ckbataConclusao = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbWord = New Gizmox.WebGUI.Forms.CheckBox()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.rbtNProc = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtOrdem = New Gizmox.WebGUI.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomTemplate = "BtImprime_Style"
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.Blue
        Me.btnGuardar.Location = New System.Drawing.Point(253, 132)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 25)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "I"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Imprimir")
        '
        'ckbComOrdemNaTurma
        '
        Me.ckbComOrdemNaTurma.Location = New System.Drawing.Point(9, 9)
        Me.ckbComOrdemNaTurma.Name = "ckbComOrdemNaTurma"
        Me.ckbComOrdemNaTurma.Size = New System.Drawing.Size(267, 17)
        Me.ckbComOrdemNaTurma.TabIndex = 0
        Me.ckbComOrdemNaTurma.Text = "Imprimir com ordem na turma"
        '
        'ckbSoMatriculados
        '
        Me.ckbSoMatriculados.Location = New System.Drawing.Point(9, 37)
        Me.ckbSoMatriculados.Name = "ckbSoMatriculados"
        Me.ckbSoMatriculados.Size = New System.Drawing.Size(267, 17)
        Me.ckbSoMatriculados.TabIndex = 1
        Me.ckbSoMatriculados.Text = "Excluir alunos sem situação matriculado"
        '
        'ckbataConclusao
        '
        Me.ckbataConclusao.Location = New System.Drawing.Point(9, 64)
        Me.ckbataConclusao.Name = "ckbataConclusao"
        Me.ckbataConclusao.Size = New System.Drawing.Size(267, 17)
        Me.ckbataConclusao.TabIndex = 1
        Me.ckbataConclusao.Text = "Incluir alunos que já concluíram"
        '
        'ckbWord
        '
        Me.ckbWord.Location = New System.Drawing.Point(9, 91)
        Me.ckbWord.Name = "ckbWord"
        Me.ckbWord.Size = New System.Drawing.Size(267, 17)
        Me.ckbWord.TabIndex = 1
        Me.ckbWord.Text = "Imprimir em Word"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtNProc)
        Me.GroupBox1.Controls.Add(Me.rbtOrdem)
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Location = New System.Drawing.Point(9, 111)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(238, 50)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ordem"
        '
        'rbtNProc
        '
        Me.rbtNProc.Location = New System.Drawing.Point(134, 21)
        Me.rbtNProc.Name = "rbtNProc"
        Me.rbtNProc.Size = New System.Drawing.Size(76, 17)
        Me.rbtNProc.TabIndex = 0
        Me.rbtNProc.Text = "Nº Proc."
        '
        'rbtOrdem
        '
        Me.rbtOrdem.Location = New System.Drawing.Point(23, 21)
        Me.rbtOrdem.Name = "rbtOrdem"
        Me.rbtOrdem.Size = New System.Drawing.Size(77, 17)
        Me.rbtOrdem.TabIndex = 0
        Me.rbtOrdem.Text = "Nº Ordem"
        '
        'JConfigEFA01
        '
        Me.BackColor = System.Drawing.Color.Silver
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ckbWord)
        Me.Controls.Add(Me.ckbataConclusao)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.ckbSoMatriculados)
        Me.Controls.Add(Me.ckbComOrdemNaTurma)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(285, 164)
        Me.Text = "OPÇÕES DE IMPRESSÃO"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ckbComOrdemNaTurma As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbSoMatriculados As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents ckbataConclusao As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbWord As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents rbtNProc As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtOrdem As Gizmox.WebGUI.Forms.RadioButton
End Class
