<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSumario_Horas
    Inherits InovarMais.Core.Web.FormBase

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Ele pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Label6 As Gizmox.WebGUI.Forms.Label
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim FlowLayoutPanel1 As Gizmox.WebGUI.Forms.FlowLayoutPanel
        Dim Label1 As Gizmox.WebGUI.Forms.Label
        Dim Label2 As Gizmox.WebGUI.Forms.Label
        Me.txtData = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.lblNumeroSumario = New Gizmox.WebGUI.Forms.Label()
        Me.btAnexos = New Gizmox.WebGUI.Forms.Button()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtHoraTermo = New Gizmox.WebGUI.Forms.Label()
        Me.PAManual = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Me.txtHoraInicio = New Gizmox.WebGUI.Forms.Label()
        Me.txtTextoSumario = New Gizmox.WebGUI.Forms.TextBox()
        Me.lblNomeModulo = New Gizmox.WebGUI.Forms.Label()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Me.btRecuperar = New Gizmox.WebGUI.Forms.Button()
        Me.lblProfessor = New Gizmox.WebGUI.Forms.Label()
        Me.PATempos = New Gizmox.WebGUI.Forms.Panel()
        Me.cmbTempos = New Gizmox.WebGUI.Forms.ComboBox()
        Me.cmbProfessor = New Gizmox.WebGUI.Forms.ComboBox()
        Label6 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        FlowLayoutPanel2 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        FlowLayoutPanel1 = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Label1 = New Gizmox.WebGUI.Forms.Label()
        Label2 = New Gizmox.WebGUI.Forms.Label()
        FlowLayoutPanel2.SuspendLayout()
        FlowLayoutPanel1.SuspendLayout()
        Me.PAManual.SuspendLayout()
        Me.PATempos.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.Location = New System.Drawing.Point(183, 0)
        Label6.Margin = New Gizmox.WebGUI.Forms.Padding(50, 0, 0, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(74, 23)
        Label6.TabIndex = 0
        Label6.Text = "Hora Termo"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.Location = New System.Drawing.Point(3, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(74, 23)
        Label5.TabIndex = 0
        Label5.Text = "Hora Início"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FlowLayoutPanel2
        '
        FlowLayoutPanel2.BorderStyle = CType(3, Gizmox.WebGUI.Forms.BorderStyle)
        FlowLayoutPanel2.Controls.Add(Label3)
        FlowLayoutPanel2.Controls.Add(Me.txtData)
        FlowLayoutPanel2.Location = New System.Drawing.Point(20, 42)
        FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        FlowLayoutPanel2.Size = New System.Drawing.Size(171, 25)
        FlowLayoutPanel2.TabIndex = 3
        FlowLayoutPanel2.WrapContents = False
        '
        'Label3
        '
        Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.Location = New System.Drawing.Point(3, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(46, 23)
        Label3.TabIndex = 0
        Label3.Text = "Data"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtData
        '
        Me.txtData.AllowDrag = False
        Me.txtData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtData.CustomStyle = "Masked"
        Me.txtData.ForeColor = System.Drawing.Color.DimGray
        Me.txtData.Location = New System.Drawing.Point(55, 3)
        Me.txtData.Mask = "##-##-####"
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(87, 20)
        Me.txtData.TabIndex = 6
        Me.txtData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'FlowLayoutPanel1
        '
        FlowLayoutPanel1.BorderStyle = CType(3, Gizmox.WebGUI.Forms.BorderStyle)
        FlowLayoutPanel1.Controls.Add(Label1)
        FlowLayoutPanel1.Controls.Add(Me.lblNumeroSumario)
        FlowLayoutPanel1.Location = New System.Drawing.Point(20, 110)
        FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        FlowLayoutPanel1.Size = New System.Drawing.Size(302, 25)
        FlowLayoutPanel1.TabIndex = 3
        FlowLayoutPanel1.WrapContents = False
        '
        'Label1
        '
        Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(3, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(70, 23)
        Label1.TabIndex = 0
        Label1.Text = "Sumário nº"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNumeroSumario
        '
        Me.lblNumeroSumario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumeroSumario.Location = New System.Drawing.Point(79, 0)
        Me.lblNumeroSumario.Name = "lblNumeroSumario"
        Me.lblNumeroSumario.Size = New System.Drawing.Size(88, 23)
        Me.lblNumeroSumario.TabIndex = 0
        Me.lblNumeroSumario.Text = "NºAutomático"
        Me.lblNumeroSumario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.Location = New System.Drawing.Point(0, 2)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(74, 23)
        Label2.TabIndex = 0
        Label2.Text = "Tempos"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btAnexos
        '
        Me.btAnexos.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.btAnexos.BackColor = System.Drawing.Color.White
        Me.btAnexos.CustomTemplate = "BtAnexar_Style"
        Me.btAnexos.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btAnexos.ForeColor = System.Drawing.Color.Blue
        Me.btAnexos.Location = New System.Drawing.Point(328, 279)
        Me.btAnexos.Name = "btAnexos"
        Me.btAnexos.Size = New System.Drawing.Size(23, 25)
        Me.btAnexos.TabIndex = 8
        Me.btAnexos.Text = "A"
        Me.ToolTip1.SetToolTip(Me.btAnexos, "Inserir Anexos")
        '
        'btGravar
        '
        Me.btGravar.Anchor = Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.Blue
        Me.btGravar.Location = New System.Drawing.Point(351, 279)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 7
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'txtHoraTermo
        '
        Me.txtHoraTermo.BackColor = System.Drawing.Color.White
        Me.txtHoraTermo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtHoraTermo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHoraTermo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtHoraTermo.ForeColor = System.Drawing.Color.Blue
        Me.txtHoraTermo.Location = New System.Drawing.Point(257, 0)
        Me.txtHoraTermo.Name = "txtHoraTermo"
        Me.txtHoraTermo.Size = New System.Drawing.Size(59, 21)
        Me.txtHoraTermo.TabIndex = 6
        Me.txtHoraTermo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PAManual
        '
        Me.PAManual.BorderStyle = CType(3, Gizmox.WebGUI.Forms.BorderStyle)
        Me.PAManual.Controls.Add(Label5)
        Me.PAManual.Controls.Add(Me.txtHoraInicio)
        Me.PAManual.Controls.Add(Label6)
        Me.PAManual.Controls.Add(Me.txtHoraTermo)
        Me.PAManual.Location = New System.Drawing.Point(20, 74)
        Me.PAManual.Name = "PAManual"
        Me.PAManual.Size = New System.Drawing.Size(354, 25)
        Me.PAManual.TabIndex = 3
        Me.PAManual.WrapContents = False
        '
        'txtHoraInicio
        '
        Me.txtHoraInicio.BackColor = System.Drawing.Color.White
        Me.txtHoraInicio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtHoraInicio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtHoraInicio.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtHoraInicio.ForeColor = System.Drawing.Color.Blue
        Me.txtHoraInicio.Location = New System.Drawing.Point(83, 0)
        Me.txtHoraInicio.Name = "txtHoraInicio"
        Me.txtHoraInicio.Size = New System.Drawing.Size(59, 21)
        Me.txtHoraInicio.TabIndex = 6
        Me.txtHoraInicio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTextoSumario
        '
        Me.txtTextoSumario.AllowDrag = False
        Me.txtTextoSumario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtTextoSumario.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtTextoSumario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTextoSumario.ForeColor = System.Drawing.Color.DimGray
        Me.txtTextoSumario.Location = New System.Drawing.Point(20, 135)
        Me.txtTextoSumario.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtTextoSumario.Multiline = True
        Me.txtTextoSumario.Name = "txtTextoSumario"
        Me.txtTextoSumario.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtTextoSumario.Size = New System.Drawing.Size(354, 116)
        Me.txtTextoSumario.TabIndex = 4
        '
        'lblNomeModulo
        '
        Me.lblNomeModulo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeModulo.Location = New System.Drawing.Point(17, 9)
        Me.lblNomeModulo.Name = "lblNomeModulo"
        Me.lblNomeModulo.Size = New System.Drawing.Size(357, 23)
        Me.lblNomeModulo.TabIndex = 5
        Me.lblNomeModulo.Text = "Nome da Área"
        Me.lblNomeModulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btRecuperar
        '
        Me.btRecuperar.BackColor = System.Drawing.Color.White
        Me.btRecuperar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btRecuperar.ForeColor = System.Drawing.Color.Blue
        Me.btRecuperar.Location = New System.Drawing.Point(351, 110)
        Me.btRecuperar.Name = "btRecuperar"
        Me.btRecuperar.Size = New System.Drawing.Size(23, 25)
        Me.btRecuperar.TabIndex = 8
        Me.btRecuperar.Text = "R"
        Me.ToolTip1.SetToolTip(Me.btRecuperar, "Recuperar Sumário")
        '
        'lblProfessor
        '
        Me.lblProfessor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProfessor.Location = New System.Drawing.Point(20, 251)
        Me.lblProfessor.Name = "lblProfessor"
        Me.lblProfessor.Size = New System.Drawing.Size(354, 23)
        Me.lblProfessor.TabIndex = 9
        Me.lblProfessor.Text = "Professor"
        Me.lblProfessor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProfessor.Visible = False
        '
        'PATempos
        '
        Me.PATempos.Controls.Add(Me.cmbTempos)
        Me.PATempos.Controls.Add(Label2)
        Me.PATempos.Location = New System.Drawing.Point(20, 73)
        Me.PATempos.Name = "PATempos"
        Me.PATempos.Size = New System.Drawing.Size(354, 29)
        Me.PATempos.TabIndex = 10
        '
        'cmbTempos
        '
        Me.cmbTempos.AllowDrag = False
        Me.cmbTempos.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbTempos.FormattingEnabled = True
        Me.cmbTempos.Location = New System.Drawing.Point(79, 4)
        Me.cmbTempos.Name = "cmbTempos"
        Me.cmbTempos.Size = New System.Drawing.Size(143, 21)
        Me.cmbTempos.TabIndex = 1
        '
        'cmbProfessor
        '
        Me.cmbProfessor.DropDownStyle = Gizmox.WebGUI.Forms.ComboBoxStyle.DropDownList
        Me.cmbProfessor.FormattingEnabled = True
        Me.cmbProfessor.Location = New System.Drawing.Point(20, 282)
        Me.cmbProfessor.Name = "cmbProfessor"
        Me.cmbProfessor.Size = New System.Drawing.Size(302, 21)
        Me.cmbProfessor.TabIndex = 11
        '
        'JSumario_Horas
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.cmbProfessor)
        Me.Controls.Add(Me.btAnexos)
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(Me.lblProfessor)
        Me.Controls.Add(Me.btRecuperar)
        Me.Controls.Add(Me.txtTextoSumario)
        Me.Controls.Add(FlowLayoutPanel1)
        Me.Controls.Add(Me.lblNomeModulo)
        Me.Controls.Add(FlowLayoutPanel2)
        Me.Controls.Add(Me.PATempos)
        Me.Controls.Add(Me.PAManual)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(395, 314)
        Me.Text = "INSERIR SUMÁRIO"
        FlowLayoutPanel2.ResumeLayout(False)
        FlowLayoutPanel1.ResumeLayout(False)
        Me.PAManual.ResumeLayout(False)
        Me.PATempos.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblNumeroSumario As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtTextoSumario As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents btAnexos As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblNomeModulo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtHoraTermo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtHoraInicio As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents btRecuperar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents lblProfessor As Gizmox.WebGUI.Forms.Label
    Friend WithEvents PATempos As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents cmbTempos As Gizmox.WebGUI.Forms.ComboBox
    Friend WithEvents PAManual As Gizmox.WebGUI.Forms.FlowLayoutPanel
    Friend WithEvents cmbProfessor As Gizmox.WebGUI.Forms.ComboBox
End Class
