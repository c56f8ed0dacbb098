<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class J_InserirSituacao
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
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button
        Me.Label1 = New Gizmox.WebGUI.Forms.Label
        Me.Label5 = New Gizmox.WebGUI.Forms.Label
        Me.cmbSituacao = New Gizmox.WebGUI.Forms.ComboBox
        Me.mskDataSit = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.ckbExpMISI = New Gizmox.WebGUI.Forms.CheckBox
        Me.SuspendLayout()
        '
        'btnGuardar
        '
        '
        'BackColor
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        '
        'CustomTemplate
        '
        Me.btnGuardar.CustomTemplate = "BtGravar_Style"
        '
        'Font
        '
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'ForeColor
        '
        Me.btnGuardar.ForeColor = System.Drawing.Color.Blue
        '
        'Location
        '
        Me.btnGuardar.Location = New System.Drawing.Point(213, 63)
        '
        'Name
        '
        Me.btnGuardar.Name = "btnGuardar"
        '
        'Size
        '
        Me.btnGuardar.Size = New System.Drawing.Size(23, 25)
        '
        'TabIndex
        '
        Me.btnGuardar.TabIndex = 0
        '
        'Text
        '
        Me.btnGuardar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btnGuardar, "Gravar")
        '
        'Label1
        '
        '
        'Font
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Location
        '
        Me.Label1.Location = New System.Drawing.Point(23, 37)
        '
        'Name
        '
        Me.Label1.Name = "Label1"
        '
        'Size
        '
        Me.Label1.Size = New System.Drawing.Size(53, 23)
        '
        'TabIndex
        '
        Me.Label1.TabIndex = 3
        '
        'Text
        '
        Me.Label1.Text = "Data"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        '
        'Font
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Location
        '
        Me.Label5.Location = New System.Drawing.Point(17, 9)
        '
        'Name
        '
        Me.Label5.Name = "Label5"
        '
        'Size
        '
        Me.Label5.Size = New System.Drawing.Size(59, 23)
        '
        'TabIndex
        '
        Me.Label5.TabIndex = 6
        '
        'Text
        '
        Me.Label5.Text = "Situação"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSituacao
        '
        '
        'BorderColor
        '
        Me.cmbSituacao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.cmbSituacao.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        '
        'Location
        '
        Me.cmbSituacao.Location = New System.Drawing.Point(82, 11)
        '
        'Name
        '
        Me.cmbSituacao.Name = "cmbSituacao"
        '
        'Size
        '
        Me.cmbSituacao.Size = New System.Drawing.Size(121, 21)
        '
        'TabIndex
        '
        Me.cmbSituacao.TabIndex = 9
        '
        'mskDataSit
        '
        '
        'AllowDrag
        '
        Me.mskDataSit.AllowDrag = False
        '
        'BorderColor
        '
        Me.mskDataSit.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gainsboro)
        Me.mskDataSit.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        '
        'CustomStyle
        '
        Me.mskDataSit.CustomStyle = "Masked"
        '
        'Location
        '
        Me.mskDataSit.Location = New System.Drawing.Point(82, 40)
        '
        'Mask
        '
        Me.mskDataSit.Mask = "##-##-####"
        '
        'Name
        '
        Me.mskDataSit.Name = "mskDataSit"
        '
        'Size
        '
        Me.mskDataSit.Size = New System.Drawing.Size(121, 20)
        '
        'TabIndex
        '
        Me.mskDataSit.TabIndex = 10
        '
        'TextAlign
        '
        Me.mskDataSit.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'ckbExpMISI
        '
        '
        'Location
        '
        Me.ckbExpMISI.Location = New System.Drawing.Point(82, 70)
        '
        'Name
        '
        Me.ckbExpMISI.Name = "ckbExpMISI"
        '
        'Size
        '
        Me.ckbExpMISI.Size = New System.Drawing.Size(121, 21)
        '
        'TabIndex
        '
        Me.ckbExpMISI.TabIndex = 11
        '
        'Text
        '
        Me.ckbExpMISI.Text = "Exportar MISI"
        '
        'J_InserirSituacao
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.ckbExpMISI)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.mskDataSit)
        Me.Controls.Add(Me.cmbSituacao)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(245, 97)
        Me.Text = "INSERIR SITUAÇÃO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbSituacao As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents mskDataSit As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents ckbExpMISI As Gizmox.WebGUI.Forms.CheckBox
End Class
