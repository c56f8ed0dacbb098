<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JConfigEFA04
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Me.Label1 = New Gizmox.WebGUI.Forms.Label
        Me.dtpInicio = New Gizmox.WebGUI.Forms.DateTimePicker
        Me.Label2 = New Gizmox.WebGUI.Forms.Label
        Me.dtpTermo = New Gizmox.WebGUI.Forms.DateTimePicker
        Me.ckbExcluirPRA = New Gizmox.WebGUI.Forms.CheckBox
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Inicio"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpInicio
        '
        Me.dtpInicio.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        Me.dtpInicio.CustomFormat = "dd-MM-yyyy"
        Me.dtpInicio.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpInicio.Location = New System.Drawing.Point(65, 7)
        Me.dtpInicio.Name = "dtpInicio"
        Me.dtpInicio.Size = New System.Drawing.Size(123, 21)
        Me.dtpInicio.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(51, 21)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Termo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTermo
        '
        Me.dtpTermo.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        Me.dtpTermo.CustomFormat = "dd-MM-yyyy"
        Me.dtpTermo.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpTermo.Location = New System.Drawing.Point(65, 41)
        Me.dtpTermo.Name = "dtpTermo"
        Me.dtpTermo.Size = New System.Drawing.Size(123, 21)
        Me.dtpTermo.TabIndex = 1
        '
        'ckbExcluirPRA
        '
        Me.ckbExcluirPRA.Location = New System.Drawing.Point(12, 76)
        Me.ckbExcluirPRA.Name = "ckbExcluirPRA"
        Me.ckbExcluirPRA.Size = New System.Drawing.Size(176, 24)
        Me.ckbExcluirPRA.TabIndex = 2
        Me.ckbExcluirPRA.Text = "Excluir PRA/FCT"
        '
        'btnGuardar
        '
        Me.btnGuardar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Bottom Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomTemplate = "BtImprime_Style"
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.ForeColor = System.Drawing.Color.Blue
        Me.btnGuardar.Location = New System.Drawing.Point(165, 105)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 25)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        '
        'JConfigEFA04
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.ckbExcluirPRA)
        Me.Controls.Add(Me.dtpTermo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpInicio)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(198, 136)
        Me.Text = "Opções"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dtpInicio As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents dtpTermo As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents ckbExcluirPRA As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
End Class
