<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarraImpressoes
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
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
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.btListagemReports = New Gizmox.WebGUI.Forms.Button()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(962, 23)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'btListagemReports
        '
        Me.btListagemReports.BackColor = System.Drawing.Color.White
        Me.btListagemReports.CustomTemplate = "BtImprime_Style"
        Me.btListagemReports.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.btListagemReports.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btListagemReports.ForeColor = System.Drawing.Color.Blue
        Me.btListagemReports.Location = New System.Drawing.Point(975, 0)
        Me.btListagemReports.Name = "btListagemReports"
        Me.btListagemReports.Size = New System.Drawing.Size(25, 25)
        Me.btListagemReports.TabIndex = 1
        Me.btListagemReports.Text = "?"
        '
        'BarraImpressoes
        '
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.btListagemReports)
        Me.CustomTemplate = "BarraImpressao"
        Me.Size = New System.Drawing.Size(1000, 23)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btListagemReports As Gizmox.WebGUI.Forms.Button
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel

End Class
