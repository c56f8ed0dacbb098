<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInicial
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
        Me.LblFooterCenter = New Gizmox.WebGUI.Forms.Label
        Me.LblApoioCliente = New Gizmox.WebGUI.Forms.Label
        Me.lblVersao = New Gizmox.WebGUI.Forms.Label
        Me.PnlFooter = New Gizmox.WebGUI.Forms.Panel
        Me.btColapsar = New Gizmox.WebGUI.Forms.Button
        Me.Cabecalho = New Gizmox.WebGUI.Forms.Panel
        Me.Cab1 = New EducacaoFormacaoAdultos.Header
        Me.Conteudo = New Gizmox.WebGUI.Forms.Panel
        Me.PnlFooter.SuspendLayout()
        Me.Cabecalho.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblFooterCenter
        '
        Me.LblFooterCenter.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top
        Me.LblFooterCenter.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFooterCenter.ForeColor = System.Drawing.Color.Gainsboro
        Me.LblFooterCenter.Location = New System.Drawing.Point(295, 0)
        Me.LblFooterCenter.Name = "LblFooterCenter"
        Me.LblFooterCenter.Size = New System.Drawing.Size(396, 20)
        Me.LblFooterCenter.TabIndex = 2
        Me.LblFooterCenter.Text = "Galmelio +AZ - Sistemas de Informação© 2015 - Todos os direitos reservados"
        Me.LblFooterCenter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblApoioCliente
        '
        Me.LblApoioCliente.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top
        Me.LblApoioCliente.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblApoioCliente.ForeColor = System.Drawing.Color.White
        Me.LblApoioCliente.Location = New System.Drawing.Point(691, 0)
        Me.LblApoioCliente.Margin = New Gizmox.WebGUI.Forms.Padding(0, 0, 5, 0)
        Me.LblApoioCliente.Name = "LblApoioCliente"
        Me.LblApoioCliente.Size = New System.Drawing.Size(314, 20)
        Me.LblApoioCliente.TabIndex = 1
        Me.LblApoioCliente.Text = "Apoio ao cliente: 200 000 000 | geral@suporte.example"
        Me.LblApoioCliente.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVersao
        '
        Me.lblVersao.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top
        Me.lblVersao.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersao.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblVersao.Location = New System.Drawing.Point(-3, 0)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Padding = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.lblVersao.Size = New System.Drawing.Size(298, 20)
        Me.lblVersao.TabIndex = 0
        Me.lblVersao.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlFooter
        '
        Me.PnlFooter.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.PnlFooter.Controls.Add(Me.LblFooterCenter)
        Me.PnlFooter.Controls.Add(Me.LblApoioCliente)
        Me.PnlFooter.Controls.Add(Me.lblVersao)
        Me.PnlFooter.Dock = Gizmox.WebGUI.Forms.DockStyle.Bottom
        Me.PnlFooter.Location = New System.Drawing.Point(0, 537)
        Me.PnlFooter.Name = "PnlFooter"
        Me.PnlFooter.Size = New System.Drawing.Size(1000, 20)
        Me.PnlFooter.TabIndex = 4
        '
        'btColapsar
        '
        Me.btColapsar.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top
        Me.btColapsar.BackColor = System.Drawing.Color.White
        Me.btColapsar.Location = New System.Drawing.Point(0, 0)
        Me.btColapsar.Name = "btColapsar"
        Me.btColapsar.Size = New System.Drawing.Size(1000, 9)
        Me.btColapsar.TabIndex = 0
        '
        'Cabecalho
        '
        Me.Cabecalho.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Cabecalho.Controls.Add(Me.Cab1)
        Me.Cabecalho.Location = New System.Drawing.Point(0, 9)
        Me.Cabecalho.Name = "Cabecalho"
        Me.Cabecalho.Size = New System.Drawing.Size(1000, 130)
        Me.Cabecalho.TabIndex = 5
        '
        'Cab1
        '
        Me.Cab1.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top
        Me.Cab1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.Cab1.CustomTemplate = "Header"
        Me.Cab1.Location = New System.Drawing.Point(0, 0)
        Me.Cab1.Name = "Cab1"
        Me.Cab1.Size = New System.Drawing.Size(1000, 130)
        Me.Cab1.TabIndex = 0
        '
        'Conteudo
        '
        Me.Conteudo.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.Conteudo.Location = New System.Drawing.Point(0, 139)
        Me.Conteudo.Name = "Conteudo"
        Me.Conteudo.Size = New System.Drawing.Size(1000, 398)
        Me.Conteudo.TabIndex = 5
        '
        'frmInicial
        '
        Me.Controls.Add(Me.Conteudo)
        Me.Controls.Add(Me.Cabecalho)
        Me.Controls.Add(Me.btColapsar)
        Me.Controls.Add(Me.PnlFooter)
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.None
        Me.Size = New System.Drawing.Size(1000, 557)
        Me.Text = "EFA"
        Me.PnlFooter.ResumeLayout(False)
        Me.Cabecalho.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblFooterCenter As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblApoioCliente As Gizmox.WebGUI.Forms.Label
    Friend WithEvents lblVersao As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PnlFooter As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btColapsar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Cabecalho As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents Cab1 As EducacaoFormacaoAdultos.Header
    Friend WithEvents Conteudo As Gizmox.WebGUI.Forms.Panel
End Class
