<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_CorrespondensiaDisciplinaMISI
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
        Me.cmbCursosMISI = New Gizmox.WebGUI.Forms.ComboBox()
        Me.LblNomeCurso = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.SuspendLayout()
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.Blue
        Me.btnGuardar.Location = New System.Drawing.Point(380, 67)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 25)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Gravar")
        '
        'cmbCursosMISI
        '
        Me.cmbCursosMISI.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbCursosMISI.Location = New System.Drawing.Point(12, 41)
        Me.cmbCursosMISI.Name = "cmbCursosMISI"
        Me.cmbCursosMISI.Size = New System.Drawing.Size(391, 21)
        Me.cmbCursosMISI.TabIndex = 4
        '
        'LblNomeCurso
        '
        Me.LblNomeCurso.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
            Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.LblNomeCurso.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNomeCurso.Location = New System.Drawing.Point(9, 9)
        Me.LblNomeCurso.Name = "LblNomeCurso"
        Me.LblNomeCurso.Size = New System.Drawing.Size(394, 27)
        Me.LblNomeCurso.TabIndex = 0
        Me.LblNomeCurso.Text = "Nome do Curso"
        Me.LblNomeCurso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'J_CorrespondensiaDisciplinaMISI
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.LblNomeCurso)
        Me.Controls.Add(Me.cmbCursosMISI)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(413, 101)
        Me.Text = "ADICIONA CORRESPONDENCIA MISI"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbCursosMISI As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents LblNomeCurso As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
