<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEscolheTipoDocEFinanciamento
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
        Me.ckbFinanciado = New Gizmox.WebGUI.Forms.CheckBox()
        Me.rbtWord = New Gizmox.WebGUI.Forms.RadioButton()
        Me.rbtPDF = New Gizmox.WebGUI.Forms.RadioButton()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomTemplate = "BtImprime_Style"
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.Blue
        Me.btnGuardar.Location = New System.Drawing.Point(201, 64)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 25)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "I"
        '
        'ckbFinanciado
        '
        Me.ckbFinanciado.Location = New System.Drawing.Point(13, 61)
        Me.ckbFinanciado.Name = "ckbFinanciado"
        Me.ckbFinanciado.Size = New System.Drawing.Size(175, 32)
        Me.ckbFinanciado.TabIndex = 1
        Me.ckbFinanciado.Text = "com financiamento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(adição de logo no rodapé)"
        '
        'rbtWord
        '
        Me.rbtWord.Location = New System.Drawing.Point(27, 22)
        Me.rbtWord.Name = "rbtWord"
        Me.rbtWord.Size = New System.Drawing.Size(75, 17)
        Me.rbtWord.TabIndex = 2
        Me.rbtWord.Text = "Word"
        '
        'rbtPDF
        '
        Me.rbtPDF.Checked = True
        Me.rbtPDF.Location = New System.Drawing.Point(148, 22)
        Me.rbtPDF.Name = "rbtPDF"
        Me.rbtPDF.Size = New System.Drawing.Size(75, 17)
        Me.rbtPDF.TabIndex = 2
        Me.rbtPDF.Text = "PDF"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtPDF)
        Me.GroupBox1.Controls.Add(Me.rbtWord)
        Me.GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Standard
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(234, 52)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Formato"
        '
        'JEscolheTipoDocEFinanciamento
        '
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ckbFinanciado)
        Me.Controls.Add(Me.btnGuardar)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(234, 105)
        Me.Text = "Opções de impressão"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ckbFinanciado As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents rbtWord As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents rbtPDF As Gizmox.WebGUI.Forms.RadioButton
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
End Class
