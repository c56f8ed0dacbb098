<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuGestao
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
        Me.MenuFiltros1 = New EducacaoFormacaoAdultos.MenuFiltros()
        Me.TabControl1 = New Gizmox.WebGUI.Forms.TabControl()
        Me.tabFiltros = New Gizmox.WebGUI.Forms.TabPage()
        Me.TabControl1.SuspendLayout()
        Me.tabFiltros.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuFiltros1
        '
        Me.MenuFiltros1.AutoValidate = Gizmox.WebGUI.Forms.AutoValidate.EnablePreventFocusChange
        Me.MenuFiltros1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.MenuFiltros1.Location = New System.Drawing.Point(3, 3)
        Me.MenuFiltros1.Name = "MenuFiltros1"
        Me.MenuFiltros1.Size = New System.Drawing.Size(972, 318)
        Me.MenuFiltros1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = Gizmox.WebGUI.Forms.TabAlignment.Top
        Me.TabControl1.Controls.Add(Me.tabFiltros)
        Me.TabControl1.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(986, 350)
        Me.TabControl1.TabIndex = 1
        '
        'tabFiltros
        '
        Me.tabFiltros.Controls.Add(Me.MenuFiltros1)
        Me.tabFiltros.Dock = Gizmox.WebGUI.Forms.DockStyle.Top
        Me.tabFiltros.Location = New System.Drawing.Point(4, 22)
        Me.tabFiltros.Name = "tabFiltros"
        Me.tabFiltros.Size = New System.Drawing.Size(978, 324)
        Me.tabFiltros.TabIndex = 0
        Me.tabFiltros.Text = "Filtros"
        '
        'MenuGestao
        '
        Me.Controls.Add(Me.TabControl1)
        Me.Size = New System.Drawing.Size(986, 350)
        Me.TabControl1.ResumeLayout(False)
        Me.tabFiltros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MenuFiltros1 As EducacaoFormacaoAdultos.MenuFiltros
    Friend WithEvents TabControl1 As Gizmox.WebGUI.Forms.TabControl
    Friend WithEvents tabFiltros As Gizmox.WebGUI.Forms.TabPage
End Class
