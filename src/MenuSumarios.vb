' User control for the summaries menu that chooses which tabs to show from the user's type and
' reacts to bus messages when the selected class changes. PopulateForm first hides the lessons
' menu and the roles tab. Consult-only users see only the third tab, which is also selected. Each
' TurmaSumariosAlterada message with a nonzero class key then shows the lessons menu and refreshes
' the roles menu.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common

Public Class MenuSumarios
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarMais.Core.Bus.IHandle(Of EducacaoFormacaoAdultos.Msg.TurmaSumariosAlterada)

    Public Sub PopulateForm()


        MenuSumariosAulas1.Visible = False
        TabPage2.Visible = False

        If UserHelper.TipoUtilizadorProgramaConsulta Then
            TabPage1.Visible = False
            TabPage2.Visible = False
            TabPage3.Visible = True
            TabControl1.SelectedTab = TabPage3

        Else
            TabPage3.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The handler's identity is the session id.
    ''' </summary>
    Public ReadOnly Property Identity As String Implements InovarMais.Core.Bus.IHandle(Of EducacaoFormacaoAdultos.Msg.TurmaSumariosAlterada).Identity
        Get
            Return SessionId
        End Get
    End Property

    Public Sub React(message As Msg.TurmaSumariosAlterada) Implements InovarMais.Core.Bus.IHandle(Of EducacaoFormacaoAdultos.Msg.TurmaSumariosAlterada).React
        ' A class key of 0 leaves every control unchanged.
        If message.Pk_Turma = 0 Then
            Exit Sub
        End If

        Dim docentesserv As New InovarServices.EducacaoFormacaoAdultos.DocenteService

        ' The roles tab is shown or hidden again for each class that is chosen.
        If docentesserv.VerificaSeProfessorEDT(UserHelper.UtilizadorProgramaPKProfessor, message.Pk_Turma) Or UserHelper.TipoUtilizadorProgramaAdministrador Then

            TabPage2.Visible = True
        Else
            TabPage2.Visible = False
        End If

        MenuSumariosAulas1.Visible = True


        MenuSumariosCargos1.PopulateForm()


    End Sub

    Private Sub MenuSumarios_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' React is not registered to receive class-change messages until Load runs.
        Bus.Register(Of Msg.TurmaSumariosAlterada)(Me)
    End Sub
End Class
