' Shows the school header and the chosen student's details and photo. On Load the control
' registers itself for AlunoEscolhido messages. Each message's React rewrites the name label and
' then calls FillFoto. PopulateForm sets the default image and school name separately.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices.EducacaoFormacaoAdultos

Public Class EntradaAluno
    Inherits UserControlBase
    Implements InovarMais.Core.Bus.IHandle(Of Msg.AlunoEscolhido)

    Public Sub PopulateForm()

        Me.picboxFotografia.BackgroundImage = MyResources.GetImage(MyResourcesImages.LogoUser)
        Me.PbLogoHeaderAluno.Image = MyResources.GetImage(MyResourcesImages.LogoHeader)
        Me.lblNomeEscola.Text = UserHelper.EscolaNomeEscola

    End Sub

    ''' <summary>
    ''' Identity returns the base control's SessionId.
    ''' </summary>
    Public Overloads ReadOnly Property Identity() As String Implements InovarMais.Core.Bus.IHandle(Of Msg.AlunoEscolhido).Identity
        Get
            Return MyBase.SessionId
        End Get
    End Property

    Public Overloads Sub React(message As Msg.AlunoEscolhido) Implements InovarMais.Core.Bus.IHandle(Of Msg.AlunoEscolhido).React

        ' Layout is process and student data, then a blank line, then the text from
        ' EFAService.DaTurmaAluno.
        Me.lblNomeAluno.Text = message.Processo & " - " & message.DadosNovoAluno & vbCrLf & vbCrLf & EFAService.DaTurmaAluno(message.pkAluno)
        Me.FillFoto(message.pkAluno)


    End Sub

    Private sAluno As New InovarServices.GLOBAL_.AlunoService

    Private Sub FillFoto(pkAluno As Integer)

        ' When the student has no photo, the default user image is restored, so a previous
        ' student's photo is not left showing.
        If sAluno.VerificaAlunoTemFoto(pkAluno) Then
            picboxFotografia.BackgroundImage = New DBFileResourceHandle(pkAluno)
        Else
            picboxFotografia.BackgroundImage = MyResources.GetImage(MyResourcesImages.LogoUser)
        End If

        Me.picboxFotografia.Update()

    End Sub

    Private Sub EntradaAluno_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        InovarMais.Core.Bus.Register(Of Msg.AlunoEscolhido)(Me)

    End Sub


End Class
