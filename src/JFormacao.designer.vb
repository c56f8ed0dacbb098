<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JFormacao
    Inherits Gizmox.WebGUI.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Form Designer
    'It can be modified using the Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblHorasFormacao = New Gizmox.WebGUI.Forms.Label()
        Me.lblHorasFalta = New Gizmox.WebGUI.Forms.Label()
        Me.SuspendLayout()
        '
        'lblHorasFormacao
        '
        Me.lblHorasFormacao.Location = New System.Drawing.Point(9, 9)
        Me.lblHorasFormacao.Name = "lblHorasFormacao"
        Me.lblHorasFormacao.Size = New System.Drawing.Size(228, 19)
        Me.lblHorasFormacao.TabIndex = 0
        Me.lblHorasFormacao.Text = "Label1"
        Me.lblHorasFormacao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblHorasFalta
        '
        Me.lblHorasFalta.Location = New System.Drawing.Point(9, 39)
        Me.lblHorasFalta.Name = "lblHorasFalta"
        Me.lblHorasFalta.Size = New System.Drawing.Size(228, 19)
        Me.lblHorasFalta.TabIndex = 0
        Me.lblHorasFalta.Text = "Label2"
        Me.lblHorasFalta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'JFormacao
        '
        Me.Controls.Add(Me.lblHorasFalta)
        Me.Controls.Add(Me.lblHorasFormacao)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(247, 77)
        Me.Text = "Informação detalhada"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHorasFormacao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblHorasFalta As Gizmox.WebGUI.Forms.Label
End Class
