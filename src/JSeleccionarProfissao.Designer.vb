<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSeleccionarProfissao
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
        Me.btOK = New Gizmox.WebGUI.Forms.Button
        Me.lstExemplos = New Gizmox.WebGUI.Forms.ListBox
        Me.lstProfissao = New Gizmox.WebGUI.Forms.ListBox
        Me.lstClasse = New Gizmox.WebGUI.Forms.ListBox
        Me.txtProc = New Gizmox.WebGUI.Forms.TextBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Dim Label1 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim lblPasso2 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Dim Label3 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(30, 6)
        Label1.Name = "lblProcurar"
        Label1.Size = New System.Drawing.Size(65, 23)
        Label1.TabIndex = 2
        Label1.Text = "Procurar :"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Label2.Location = New System.Drawing.Point(14, 34)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(19, 23)
        Label2.TabIndex = 3
        Label2.Text = "1."
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPasso2
        '
        lblPasso2.Font = New System.Drawing.Font("Tahoma", 9.75!)
        lblPasso2.Location = New System.Drawing.Point(14, 155)
        lblPasso2.Name = "Label1"
        lblPasso2.Size = New System.Drawing.Size(19, 23)
        lblPasso2.TabIndex = 3
        lblPasso2.Text = "2."
        lblPasso2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.Location = New System.Drawing.Point(31, 267)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(73, 23)
        Label3.TabIndex = 3
        Label3.Text = "Exemplos :"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btOK
        '
        Me.btOK.BackColor = System.Drawing.Color.White
        Me.btOK.CustomTemplate = "BtGravar_Style"
        Me.btOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOK.ForeColor = System.Drawing.Color.Blue
        Me.btOK.Location = New System.Drawing.Point(458, 391)
        Me.btOK.Name = "btOK"
        Me.btOK.Size = New System.Drawing.Size(23, 25)
        Me.btOK.TabIndex = 7
        Me.btOK.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btOK, "Gravar")
        '
        'lstExemplos
        '
        Me.lstExemplos.BackColor = System.Drawing.Color.White
        Me.lstExemplos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.lstExemplos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lstExemplos.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lstExemplos.ForeColor = System.Drawing.Color.DimGray
        Me.lstExemplos.Location = New System.Drawing.Point(34, 289)
        Me.lstExemplos.Name = "lstExemplos"
        Me.lstExemplos.SelectionMode = Gizmox.WebGUI.Forms.SelectionMode.MultiExtended
        Me.lstExemplos.Size = New System.Drawing.Size(447, 95)
        Me.lstExemplos.TabIndex = 7
        '
        'lstProfissao
        '
        Me.lstProfissao.BackColor = System.Drawing.Color.White
        Me.lstProfissao.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.lstProfissao.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lstProfissao.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lstProfissao.ForeColor = System.Drawing.Color.DimGray
        Me.lstProfissao.Location = New System.Drawing.Point(34, 157)
        Me.lstProfissao.Name = "lstProfissao"
        Me.lstProfissao.SelectionMode = Gizmox.WebGUI.Forms.SelectionMode.MultiExtended
        Me.lstProfissao.Size = New System.Drawing.Size(447, 108)
        Me.lstProfissao.TabIndex = 7
        '
        'lstClasse
        '
        Me.lstClasse.BackColor = System.Drawing.Color.White
        Me.lstClasse.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.lstClasse.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.lstClasse.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.lstClasse.ForeColor = System.Drawing.Color.DimGray
        Me.lstClasse.Location = New System.Drawing.Point(34, 39)
        Me.lstClasse.Name = "lstClasse"
        Me.lstClasse.SelectionMode = Gizmox.WebGUI.Forms.SelectionMode.MultiExtended
        Me.lstClasse.Size = New System.Drawing.Size(447, 108)
        Me.lstClasse.TabIndex = 7
        '
        'txtProc
        '
        Me.txtProc.AllowDrag = False
        Me.txtProc.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtProc.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtProc.ForeColor = System.Drawing.Color.DimGray
        Me.txtProc.Location = New System.Drawing.Point(98, 9)
        Me.txtProc.Name = "txtProc"
        Me.txtProc.Size = New System.Drawing.Size(161, 20)
        Me.txtProc.TabIndex = 6
        '
        'JSeleccionarProfissao
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.SystemColors.Control)
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(0)
        Me.Controls.Add(Me.lstExemplos)
        Me.Controls.Add(Label1)
        Me.Controls.Add(lblPasso2)
        Me.Controls.Add(Me.lstProfissao)
        Me.Controls.Add(Label2)
        Me.Controls.Add(Me.lstClasse)
        Me.Controls.Add(Label3)
        Me.Controls.Add(Me.txtProc)
        Me.Controls.Add(Me.btOK)
        Me.CustomTemplate = "PopUp"
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(491, 426)
        Me.Text = "SELECIONAR PROFISSÃO"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtProc As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents lstClasse As Gizmox.WebGUI.Forms.ListBox
    Friend WithEvents lstProfissao As Gizmox.WebGUI.Forms.ListBox
    Friend WithEvents lstExemplos As Gizmox.WebGUI.Forms.ListBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip

End Class
