<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JEscolheIntervaloDeDatas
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
        Me.dtpInicio = New Gizmox.WebGUI.Forms.DateTimePicker
        Me.dtpTermo = New Gizmox.WebGUI.Forms.DateTimePicker
        Me.Label1 = New Gizmox.WebGUI.Forms.Label
        Me.Label2 = New Gizmox.WebGUI.Forms.Label
        Me.btnGuardar = New Gizmox.WebGUI.Forms.Button
        Me.Label3 = New Gizmox.WebGUI.Forms.Label
        Me.TextBox1 = New Gizmox.WebGUI.Forms.TextBox
        Me.SuspendLayout()
        '
        'dtpInicio
        '
        Me.dtpInicio.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        Me.dtpInicio.CustomFormat = "dd-MM-yyyy"
        Me.dtpInicio.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpInicio.Location = New System.Drawing.Point(64, 12)
        Me.dtpInicio.Name = "dtpInicio"
        Me.dtpInicio.Size = New System.Drawing.Size(96, 21)
        Me.dtpInicio.TabIndex = 0
        '
        'dtpTermo
        '
        Me.dtpTermo.CalendarFirstDayOfWeek = Gizmox.WebGUI.Forms.Day.Default
        Me.dtpTermo.CustomFormat = "dd-MM-yyyy"
        Me.dtpTermo.Format = Gizmox.WebGUI.Forms.DateTimePickerFormat.Custom
        Me.dtpTermo.Location = New System.Drawing.Point(64, 33)
        Me.dtpTermo.Name = "dtpTermo"
        Me.dtpTermo.Size = New System.Drawing.Size(96, 21)
        Me.dtpTermo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(21, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Inicio"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(21, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Termo"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGuardar
        '
        Me.btnGuardar.BackColor = System.Drawing.Color.White
        Me.btnGuardar.CustomTemplate = "BtImprime_Style"
        Me.btnGuardar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGuardar.Location = New System.Drawing.Point(325, 20)
        Me.btnGuardar.Name = "btnGuardar"
        Me.btnGuardar.Size = New System.Drawing.Size(23, 25)
        Me.btnGuardar.TabIndex = 0
        Me.btnGuardar.Text = "G"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(180, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Nº de minutos por tempo"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBox1
        '
        Me.TextBox1.AllowDrag = False
        Me.TextBox1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(194, 32)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 2
        Me.TextBox1.Text = "45"
        Me.TextBox1.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'JEscolheIntervaloDeDatas
        '
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnGuardar)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpTermo)
        Me.Controls.Add(Me.dtpInicio)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(363, 69)
        Me.Text = "OPÇÕES DE IMPRESSÃO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dtpInicio As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents dtpTermo As Gizmox.WebGUI.Forms.DateTimePicker
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents btnGuardar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TextBox1 As Gizmox.WebGUI.Forms.TextBox

End Class
