<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuTurmas
    Inherits InovarMais.Core.Web.UserControlBase

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.TabTurmas = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabCurriculosNew = New Gizmox.WebGUI.Forms.TabPage()
        Me.tabMatriculas = New Gizmox.WebGUI.Forms.TabPage()
        Me.tabAvaliacao = New Gizmox.WebGUI.Forms.TabPage()
        Me.tabCargaHorariaProfessor = New Gizmox.WebGUI.Forms.TabPage()
        Me.MenuCurriculosNew1 = New EducacaoFormacaoAdultos.MenuCurriculosNew()
        Me.MenuTurmasMatriculas1 = New EducacaoFormacaoAdultos.MenuTurmasMatriculas()
        Me.MenuTurmasAvaliacao1 = New EducacaoFormacaoAdultos.MenuTurmasAvaliacao()
        Me.MenuCargaHoraria1 = New EducacaoFormacaoAdultos.MenuCargaHoraria()
        CType(Me.TabTurmas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTurmas.SuspendLayout()
        Me.tabCurriculosNew.SuspendLayout()
        Me.tabMatriculas.SuspendLayout()
        Me.tabAvaliacao.SuspendLayout()
        Me.tabCargaHorariaProfessor.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabTurmas
        '
        Me.TabTurmas.Controls.Add(Me.tabCurriculosNew)
        Me.TabTurmas.Controls.Add(Me.tabMatriculas)
        Me.TabTurmas.Controls.Add(Me.tabAvaliacao)
        Me.TabTurmas.Controls.Add(Me.tabCargaHorariaProfessor)
        Me.TabTurmas.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.TabTurmas.Location = New System.Drawing.Point(0, 0)
        Me.TabTurmas.Name = "TabTurmas"
        Me.TabTurmas.SelectedIndex = 0
        Me.TabTurmas.Size = New System.Drawing.Size(1000, 382)
        Me.TabTurmas.TabIndex = 0
        '
        'tabCurriculosNew
        '
        Me.tabCurriculosNew.BackColor = System.Drawing.Color.White
        Me.tabCurriculosNew.Controls.Add(Me.MenuCurriculosNew1)
        Me.tabCurriculosNew.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabCurriculosNew.Location = New System.Drawing.Point(0, 0)
        Me.tabCurriculosNew.Name = "tabCurriculosNew"
        Me.tabCurriculosNew.Size = New System.Drawing.Size(100, 100)
        Me.tabCurriculosNew.TabIndex = 0
        Me.tabCurriculosNew.Text = "Currículos"
        '
        'tabMatriculas
        '
        Me.tabMatriculas.BackColor = System.Drawing.Color.White
        Me.tabMatriculas.Controls.Add(Me.MenuTurmasMatriculas1)
        Me.tabMatriculas.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabMatriculas.Location = New System.Drawing.Point(4, 22)
        Me.tabMatriculas.Name = "tabMatriculas"
        Me.tabMatriculas.Size = New System.Drawing.Size(192, 74)
        Me.tabMatriculas.TabIndex = 1
        Me.tabMatriculas.Text = "Matrículas"
        '
        'tabAvaliacao
        '
        Me.tabAvaliacao.BackColor = System.Drawing.Color.White
        Me.tabAvaliacao.Controls.Add(Me.MenuTurmasAvaliacao1)
        Me.tabAvaliacao.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabAvaliacao.Location = New System.Drawing.Point(0, 0)
        Me.tabAvaliacao.Name = "tabAvaliacao"
        Me.tabAvaliacao.Size = New System.Drawing.Size(100, 100)
        Me.tabAvaliacao.TabIndex = 2
        Me.tabAvaliacao.Text = "Avaliação"
        '
        'tabCargaHorariaProfessor
        '
        Me.tabCargaHorariaProfessor.Controls.Add(Me.MenuCargaHoraria1)
        Me.tabCargaHorariaProfessor.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.tabCargaHorariaProfessor.Location = New System.Drawing.Point(0, 0)
        Me.tabCargaHorariaProfessor.Name = "tabCargaHorariaProfessor"
        Me.tabCargaHorariaProfessor.Size = New System.Drawing.Size(992, 356)
        Me.tabCargaHorariaProfessor.TabIndex = 3
        Me.tabCargaHorariaProfessor.Text = "Carga Horária Professor"
        '
        'MenuCurriculosNew1
        '
        Me.MenuCurriculosNew1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuCurriculosNew1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuCurriculosNew1.Location = New System.Drawing.Point(0, 0)
        Me.MenuCurriculosNew1.Name = "MenuCurriculosNew1"
        Me.MenuCurriculosNew1.Size = New System.Drawing.Size(992, 356)
        Me.MenuCurriculosNew1.TabIndex = 0
        '
        'MenuTurmasMatriculas1
        '
        Me.MenuTurmasMatriculas1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuTurmasMatriculas1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuTurmasMatriculas1.Location = New System.Drawing.Point(0, 0)
        Me.MenuTurmasMatriculas1.Name = "MenuTurmasMatriculas1"
        Me.MenuTurmasMatriculas1.Size = New System.Drawing.Size(992, 371)
        Me.MenuTurmasMatriculas1.TabIndex = 0
        '
        'MenuTurmasAvaliacao1
        '
        Me.MenuTurmasAvaliacao1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuTurmasAvaliacao1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuTurmasAvaliacao1.Location = New System.Drawing.Point(0, 0)
        Me.MenuTurmasAvaliacao1.Name = "MenuTurmasAvaliacao1"
        Me.MenuTurmasAvaliacao1.Size = New System.Drawing.Size(992, 371)
        Me.MenuTurmasAvaliacao1.TabIndex = 0
        '
        'MenuCargaHoraria1
        '
        Me.MenuCargaHoraria1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuCargaHoraria1.Dock = Gizmox.WebGUI.Forms.DockStyle.Fill
        Me.MenuCargaHoraria1.Location = New System.Drawing.Point(0, 0)
        Me.MenuCargaHoraria1.Name = "MenuCargaHoraria1"
        Me.MenuCargaHoraria1.Size = New System.Drawing.Size(992, 356)
        Me.MenuCargaHoraria1.TabIndex = 0
        '
        'MenuTurmas
        '
        Me.Controls.Add(Me.TabTurmas)
        Me.Size = New System.Drawing.Size(1000, 382)
        CType(Me.TabTurmas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTurmas.ResumeLayout(False)
        Me.tabCurriculosNew.ResumeLayout(False)
        Me.tabMatriculas.ResumeLayout(False)
        Me.tabAvaliacao.ResumeLayout(False)
        Me.tabCargaHorariaProfessor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabTurmas As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabMatriculas As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuTurmasMatriculas1 As EducacaoFormacaoAdultos.MenuTurmasMatriculas
    Friend WithEvents tabAvaliacao As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuTurmasAvaliacao1 As EducacaoFormacaoAdultos.MenuTurmasAvaliacao
    Friend WithEvents tabCurriculosNew As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuCurriculosNew1 As EducacaoFormacaoAdultos.MenuCurriculosNew
    Friend WithEvents tabCargaHorariaProfessor As Gizmox.WebGUI.Forms.TabPage
    Friend WithEvents MenuCargaHoraria1 As EducacaoFormacaoAdultos.MenuCargaHoraria

End Class
