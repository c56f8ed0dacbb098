<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JInsereData
    Inherits InovarMais.Core.Web.FormBase

    'Form overrides dispose to clean up the component list.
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
        Me.Panel1 = New Gizmox.WebGUI.Forms.Panel
        Me.btApagar = New Gizmox.WebGUI.Forms.Button
        Me.MonthCalendar1 = New Gizmox.WebGUI.Forms.MonthCalendar
        Me.cmdOK = New Gizmox.WebGUI.Forms.Button
        Me.txtData = New Gizmox.WebGUI.Forms.MaskedTextBox
        Me.ToolTip1 = New Gizmox.WebGUI.Forms.ToolTip
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.Clear
        Me.Panel1.Controls.Add(Me.btApagar)
        Me.Panel1.Controls.Add(Me.MonthCalendar1)
        Me.Panel1.Controls.Add(Me.cmdOK)
        Me.Panel1.Controls.Add(Me.txtData)
        Me.Panel1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(199, 210)
        Me.Panel1.TabIndex = 1
        Me.Panel1.Text = "INSERIR DATA"
        '
        'btApagar
        '
        Me.btApagar.BackColor = System.Drawing.Color.White
        Me.btApagar.CustomTemplate = "BtApagar_Style"
        Me.btApagar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btApagar.ForeColor = System.Drawing.Color.Blue
        Me.btApagar.Location = New System.Drawing.Point(120, 9)
        Me.btApagar.Name = "btApagar"
        Me.btApagar.Size = New System.Drawing.Size(23, 21)
        Me.btApagar.TabIndex = 2
        Me.btApagar.Text = "X"
        Me.ToolTip1.SetToolTip(Me.btApagar, "Apagar")
        '
        'MonthCalendar1
        '
        Me.MonthCalendar1.Cursor = Gizmox.WebGUI.Forms.Cursors.Hand
        Me.MonthCalendar1.Location = New System.Drawing.Point(20, 33)
        Me.MonthCalendar1.Name = "MonthCalendar1"
        Me.MonthCalendar1.SelectionEnd = New Date(2009, 1, 22, 0, 0, 0, 0)
        Me.MonthCalendar1.SelectionRange = New Gizmox.WebGUI.Forms.SelectionRange(New Date(2009, 1, 22, 0, 0, 0, 0), New Date(2009, 1, 22, 0, 0, 0, 0))
        Me.MonthCalendar1.SelectionStart = New Date(2009, 1, 22, 0, 0, 0, 0)
        Me.MonthCalendar1.Size = New System.Drawing.Size(157, 155)
        Me.MonthCalendar1.TabIndex = 2
        Me.MonthCalendar1.Value = New Date(2009, 1, 22, 0, 0, 0, 0)
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.White
        Me.cmdOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.Blue
        Me.cmdOK.Location = New System.Drawing.Point(95, 9)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(23, 21)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "OK"
        '
        'txtData
        '
        Me.txtData.AllowDrag = False
        Me.txtData.BorderColor = New Gizmox.WebGUI.Forms.BorderColor(System.Drawing.Color.White)
        Me.txtData.BorderStyle = Gizmox.WebGUI.Forms.BorderStyle.FixedSingle
        Me.txtData.CustomStyle = "Masked"
        Me.txtData.ForeColor = System.Drawing.Color.DimGray
        Me.txtData.Location = New System.Drawing.Point(20, 10)
        Me.txtData.Mask = "##-##-####"
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(69, 20)
        Me.txtData.TabIndex = 0
        Me.txtData.TextAlign = Gizmox.WebGUI.Forms.HorizontalAlignment.Center
        '
        'JInsereData
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderWidth = New Gizmox.WebGUI.Forms.BorderWidth(3)
        Me.Controls.Add(Me.Panel1)
        Me.CustomTemplate = "PopUp"
        Me.FormBorderStyle = Gizmox.WebGUI.Forms.FormBorderStyle.FixedToolWindow
        Me.FormStyle = Gizmox.WebGUI.Forms.FormStyle.Dialog
        Me.Size = New System.Drawing.Size(199, 210)
        Me.StartPosition = Gizmox.WebGUI.Forms.FormStartPosition.CenterParent
        Me.Text = "INSERIR DATA"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Gizmox.WebGUI.Forms.Panel
    Friend WithEvents txtData As Gizmox.WebGUI.Forms.MaskedTextBox
    Friend WithEvents cmdOK As Gizmox.WebGUI.Forms.Button
    Friend WithEvents MonthCalendar1 As Gizmox.WebGUI.Forms.MonthCalendar
    Friend WithEvents ToolTip1 As Gizmox.WebGUI.Forms.ToolTip
    Friend WithEvents btApagar As Gizmox.WebGUI.Forms.Button
End Class
