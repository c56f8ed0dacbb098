' Shows one entry panel at a time inside pnlEntrada in response to menu messages from the bus, and
' handles logging out. On load the control registers itself with Bus and shows EntradaSimples.
' Each MenuClicado message goes through React to BarraMenu_MenuClicked, which hides all three
' panels and then shows the one mapped to the item. A panel is created, populated and added to
' pnlEntrada on first use, then reused by toggling Visible.
Imports Gizmox.WebGUI.Forms
Imports System.Web.Security
Imports InovarMais.Core
Imports InovarMais.Core.Bus
Imports InovarMais.Core.Web
Public Class Header
    Inherits UserControlBase
    Implements IHandle(Of Msg.MenuClicado)

    Dim entradaProfessor As EntradaProfessor
    Dim entradaSimples As EntradaSimples
    Dim entradaAluno As EntradaAluno

    ''' <summary>
    ''' Clears the logon flag, forms authentication and the ASP.NET session, then redirects to
    ''' Inicial.wgx. MyUserLoggedOff is written after Abandon, which ends the session only once the
    ''' request completes.
    ''' </summary>
    Private Sub SaiDoPrograma()
        Me.Session.IsLoggedOn = False
        System.Web.Security.FormsAuthentication.SignOut()
        System.Web.HttpContext.Current.Session.Contents.RemoveAll()
        System.Web.HttpContext.Current.Session.Contents.Abandon()
        System.Web.HttpContext.Current.Session.Clear()
        System.Web.HttpContext.Current.Session.Abandon()
        System.Web.HttpContext.Current.Session.Item("MyUserLoggedOff") = True
        Me.Context.Redirect("Inicial.wgx")
    End Sub

    Private Sub BarraMenu_MenuClicked(item As MenuItem)
        ' Hiding every existing panel first leaves at most one visible after the switch; Sair and
        ' items not listed below leave all of them hidden.
        If entradaProfessor IsNot Nothing Then entradaProfessor.Visible = False
        If entradaSimples IsNot Nothing Then entradaSimples.Visible = False
        If entradaAluno IsNot Nothing Then entradaAluno.Visible = False

        Select Case item
            Case MenuItem.Inicial, MenuItem.Alunos, MenuItem.Turmas
                SetAluno()
            Case MenuItem.Sumarios
                SetProfessor()
            Case MenuItem.Sair
                SaiDoPrograma()
            Case MenuItem.Diversos, MenuItem.Actas, MenuItem.AreaGestao
                SetSimples()
        End Select
    End Sub

    Private Sub SetProfessor()
        ' PopulateForm runs only once per Header instance, so later switches show the panel with
        ' whatever state it already had.
        If entradaProfessor Is Nothing Then
            entradaProfessor = New EntradaProfessor With {
                .Dock = DockStyle.Top
            }
            entradaProfessor.PopulateForm()
            pnlEntrada.Controls.Add(entradaProfessor)
        End If
        entradaProfessor.Visible = True
    End Sub
    Private Sub SetSimples()
        If entradaSimples Is Nothing Then
            entradaSimples = New EntradaSimples With {
                .Dock = DockStyle.Top
            }
            entradaSimples.PopulateForm()
            pnlEntrada.Controls.Add(entradaSimples)
        End If
        entradaSimples.Visible = True
    End Sub
    Private Sub SetAluno()
        If entradaAluno Is Nothing Then
            entradaAluno = New EntradaAluno With {
                .Dock = DockStyle.Top
            }
            entradaAluno.PopulateForm()
            pnlEntrada.Controls.Add(entradaAluno)
        End If
        entradaAluno.Visible = True
    End Sub

    Public ReadOnly Property Identity As String Implements IHandle(Of Msg.MenuClicado).Identity
        Get
            Return SessionId
        End Get
    End Property

    Public Sub React(message As Msg.MenuClicado) Implements IHandle(Of Msg.MenuClicado).React
        BarraMenu_MenuClicked(message.Item)
    End Sub

    Private Sub Header_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Registering first lets later menu messages reach this instance, and EntradaSimples is
        ' the panel shown by default.
        Bus.Register(Me)
        SetSimples()
    End Sub
End Class
