<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConteudoClausula
    Inherits InovarMais.Core.Web.UserControlBase

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Web Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.LblNomeClausula = New Gizmox.WebGUI.Forms.Label()
        Me.LblTituloClausula = New Gizmox.WebGUI.Forms.Label()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.Splitter1 = New Gizmox.WebGUI.Forms.Splitter()
        Me.txtDescricaoClausula = New Gizmox.WebGUI.Forms.TextBox()
        Me.TableLayoutPanel1 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(11, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(631, 25)
        Label1.TabIndex = 2
        Label1.Text = "Descrição"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.BackgroundImageLayout = Gizmox.WebGUI.Forms.ImageLayout.None
        Me.Panel1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(236, 233, 216))
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Controls.Add(Me.BtGravar)
        Me.Panel1.CustomTemplate = "PanelPopUp"
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(656, 27)
        Me.Panel1.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.FlowLayoutPanel1.Controls.Add(Me.LblNomeClausula)
        Me.FlowLayoutPanel1.Controls.Add(Me.LblTituloClausula)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Left
        Me.FlowLayoutPanel1.ForeColor = System.Drawing.Color.White
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(626, 27)
        Me.FlowLayoutPanel1.TabIndex = 4
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'LblNomeClausula
        '
        Me.LblNomeClausula.AutoSize = True
        Me.LblNomeClausula.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblNomeClausula.ForeColor = System.Drawing.Color.White
        Me.LblNomeClausula.Location = New System.Drawing.Point(3, 0)
        Me.LblNomeClausula.Margin = New Gizmox.WebGUI.Forms.Padding(7, 6, 0, 0)
        Me.LblNomeClausula.Name = "LblNomeClausula"
        Me.LblNomeClausula.Size = New System.Drawing.Size(0, 13)
        Me.LblNomeClausula.TabIndex = 2
        Me.LblNomeClausula.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTituloClausula
        '
        Me.LblTituloClausula.AutoSize = True
        Me.LblTituloClausula.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTituloClausula.ForeColor = System.Drawing.Color.White
        Me.LblTituloClausula.Location = New System.Drawing.Point(9, 0)
        Me.LblTituloClausula.Margin = New Gizmox.WebGUI.Forms.Padding(0, 6, 0, 0)
        Me.LblTituloClausula.Name = "LblTituloClausula"
        Me.LblTituloClausula.Size = New System.Drawing.Size(0, 13)
        Me.LblTituloClausula.TabIndex = 3
        Me.LblTituloClausula.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Enabled = False
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.Blue
        Me.BtGravar.Location = New System.Drawing.Point(632, 1)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 1
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar Cláusula")
        '
        'Splitter1
        '
        Me.Splitter1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 27)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(656, 3)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'txtDescricaoClausula
        '
        Me.txtDescricaoClausula.AllowDrag = False
        Me.txtDescricaoClausula.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtDescricaoClausula.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtDescricaoClausula.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.txtDescricaoClausula.ForeColor = System.Drawing.Color.DimGray
        Me.txtDescricaoClausula.Location = New System.Drawing.Point(11, 28)
        Me.txtDescricaoClausula.Multiline = True
        Me.txtDescricaoClausula.Name = "txtDescricaoClausula"
        Me.txtDescricaoClausula.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtDescricaoClausula.Size = New System.Drawing.Size(631, 181)
        Me.txtDescricaoClausula.TabIndex = 3
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 637.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 8.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtDescricaoClausula, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Label1, 1, 0)
        Me.TableLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 30)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(656, 224)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'ConteudoClausula
        '
        Me.BackColor = System.Drawing.Color.Silver
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.Panel1)
        Me.Size = New System.Drawing.Size(656, 254)
        Me.Panel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents Splitter1 As Gizmox.WebGUI.Forms.Splitter
    Friend WithEvents txtDescricaoClausula As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents LblTituloClausula As Gizmox.WebGUI.Forms.Label
    Friend WithEvents LblNomeClausula As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TableLayoutPanel1 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
End Class
