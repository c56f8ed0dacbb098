' A page header user control shows the school logo and name, a picker of classes (turmas) and the
' chosen student's name and photo. On Load it registers with the bus for new-class and
' student-chosen messages, and PopulateForm then sets the images and fills the class combo.
' Picking a class publishes a TurmaSumariosAlterada message, a NovaTurma message refills the
' combo, and an AlunoEscolhido message updates the name label and photo. The Envia flag is shared
' by the combo-filling routine and the selection handler so that rebinding the combo publishes
' nothing.
Imports System.Web.HttpContext
Imports System.Web.HttpServerUtility
Imports System.Web.HttpApplication
Imports System.Web.HttpSessionState
Imports System.Web.HttpRequest
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Dialogs
Imports Gizmox.WebGUI.Common.Resources
Imports System.Collections.Generic
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarMais.Core.Web.Components
Imports InovarMais.Core.Context
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarServices.GLOBAL_
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarDal
Imports System.Data


Public Class EntradaProfessor
    Inherits InovarMais.Core.Web.UserControlBase
    Implements InovarMais.Core.Bus.IHandle(Of Msg.AlunoEscolhido)
    Implements InovarMais.Core.Bus.IHandle(Of Msg.NovaTurma)

#Region "Declarations"
    ''' <summary>
    ''' Envia is false only while the combo is being rebound, so change events raised by setting
    ''' DataSource or SelectedItem are ignored.
    ''' </summary>
    Private Envia As Boolean
    Dim sAluno As AlunoService = New AlunoService()
#End Region

#Region "Methods"

    Public Sub PopulateForm()

        Me.picboxFotografia.BackgroundImage = MyResources.GetImage(MyResourcesImages.LogoUser)
        Me.PbLogoHeader.Image = MyResources.GetImage(MyResourcesImages.LogoHeader)
        Me.lblNomeEscola.Text = UserHelper.EscolaNomeEscola
        Call PreencheComboTurmas()

    End Sub

    ''' <summary>
    ''' The user type decides the list: teachers get only their own classes, administrators and EFA
    ''' coordinators get all classes, and consultation users get the consultation set. Any other
    ''' user type exits before binding, which leaves the combo as it was.
    ''' </summary>
    Private Sub PreencheComboTurmas()
        Dim dtAno As New DataTable
        dtAno.Columns.Add("IDTurma", GetType(Integer))
        dtAno.Columns.Add("Turma", GetType(String))
        dtAno.AcceptChanges()
        Dim oTurmas As List(Of DTOTurma)
        Dim sEFA As New EFAService
        Dim pkTurmas As New List(Of Integer)
        Dim oTurmaColl As New TurmaCollection
        oTurmas = New List(Of DTOTurma)
        If UserHelper.TipoUtilizadorProgramaProfessor Then
            oTurmas = sEFA.DaTurmasDoProfessor(UserHelper.UtilizadorProgramaPKProfessor)
        ElseIf UserHelper.TipoUtilizadorProgramaAdministrador Or
               UserHelper.TipoUtilizadorProgramaCoordenadorEFA Then

            oTurmas = sEFA.DaTurmas()


        ElseIf UserHelper.TipoUtilizadorProgramaConsulta Then
            oTurmas = sEFA.DaTurmasParaConsulta()
        Else
            Exit Sub
        End If

        For Each oTurma As DTOTurma In oTurmas
            If pkTurmas.Contains(oTurma.Pk_Turma) = False Then
                pkTurmas.Add(oTurma.Pk_Turma)
            End If
            ' A closed class (Termo true) is listed as NomeTurma plus " (encerrada)", and an open
            ' class is listed as NomeTurmaSumario.
            If oTurma.Termo Then
                dtAno.Rows.Add(oTurma.Pk_Turma, oTurma.NomeTurma & " (encerrada)")
            Else
                dtAno.Rows.Add(oTurma.Pk_Turma, oTurma.NomeTurmaSumario)
            End If
            dtAno.AcceptChanges()

        Next
        Envia = False
        Me.cmbTurma.DisplayMember = "Turma"
        Me.cmbTurma.ValueMember = "IDTurma"
        Me.cmbTurma.DataSource = dtAno.DefaultView
        ' The selection is cleared after every refill, so the user must pick a class before any
        ' message is sent.
        Me.cmbTurma.SelectedItem = Nothing
        Me.cmbTurma.DropDownWidth = 250
        Envia = True
    End Sub
    Private Sub cmbTurma_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTurma.SelectedValueChanged
        If (Envia) Then
            ' SelectedValue is the IDTurma column. The class and its course are loaded from it to
            ' gather the course type, foreign language, class director and levels that the
            ' published message carries.
            Dim oTurma As New Turma(Me.cmbTurma.SelectedValue)
            Dim oCurso As New Curso(oTurma.Fk_Curso)
            Bus.Publish(New Msg.TurmaSumariosAlterada(Me.SessionId, oTurma.Pk_Turma, oCurso.Profissional, oTurma.LinguaEstrangeira, oTurma.Fk_ProfessorDirectorTurma, oCurso.Niveis))
        End If

    End Sub

    ''' <summary>
    ''' Both handler interfaces use the base control's SessionId as their identity, the same id
    ''' placed on the messages this control publishes.
    ''' </summary>
    Public ReadOnly Property Identity() As String Implements InovarMais.Core.Bus.IHandle(Of Msg.NovaTurma).Identity, InovarMais.Core.Bus.IHandle(Of Msg.AlunoEscolhido).Identity
        Get
            Return MyBase.SessionId
        End Get
    End Property

    Public Sub React(ByVal message As Msg.NovaTurma) Implements InovarMais.Core.Bus.IHandle(Of Msg.NovaTurma).React
        Call PreencheComboTurmas()
    End Sub

    Private Sub EntradaProfessor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The registrations are made on Load, and the two React overloads below are the handlers
        ' that receive these messages.
        Bus.Register(Of Msg.NovaTurma)(Me)
        Bus.Register(Of Msg.AlunoEscolhido)(Me)
    End Sub

    Public Sub React(ByVal message As Msg.AlunoEscolhido) Implements InovarMais.Core.Bus.IHandle(Of Msg.AlunoEscolhido).React
        ' The label shows the chosen student's process number and name, joined by " - ".
        Me.lblNomeProfessor.Text = message.Processo & " - " & message.DadosNovoAluno
        FillFoto(message.pkAluno)
    End Sub


    ''' <summary>
    ''' When the student has no stored photo, the default user image is shown.
    ''' </summary>
    Private Sub FillFoto(pkAluno As Integer)
        ' The stored photo is used only when the service reports that the student has one, and it
        ' is loaded through a DBFileResourceHandle keyed by the student's key.
        If (sAluno.VerificaAlunoTemFoto(pkAluno)) Then
            Me.picboxFotografia.BackgroundImage = New DBFileResourceHandle(pkAluno)
        Else
            Me.picboxFotografia.BackgroundImage = MyResources.GetImage(MyResourcesImages.LogoUser)
        End If
        Me.picboxFotografia.Update()
    End Sub

#End Region

End Class
