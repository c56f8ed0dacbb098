<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Header
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Forms Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Web Forms Designer
    'It can be modified using the Web Forms Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlEntrada = New Gizmox.WebGUI.Forms.Panel()
        Me.BarraMenu2 = New EducacaoFormacaoAdultos.BarraMenu()
        Me.SuspendLayout()
        '
        'pnlEntrada
        '
        Me.pnlEntrada.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.pnlEntrada.CustomTemplate = "Header"
        Me.pnlEntrada.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.pnlEntrada.Location = New System.Drawing.Point(0, 0)
        Me.pnlEntrada.Name = "pnlEntrada"
        Me.pnlEntrada.Size = New System.Drawing.Size(1000, 105)
        Me.pnlEntrada.TabIndex = 0
        '
        'BarraMenu2
        '
        Me.BarraMenu2.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.BarraMenu2.BackColor = System.Drawing.Color.White
        Me.BarraMenu2.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.BarraMenu2.Location = New System.Drawing.Point(0, 105)
        Me.BarraMenu2.Name = "BarraMenu2"
        Me.BarraMenu2.Size = New System.Drawing.Size(1000, 30)
        Me.BarraMenu2.TabIndex = 0
        '
        'Header
        '
        Me.Controls.Add(Me.pnlEntrada)
        Me.Controls.Add(Me.BarraMenu2)
        Me.CustomTemplate = "Header"
        Me.Size = New System.Drawing.Size(1000, 135)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarraMenu2 As BarraMenu
    Friend WithEvents pnlEntrada As Gizmox.WebGUI.Forms.Panel

End Class
