<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JDadosCertificacao
    Inherits InovarMais.Core.Web.FormBase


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
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Me.btnApagar = New Gizmox.WebGUI.Forms.Button
        Me.btGravar = New Gizmox.WebGUI.Forms.Button
        Me.txtAvaliacaoDescritiva = New Gizmox.WebGUI.Forms.TextBox
        Me.lblData = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Label1 = New Gizmox.WebGUI.Forms.Label
        Label2 = New Gizmox.WebGUI.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(21, 10)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(46, 23)
        Label1.TabIndex = 3
        Label1.Text = "Data"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.Location = New System.Drawing.Point(21, 40)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(127, 23)
        Label2.TabIndex = 4
        Label2.Text = "Avaliação Descritiva"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnApagar
        '
        Me.btnApagar.BackColor = System.Drawing.Color.White
        Me.btnApagar.CustomTemplate = "BtApagar_Style"
        Me.btnApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApagar.ForeColor = System.Drawing.Color.Blue
        Me.btnApagar.Location = New System.Drawing.Point(296, 150)
        Me.btnApagar.Name = "btnApagar"
        Me.btnApagar.Size = New System.Drawing.Size(23, 25)
        Me.btnApagar.TabIndex = 0
        Me.btnApagar.Text = "A"
        Me.ToolTip1.SetToolTip(Me.btnApagar, "Apagar")
        '
        'btGravar
        '
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.Blue
        Me.btGravar.Location = New System.Drawing.Point(319, 150)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 0
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'txtAvaliacaoDescritiva
        '
        Me.txtAvaliacaoDescritiva.AllowDrag = False
        Me.txtAvaliacaoDescritiva.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtAvaliacaoDescritiva.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtAvaliacaoDescritiva.ForeColor = System.Drawing.Color.DimGray
        Me.txtAvaliacaoDescritiva.Location = New System.Drawing.Point(21, 66)
        Me.txtAvaliacaoDescritiva.Multiline = True
        Me.txtAvaliacaoDescritiva.Name = "txtAvaliacaoDescritiva"
        Me.txtAvaliacaoDescritiva.Size = New System.Drawing.Size(321, 81)
        Me.txtAvaliacaoDescritiva.TabIndex = 6
        '
        'lblData
        '
        Me.lblData.AllowDrag = False
        Me.lblData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.lblData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lblData.CustomStyle = "Masked"
        Me.lblData.ForeColor = System.Drawing.Color.DimGray
        Me.lblData.Location = New System.Drawing.Point(73, 12)
        Me.lblData.Mask = "##-##-####"
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(100, 20)
        Me.lblData.TabIndex = 7
        Me.lblData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'JDadosCertificacao
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(Me.btnApagar)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.txtAvaliacaoDescritiva)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Label1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(362, 185)
        Me.Text = "DADOS CERTIFICAÇÃO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtAvaliacaoDescritiva As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btnApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
End Class
