<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConvocatoriaEFA
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the WebGUI Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the WebGUI Form Designer
    'It can be modified using the WebGUI Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As Gizmox.WebGUI.Forms.DataGridViewCellStyle = New Gizmox.WebGUI.Forms.DataGridViewCellStyle()
        Me.txtNumAta = New Gizmox.WebGUI.Forms.TextBox()
        Me.Label6 = New Gizmox.WebGUI.Forms.Label()
        Me.btnSend = New Gizmox.WebGUI.Forms.Button()
        Me.BtGravar = New Gizmox.WebGUI.Forms.Button()
        Me.Lbl = New Gizmox.WebGUI.Forms.Label()
        Me.Label3 = New Gizmox.WebGUI.Forms.Label()
        Me.Label1 = New Gizmox.WebGUI.Forms.Label()
        Me.Label2 = New Gizmox.WebGUI.Forms.Label()
        Me.TableLayoutPanel2 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.TableLayoutPanel3 = New Gizmox.WebGUI.Forms.TableLayoutPanel()
        Me.cmbPresidente = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbSecretario = New Gizmox.WebGUI.Forms.ComboBox()
        Me.FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.ckbEncerrada = New Gizmox.WebGUI.Forms.CheckBox()
        Me.FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtData = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.txtHora = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel()
        Me.btApagarTrabalho = New Gizmox.WebGUI.Forms.Button()
        Me.btNovoTrabalho = New Gizmox.WebGUI.Forms.Button()
        Me.DGOrdemTrabalhos = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtOrdem = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Label5 = New Gizmox.WebGUI.Forms.Label()
        Me.BtNovo = New Gizmox.WebGUI.Forms.Button()
        Me.BtApagar = New Gizmox.WebGUI.Forms.Button()
        Me.DGOutrosElemtosActa = New Gizmox.WebGUI.Forms.DataGridView()
        Me.dgtDisciplina = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.dgtProfessor = New Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox1 = New Gizmox.WebGUI.Forms.GroupBox()
        Me.Label4 = New Gizmox.WebGUI.Forms.Label()
        Me.TxtTextoActa = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.cmbSala = New Gizmox.WebGUI.Forms.ComboBox()
        Dim Panel2 As Gizmox.WebGUI.Forms.Panel = New Gizmox.WebGUI.Forms.Panel()
        Panel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGOrdemTrabalhos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGOutrosElemtosActa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Panel2.BackColor = System.Drawing.Color.DarkGray
        Panel2.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(216, Byte), Integer)))
        Panel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Panel2.Controls.Add(Me.txtNumAta)
        Panel2.Controls.Add(Me.Label6)
        Panel2.Controls.Add(Me.btnSend)
        Panel2.Controls.Add(Me.BtGravar)
        Panel2.Controls.Add(Me.Lbl)
        Panel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Panel2.Location = New System.Drawing.Point(0, 0)
        Panel2.Name = "Panel2"
        Panel2.Size = New System.Drawing.Size(735, 27)
        Panel2.TabIndex = 0
        '
        'txtNumAta
        '
        Me.txtNumAta.AllowDrag = False
        Me.txtNumAta.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtNumAta.Location = New System.Drawing.Point(550, 4)
        Me.txtNumAta.Name = "txtNumAta"
        Me.txtNumAta.Size = New System.Drawing.Size(126, 20)
        Me.txtNumAta.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(500, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 20)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Nº Ata"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSend
        '
        Me.btnSend.BackColor = System.Drawing.Color.White
        Me.btnSend.Enabled = False
        Me.btnSend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSend.ForeColor = System.Drawing.Color.Blue
        Me.btnSend.Location = New System.Drawing.Point(688, 1)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(23, 25)
        Me.btnSend.TabIndex = 2
        Me.btnSend.Text = "E"
        Me.ToolTip1.SetToolTip(Me.btnSend, "Enviar convocatória para todos os professores da turma")
        '
        'BtGravar
        '
        Me.BtGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtGravar.BackColor = System.Drawing.Color.White
        Me.BtGravar.CustomTemplate = "BtGravar_Style"
        Me.BtGravar.Enabled = False
        Me.BtGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtGravar.ForeColor = System.Drawing.Color.Blue
        Me.BtGravar.Location = New System.Drawing.Point(711, 1)
        Me.BtGravar.Name = "BtGravar"
        Me.BtGravar.Size = New System.Drawing.Size(23, 25)
        Me.BtGravar.TabIndex = 1
        Me.BtGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.BtGravar, "Gravar Convocatória")
        '
        'Lbl
        '
        Me.Lbl.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.None
        Me.Lbl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl.ForeColor = System.Drawing.Color.White
        Me.Lbl.Location = New System.Drawing.Point(21, 1)
        Me.Lbl.Name = "Lbl"
        Me.Lbl.Size = New System.Drawing.Size(110, 25)
        Me.Lbl.TabIndex = 0
        Me.Lbl.Text = "CONVOCATÓRIA"
        Me.Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(6, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 21)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Secretário"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Data/Hora"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(6, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Presidente"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 420.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 290.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox3, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.GroupBox1, 1, 5)
        Me.TableLayoutPanel2.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 27)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 7
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(735, 322)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 4
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 3.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New Gizmox.WebGUI.Forms.ColumnStyle(Gizmox.WebGUI.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label3, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label1, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label2, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.cmbPresidente, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.cmbSecretario, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.FlowLayoutPanel1, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.FlowLayoutPanel2, 2, 0)
        Me.TableLayoutPanel3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New Gizmox.WebGUI.Forms.RowStyle(Gizmox.WebGUI.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(414, 94)
        Me.TableLayoutPanel3.TabIndex = 5
        '
        'cmbPresidente
        '
        Me.cmbPresidente.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbPresidente.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.TableLayoutPanel3.SetColumnSpan(Me.cmbPresidente, 2)
        Me.cmbPresidente.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbPresidente.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbPresidente.Enabled = False
        Me.cmbPresidente.ForeColor = System.Drawing.Color.DimGray
        Me.cmbPresidente.Location = New System.Drawing.Point(81, 33)
        Me.cmbPresidente.Name = "cmbPresidente"
        Me.cmbPresidente.Size = New System.Drawing.Size(342, 21)
        Me.cmbPresidente.TabIndex = 0
        '
        'cmbSecretario
        '
        Me.cmbSecretario.Anchor = CType(((Gizmox.WebGUI.Forms.AnchorStyles.Top _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.cmbSecretario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.TableLayoutPanel3.SetColumnSpan(Me.cmbSecretario, 2)
        Me.cmbSecretario.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.cmbSecretario.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbSecretario.Enabled = False
        Me.cmbSecretario.ForeColor = System.Drawing.Color.DimGray
        Me.cmbSecretario.Location = New System.Drawing.Point(81, 63)
        Me.cmbSecretario.Name = "cmbSecretario"
        Me.cmbSecretario.Size = New System.Drawing.Size(342, 21)
        Me.cmbSecretario.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.FlowLayoutPanel1.Controls.Add(Me.ckbEncerrada)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmbSala)
        Me.FlowLayoutPanel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(201, 3)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(210, 24)
        Me.FlowLayoutPanel1.TabIndex = 0
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'ckbEncerrada
        '
        Me.ckbEncerrada.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.ckbEncerrada.Enabled = False
        Me.ckbEncerrada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckbEncerrada.ForeColor = System.Drawing.Color.Blue
        Me.ckbEncerrada.Location = New System.Drawing.Point(10, 2)
        Me.ckbEncerrada.Margin = New Gizmox.WebGUI.Forms.Padding(10, 2, 0, 0)
        Me.ckbEncerrada.Name = "ckbEncerrada"
        Me.ckbEncerrada.Size = New System.Drawing.Size(107, 24)
        Me.ckbEncerrada.TabIndex = 0
        Me.ckbEncerrada.Text = "Encerrada"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.FlowLayoutPanel2.Controls.Add(Me.txtData)
        Me.FlowLayoutPanel2.Controls.Add(Me.txtHora)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(81, 3)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(114, 24)
        Me.FlowLayoutPanel2.TabIndex = 0
        Me.FlowLayoutPanel2.WrapContents = False
        '
        'txtData
        '
        Me.txtData.AllowDrag = False
        Me.txtData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtData.CustomStyle = "Masked"
        Me.txtData.Enabled = False
        Me.txtData.ForeColor = System.Drawing.Color.DimGray
        Me.txtData.Location = New System.Drawing.Point(3, 3)
        Me.txtData.Mask = "##-##-####"
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(70, 20)
        Me.txtData.TabIndex = 0
        Me.txtData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtData, "Data da Convocatória")
        '
        'txtHora
        '
        Me.txtHora.AllowDrag = False
        Me.txtHora.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.LightSteelBlue)
        Me.txtHora.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHora.CustomStyle = "Masked"
        Me.txtHora.ForeColor = System.Drawing.Color.DimGray
        Me.txtHora.Location = New System.Drawing.Point(3, 29)
        Me.txtHora.Margin = New Gizmox.WebGUI.Forms.Padding(3, 0, 0, 0)
        Me.txtHora.Mask = "##:##"
        Me.txtHora.Name = "txtHora"
        Me.txtHora.Size = New System.Drawing.Size(39, 20)
        Me.txtHora.TabIndex = 0
        Me.txtHora.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtHora, "Hora da Convocatória")
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Solid
        Me.Panel1.Controls.Add(Me.btApagarTrabalho)
        Me.Panel1.Controls.Add(Me.btNovoTrabalho)
        Me.Panel1.Controls.Add(Me.DGOrdemTrabalhos)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(443, 8)
        Me.Panel1.Name = "Panel1"
        Me.TableLayoutPanel2.SetRowSpan(Me.Panel1, 3)
        Me.Panel1.Size = New System.Drawing.Size(284, 199)
        Me.Panel1.TabIndex = 0
        '
        'btApagarTrabalho
        '
        Me.btApagarTrabalho.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btApagarTrabalho.BackColor = System.Drawing.Color.White
        Me.btApagarTrabalho.CustomTemplate = "BtApagar_Style"
        Me.btApagarTrabalho.Enabled = False
        Me.btApagarTrabalho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagarTrabalho.ForeColor = System.Drawing.Color.Blue
        Me.btApagarTrabalho.Location = New System.Drawing.Point(266, 1)
        Me.btApagarTrabalho.Name = "btApagarTrabalho"
        Me.btApagarTrabalho.Size = New System.Drawing.Size(23, 25)
        Me.btApagarTrabalho.TabIndex = 2
        Me.btApagarTrabalho.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagarTrabalho, "Apagar Ordem de Trabalhos")
        '
        'btNovoTrabalho
        '
        Me.btNovoTrabalho.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btNovoTrabalho.BackColor = System.Drawing.Color.White
        Me.btNovoTrabalho.CustomTemplate = "BtAdicionar_Style"
        Me.btNovoTrabalho.Enabled = False
        Me.btNovoTrabalho.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNovoTrabalho.ForeColor = System.Drawing.Color.Blue
        Me.btNovoTrabalho.Location = New System.Drawing.Point(244, 1)
        Me.btNovoTrabalho.Name = "btNovoTrabalho"
        Me.btNovoTrabalho.Size = New System.Drawing.Size(23, 25)
        Me.btNovoTrabalho.TabIndex = 1
        Me.btNovoTrabalho.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btNovoTrabalho, "Adicionar Ordem de Trabalhos")
        '
        'DGOrdemTrabalhos
        '
        Me.DGOrdemTrabalhos.AllowDrag = False
        Me.DGOrdemTrabalhos.AllowUserToAddRows = False
        Me.DGOrdemTrabalhos.AllowUserToDeleteRows = False
        Me.DGOrdemTrabalhos.AllowUserToResizeColumns = False
        Me.DGOrdemTrabalhos.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle4.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGOrdemTrabalhos.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGOrdemTrabalhos.BackgroundColor = System.Drawing.Color.White
        Me.DGOrdemTrabalhos.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGOrdemTrabalhos.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGOrdemTrabalhos.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle5.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGOrdemTrabalhos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DGOrdemTrabalhos.ColumnHeadersHeight = 26
        Me.DGOrdemTrabalhos.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtOrdem})
        Me.DGOrdemTrabalhos.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGOrdemTrabalhos.Location = New System.Drawing.Point(0, 0)
        Me.DGOrdemTrabalhos.Name = "DGOrdemTrabalhos"
        Me.DGOrdemTrabalhos.RowHeadersVisible = False
        Me.DGOrdemTrabalhos.RowHeadersWidth = 50
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle6.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGOrdemTrabalhos.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGOrdemTrabalhos.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGOrdemTrabalhos.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGOrdemTrabalhos.Size = New System.Drawing.Size(284, 199)
        Me.DGOrdemTrabalhos.TabIndex = 0
        Me.DGOrdemTrabalhos.UseInternalPaging = False
        '
        'dgtOrdem
        '
        Me.dgtOrdem.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle1.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 20, 0)
        Me.dgtOrdem.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgtOrdem.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtOrdem.HeaderText = "Ordem de Trabalhos"
        Me.dgtOrdem.Name = "dgtOrdem"
        Me.dgtOrdem.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtOrdem.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtOrdem.Width = 292
        '
        'GroupBox3
        '
        Me.GroupBox3.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.BtNovo)
        Me.GroupBox3.Controls.Add(Me.BtApagar)
        Me.GroupBox3.Controls.Add(Me.DGOutrosElemtosActa)
        Me.GroupBox3.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GroupBox3.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.White
        Me.GroupBox3.Location = New System.Drawing.Point(8, 113)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(414, 94)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(13, -1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Outros Elementos"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtNovo
        '
        Me.BtNovo.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtNovo.BackColor = System.Drawing.Color.White
        Me.BtNovo.CustomTemplate = "BtAdicionar_Style"
        Me.BtNovo.Enabled = False
        Me.BtNovo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtNovo.ForeColor = System.Drawing.Color.Blue
        Me.BtNovo.Location = New System.Drawing.Point(370, 21)
        Me.BtNovo.Name = "BtNovo"
        Me.BtNovo.Size = New System.Drawing.Size(23, 25)
        Me.BtNovo.TabIndex = 1
        Me.BtNovo.Text = "+"
        Me.ToolTip1.SetToolTip(Me.BtNovo, "Adicionar Elemento")
        '
        'BtApagar
        '
        Me.BtApagar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.BtApagar.BackColor = System.Drawing.Color.White
        Me.BtApagar.CustomTemplate = "BtApagar_Style"
        Me.BtApagar.Enabled = False
        Me.BtApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtApagar.ForeColor = System.Drawing.Color.Blue
        Me.BtApagar.Location = New System.Drawing.Point(393, 21)
        Me.BtApagar.Name = "BtApagar"
        Me.BtApagar.Size = New System.Drawing.Size(23, 25)
        Me.BtApagar.TabIndex = 1
        Me.BtApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.BtApagar, "Apagar Elemento")
        '
        'DGOutrosElemtosActa
        '
        Me.DGOutrosElemtosActa.AllowDrag = False
        Me.DGOutrosElemtosActa.AllowUserToAddRows = False
        Me.DGOutrosElemtosActa.AllowUserToDeleteRows = False
        Me.DGOutrosElemtosActa.AllowUserToResizeColumns = False
        Me.DGOutrosElemtosActa.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGOutrosElemtosActa.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGOutrosElemtosActa.BackgroundColor = System.Drawing.Color.White
        Me.DGOutrosElemtosActa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.WhiteSmoke)
        Me.DGOutrosElemtosActa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.DGOutrosElemtosActa.CellBorderStyle = Gizmox.WebGUI.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle3.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = Gizmox.WebGUI.Forms.DataGridViewTriState.[True]
        Me.DGOutrosElemtosActa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGOutrosElemtosActa.ColumnHeadersHeight = 26
        Me.DGOutrosElemtosActa.Columns.AddRange(New Gizmox.WebGUI.Forms.DataGridViewColumn() {Me.dgtDisciplina, Me.dgtProfessor})
        Me.DGOutrosElemtosActa.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.DGOutrosElemtosActa.Location = New System.Drawing.Point(3, 17)
        Me.DGOutrosElemtosActa.Name = "DGOutrosElemtosActa"
        Me.DGOutrosElemtosActa.RowHeadersVisible = False
        Me.DGOutrosElemtosActa.RowHeadersWidth = 50
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle7.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.DimGray
        Me.DGOutrosElemtosActa.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGOutrosElemtosActa.RowTemplate.DefaultCellStyle.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        Me.DGOutrosElemtosActa.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.DGOutrosElemtosActa.SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGOutrosElemtosActa.Size = New System.Drawing.Size(408, 74)
        Me.DGOutrosElemtosActa.TabIndex = 0
        Me.DGOutrosElemtosActa.UseInternalPaging = False
        '
        'dgtDisciplina
        '
        Me.dgtDisciplina.AutoSizeMode = Gizmox.WebGUI.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = Gizmox.WebGUI.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle8.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 3, 0)
        Me.dgtDisciplina.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgtDisciplina.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtDisciplina.HeaderText = "Disciplina"
        Me.dgtDisciplina.Name = "dgtDisciplina"
        Me.dgtDisciplina.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtDisciplina.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtDisciplina.Width = 205
        '
        'dgtProfessor
        '
        DataGridViewCellStyle9.FormatProvider = New System.Globalization.CultureInfo("pt-PT")
        DataGridViewCellStyle9.Padding = New Gizmox.WebGUI.Forms.Padding(3, 0, 20, 0)
        Me.dgtProfessor.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgtProfessor.DefaultHeaderCellType = GetType(Gizmox.WebGUI.Forms.DataGridViewColumnHeaderCell)
        Me.dgtProfessor.HeaderText = "Professor"
        Me.dgtProfessor.Name = "dgtProfessor"
        Me.dgtProfessor.Resizable = Gizmox.WebGUI.Forms.DataGridViewTriState.[False]
        Me.dgtProfessor.SortMode = Gizmox.WebGUI.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgtProfessor.Width = 207
        '
        'GroupBox1
        '
        Me.GroupBox1.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TableLayoutPanel2.SetColumnSpan(Me.GroupBox1, 3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TxtTextoActa)
        Me.GroupBox1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.GroupBox1.FlatStyle = Gizmox.WebGUI.Forms.FlatStyle.Flat
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.White
        Me.GroupBox1.Location = New System.Drawing.Point(8, 218)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(719, 96)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(13, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Ata"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtTextoActa
        '
        Me.TxtTextoActa.AllowDrag = False
        Me.TxtTextoActa.Anchor = CType((((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Bottom) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Left) _
                    Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.TxtTextoActa.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.TxtTextoActa.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.TxtTextoActa.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(2)
        Me.TxtTextoActa.ForeColor = System.Drawing.Color.DimGray
        Me.TxtTextoActa.Location = New System.Drawing.Point(8, 18)
        Me.TxtTextoActa.Multiline = True
        Me.TxtTextoActa.Name = "TxtTextoActa"
        Me.TxtTextoActa.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.TxtTextoActa.Size = New System.Drawing.Size(702, 70)
        Me.TxtTextoActa.TabIndex = 0
        '
        'cmbSala
        '
        Me.cmbSala.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbSala.FormattingEnabled = True
        Me.cmbSala.Location = New System.Drawing.Point(117, 0)
        Me.cmbSala.Name = "cmbSala"
        Me.cmbSala.Size = New System.Drawing.Size(99, 21)
        Me.cmbSala.TabIndex = 0
        '
        'ConvocatoriaEFA
        '
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Panel2)
        Me.Size = New System.Drawing.Size(735, 349)
        Panel2.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGOrdemTrabalhos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGOutrosElemtosActa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DGOrdemTrabalhos As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtOrdem As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtApagar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents BtNovo As Gizmox.WebGUI.Forms.Button
    Friend WithEvents DGOutrosElemtosActa As Gizmox.WebGUI.Forms.DataGridView
    Friend WithEvents dgtDisciplina As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgtProfessor As Gizmox.WebGUI.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents btApagarTrabalho As Gizmox.WebGUI.Forms.Button
    Friend WithEvents btNovoTrabalho As Gizmox.WebGUI.Forms.Button
    Friend WithEvents cmbPresidente As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents cmbSecretario As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents txtData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents txtHora As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents ckbEncerrada As Gizmox.WebGUI.Forms.CheckBox
    Friend WithEvents btnSend As Gizmox.WebGUI.Forms.Button
    Friend WithEvents TxtTextoActa As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents GroupBox3 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents GroupBox1 As Gizmox.WebGUI.Forms.GroupBox
    Friend WithEvents Label3 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label1 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label2 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Lbl As Gizmox.WebGUI.Forms.Label
    Friend WithEvents TableLayoutPanel2 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As Gizmox.WebGUI.Forms.TableLayoutPanel
    Friend WithEvents FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents Label5 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents Label4 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtNumAta As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents Label6 As Gizmox.WebGUI.Forms.Label
    Friend WithEvents cmbSala As Gizmox.WebGUI.Forms.ComboBox
End Class
