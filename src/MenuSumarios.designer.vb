<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuSumarios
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
        Me.TabControl1 = New Gizmox.WebGUI.Forms.TabControl
        Me.TabPage1 = New Gizmox.WebGUI.Forms.TabPage
        Me.TabPage2 = New Gizmox.WebGUI.Forms.TabPage
        Me.TabPage3 = New Gizmox.WebGUI.Forms.TabPage
        Me.MenuSumariosAulas1 = New EducacaoFormacaoAdultos.MenuSumariosAulas
        Me.MenuSumariosCargos1 = New EducacaoFormacaoAdultos.MenuSumariosCargos
        Me.MenuAnaliseFaltas1 = New EducacaoFormacaoAdultos.MenuAnaliseFaltas
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1000, 382)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.MenuSumariosAulas1)
        Me.TabPage1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(192, 74)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Aulas"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.MenuSumariosCargos1)
        Me.TabPage2.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(992, 356)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Cargos"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.MenuAnaliseFaltas1)
        Me.TabPage3.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TabPage3.Location = New System.Drawing.Point(0, 0)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(992, 356)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Consulta"
        '
        'MenuSumariosAulas1
        '
        Me.MenuSumariosAulas1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuSumariosAulas1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MenuSumariosAulas1.Location = New System.Drawing.Point(3, 3)
        Me.MenuSumariosAulas1.Name = "MenuSumariosAulas1"
        Me.MenuSumariosAulas1.Size = New System.Drawing.Size(986, 350)
        Me.MenuSumariosAulas1.TabIndex = 0
        '
        'MenuSumariosCargos1
        '
        Me.MenuSumariosCargos1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuSumariosCargos1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MenuSumariosCargos1.Location = New System.Drawing.Point(0, 0)
        Me.MenuSumariosCargos1.Name = "MenuSumariosCargos1"
        Me.MenuSumariosCargos1.Size = New System.Drawing.Size(992, 356)
        Me.MenuSumariosCargos1.TabIndex = 0
        '
        'MenuAnaliseFaltas1
        '
        Me.MenuAnaliseFaltas1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuAnaliseFaltas1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MenuAnaliseFaltas1.Location = New System.Drawing.Point(0, 0)
        Me.MenuAnaliseFaltas1.Name = "MenuAnaliseFaltas1"
        Me.MenuAnaliseFaltas1.Size = New System.Drawing.Size(992, 356)
        Me.MenuAnaliseFaltas1.TabIndex = 0
        '
        'MenuSumarios
        '
        Me.Controls.Add(Me.TabControl1)
        Me.Size = New System.Drawing.Size(1000, 382)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuSumariosAulas1 As EducacaoFormacaoAdultos.MenuSumariosAulas
    Friend WithEvents TabControl1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents TabPage1 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents TabPage2 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuSumariosCargos1 As EducacaoFormacaoAdultos.MenuSumariosCargos
    Friend WithEvents TabPage3 As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuAnaliseFaltas1 As EducacaoFormacaoAdultos.MenuAnaliseFaltas

End Class
