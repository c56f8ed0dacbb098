<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_EscolheMesParaImpressao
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
        Me.lblMes = New Gizmox.WebGUI.Forms.Label()
        Me.cmbMes = New Gizmox.WebGUI.Forms.ComboBox()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.cmbAno = New Gizmox.WebGUI.Forms.ComboBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.ckbExcluirPRA = New Gizmox.WebGUI.Forms.CheckBox()
        Me.ckbNumDiasReceber = New Gizmox.WebGUI.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomTemplate = "BtImprime_Style"
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Regular Or System.Drawing.FontStyle.Bold), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.Blue
        Me.btnGuardar.Location = New System.Drawing.Point(388, 65)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 25)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Gravar")
        '
        'lblMes
        '
        Me.lblMes.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Regular Or System.Drawing.FontStyle.Bold), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMes.Location = New System.Drawing.Point(9, 9)
        Me.lblMes.Name = "lblMes"
        Me.lblMes.Size = New System.Drawing.Size(31, 23)
        Me.lblMes.TabIndex = 3
        Me.lblMes.Text = "Mês"
        Me.lblMes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMes
        '
        Me.cmbMes.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbMes.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbMes.ForeColor = System.Drawing.Color.DimGray
        Me.cmbMes.Location = New System.Drawing.Point(46, 11)
        Me.cmbMes.Name = "cmbMes"
        Me.cmbMes.Size = New System.Drawing.Size(139, 21)
        Me.cmbMes.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Regular Or System.Drawing.FontStyle.Bold), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(191, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Ano"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbAno
        '
        Me.cmbAno.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.cmbAno.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbAno.ForeColor = System.Drawing.Color.DimGray
        Me.cmbAno.Location = New System.Drawing.Point(243, 11)
        Me.cmbAno.Name = "cmbAno"
        Me.cmbAno.Size = New System.Drawing.Size(139, 21)
        Me.cmbAno.TabIndex = 4
        '
        'ckbExcluirPRA
        '
        Me.ckbExcluirPRA.Location = New System.Drawing.Point(46, 66)
        Me.ckbExcluirPRA.Name = "ckbExcluirPRA"
        Me.ckbExcluirPRA.Size = New System.Drawing.Size(176, 24)
        Me.ckbExcluirPRA.TabIndex = 2
        Me.ckbExcluirPRA.Text = "Excluir PRA/FCT"
        '
        'ckbNumDiasReceber
        '
        Me.ckbNumDiasReceber.Location = New System.Drawing.Point(46, 42)
        Me.ckbNumDiasReceber.Name = "ckbNumDiasReceber"
        Me.ckbNumDiasReceber.Size = New System.Drawing.Size(176, 24)
        Me.ckbNumDiasReceber.TabIndex = 2
        Me.ckbNumDiasReceber.Text = "Incluir n.º dias a receber"
        '
        'J_EscolheMesParaImpressao
        '
        Me.BackColor = System.Drawing.Color.Silver
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.ckbNumDiasReceber)
        Me.Controls.Add(Me.ckbExcluirPRA)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.cmbAno)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbMes)
        Me.Controls.Add(Me.lblMes)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(420, 100)
        Me.Text = "ESCOLHER MÊS E ANO PARA IMPRESSÃO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblMes As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbMes As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbAno As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents ckbExcluirPRA As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents ckbNumDiasReceber As Gizmox.WebGUI.Forms.CheckBox
End Class
