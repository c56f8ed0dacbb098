<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JSumarioCargos
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Gestor de Componentes
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtHoraTermo = New Gizmox.WebGUI.Forms.Label()
        Me.txtHoraInicio = New Gizmox.WebGUI.Forms.Label()
        Me.txtData = New Gizmox.WebGUI.Forms.MaskedTextBox()
        Me.btGravar = New Gizmox.WebGUI.Forms.Button()
        Me.txtTextoSumario = New Gizmox.WebGUI.Forms.TextBox()
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip()
        Dim FlowLayoutPanel4 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim Label3 As Gizmox.WebGUI.Forms.Label
        Dim Label6 As Gizmox.WebGUI.Forms.Label = New Gizmox.WebGUI.Forms.Label()
        Dim FlowLayoutPanel3 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Dim Label5 As Gizmox.WebGUI.Forms.Label
        Dim FlowLayoutPanel2 As Gizmox.WebGUI.Forms.FlowLayoutPanel = New Gizmox.WebGUI.Forms.FlowLayoutPanel()
        Label3 = New Gizmox.WebGUI.Forms.Label()
        Label5 = New Gizmox.WebGUI.Forms.Label()
        FlowLayoutPanel4.SuspendLayout()
        FlowLayoutPanel3.SuspendLayout()
        FlowLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel4
        '
        FlowLayoutPanel4.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel4.Controls.Add(Label6)
        FlowLayoutPanel4.Controls.Add(Me.txtHoraTermo)
        FlowLayoutPanel4.Location = New System.Drawing.Point(197, 44)
        FlowLayoutPanel4.Name = "FlowLayoutPanel6"
        FlowLayoutPanel4.Size = New System.Drawing.Size(171, 25)
        FlowLayoutPanel4.TabIndex = 3
        FlowLayoutPanel4.WrapContents = False
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.Location = New System.Drawing.Point(3, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(74, 23)
        Label6.TabIndex = 0
        Label6.Text = "Hora Termo"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHoraTermo
        '
        Me.txtHoraTermo.BackColor = System.Drawing.Color.White
        Me.txtHoraTermo.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtHoraTermo.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Underlined
        Me.txtHoraTermo.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtHoraTermo.ForeColor = System.Drawing.Color.DimGray
        Me.txtHoraTermo.Location = New System.Drawing.Point(83, 0)
        Me.txtHoraTermo.Name = "txtHoraTermo"
        Me.txtHoraTermo.Size = New System.Drawing.Size(59, 21)
        Me.txtHoraTermo.TabIndex = 6
        Me.txtHoraTermo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlowLayoutPanel3
        '
        FlowLayoutPanel3.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel3.Controls.Add(Label5)
        FlowLayoutPanel3.Controls.Add(Me.txtHoraInicio)
        FlowLayoutPanel3.Location = New System.Drawing.Point(197, 13)
        FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        FlowLayoutPanel3.Size = New System.Drawing.Size(171, 25)
        FlowLayoutPanel3.TabIndex = 3
        FlowLayoutPanel3.WrapContents = False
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
        'txtHoraInicio
        '
        Me.txtHoraInicio.BackColor = System.Drawing.Color.White
        Me.txtHoraInicio.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtHoraInicio.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Underlined
        Me.txtHoraInicio.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.txtHoraInicio.ForeColor = System.Drawing.Color.DimGray
        Me.txtHoraInicio.Location = New System.Drawing.Point(83, 0)
        Me.txtHoraInicio.Name = "txtHoraInicio"
        Me.txtHoraInicio.Size = New System.Drawing.Size(59, 21)
        Me.txtHoraInicio.TabIndex = 6
        Me.txtHoraInicio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FlowLayoutPanel2
        '
        FlowLayoutPanel2.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Inset
        FlowLayoutPanel2.Controls.Add(Label3)
        FlowLayoutPanel2.Controls.Add(Me.txtData)
        FlowLayoutPanel2.Location = New System.Drawing.Point(20, 13)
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
        Me.txtData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Underlined
        Me.txtData.CustomStyle = "Masked"
        Me.txtData.ForeColor = System.Drawing.Color.DimGray
        Me.txtData.Location = New System.Drawing.Point(55, 3)
        Me.txtData.Mask = "##-##-####"
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(87, 20)
        Me.txtData.TabIndex = 6
        Me.txtData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'btGravar
        '
        Me.btGravar.Anchor = CType((Gizmox.WebGUI.Forms.AnchorStyles.Top Or Gizmox.WebGUI.Forms.AnchorStyles.Right), Gizmox.WebGUI.Forms.AnchorStyles)
        Me.btGravar.BackColor = System.Drawing.Color.White
        Me.btGravar.CustomTemplate = "BtGravar_Style"
        Me.btGravar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btGravar.ForeColor = System.Drawing.Color.Blue
        Me.btGravar.Location = New System.Drawing.Point(351, 164)
        Me.btGravar.Name = "btGravar"
        Me.btGravar.Size = New System.Drawing.Size(23, 25)
        Me.btGravar.TabIndex = 7
        Me.btGravar.Text = "G"
        Me.ToolTip1.SetToolTip(Me.btGravar, "Gravar")
        '
        'txtTextoSumario
        '
        Me.txtTextoSumario.AllowDrag = False
        Me.txtTextoSumario.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.Gray)
        Me.txtTextoSumario.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.None
        Me.txtTextoSumario.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTextoSumario.ForeColor = System.Drawing.Color.DimGray
        Me.txtTextoSumario.Location = New System.Drawing.Point(20, 78)
        Me.txtTextoSumario.Margin = New Gizmox.WebGUI.Forms.Padding(5, 0, 0, 0)
        Me.txtTextoSumario.Multiline = True
        Me.txtTextoSumario.Name = "txtTextoSumario"
        Me.txtTextoSumario.ScrollBars = Gizmox.WebGUI.Forms.ScrollBars.Vertical
        Me.txtTextoSumario.Size = New System.Drawing.Size(354, 81)
        Me.txtTextoSumario.TabIndex = 4
        '
        'JSumarioCargos
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(CType(3, Short))
        Me.Controls.Add(Me.btGravar)
        Me.Controls.Add(Me.txtTextoSumario)
        Me.Controls.Add(FlowLayoutPanel2)
        Me.Controls.Add(FlowLayoutPanel3)
        Me.Controls.Add(FlowLayoutPanel4)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.Size = New System.Drawing.Size(393, 199)
        Me.Text = "INSERIR SUMÁRIO"
        FlowLayoutPanel4.ResumeLayout(False)
        FlowLayoutPanel3.ResumeLayout(False)
        FlowLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btGravar As Gizmox.WebGUI.Forms.Button
    Friend WithEvents txtTextoSumario As Gizmox.WebGUI.Forms.TextBox
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents txtHoraTermo As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtHoraInicio As Gizmox.WebGUI.Forms.Label
    Friend WithEvents txtData As Gizmox.WebGUI.Forms.MaskedTextBox
End Class
