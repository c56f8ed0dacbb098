' Shows the summaries recorded for a role (only "Mediador" is listed) in one turma, and lets the
' user add, edit and delete them. On load the form registers on the bus. A TurmaSumariosAlterada
' message then sets idTurma and shows the New and Delete buttons only if the turma has no term.
' Clicking the role loads the current teacher's summaries. Edit dialogs raise RefreshMe so the
' list reloads.
Imports EducacaoFormacaoAdultos.Msg
Imports Gizmox.WebGUI.Forms
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core.Bus
Imports InovarMais.Core.Extensions
Imports InovarServices.EducacaoFormacaoAdultos

Public Class MenuSumariosCargos
    Implements IHandle(Of TurmaSumariosAlterada)

    Dim sDocente As New DocenteService
    Dim idTurma As Integer

    Public Sub PopulateForm()
        btNovo.Enabled = False
        PreencheCargos()

    End Sub

    Private Sub PreencheCargos()
        DGCargos.Clear

        DGCargos.Rows.Add("Mediador")
        DGCargos.LastRow.Tag = 1


    End Sub

    Private Sub DGCargos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGCargos.CellClick
        If DGCargos.SkipCellClick(e) Then Exit Sub

        lblTitulo.Text = DGCargos.CurrentRow.Cells(0).Value.ToString

        PreencheSumarios()

        ' Users who are program administrators or EFA coordinators never get New enabled;
        ' PopulateForm disabled it.
        If Not UserHelper.TipoUtilizadorProgramaAdministrador AndAlso Not UserHelper.TipoUtilizadorProgramaCoordenadorEFA Then
            btNovo.Enabled = True
        End If

    End Sub

    Private Sub PreencheSumarios()

        ' Filtered by the logged-in teacher's key and idTurma, which stays 0 until React runs.
        Dim SS As List(Of SumarioCargo) = sDocente.DaListaSumariosCargos(UserHelper.UtilizadorProgramaPKProfessor, idTurma)

        DGSumarios.Clear

        For Each S As SumarioCargo In SS
            DGSumarios.Rows.Add(S.Data.To_ddmmyyyy_ZeroPadded, S.Sumario)
            ' The row keeps its SumarioCargo so editing and deleting can read it back.
            DGSumarios.LastRow.Tag = S
        Next

    End Sub

    Private Sub DGSumarios_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGSumarios.CellDoubleClick
        If DGSumarios.SkipCellClick(e) Then Exit Sub

        ' A turma with a term is read-only, so double-click opens nothing.
        If InovarServices.EducacaoFormacaoAdultos.EFAService.TurmaComTermo(idTurma) Then Exit Sub

        Dim S As SumarioCargo = DGSumarios.CurrentRow.Tag
        Dim F As New JSumarioCargos
        F.PopulateForm(idTurma, S)
        ' The dialog raises RefreshMe after saving, which reloads this grid.
        AddHandler F.RefreshMe, AddressOf PreencheSumarios

        F.ShowDialog()

    End Sub

    Private Sub btNovo_Click(sender As Object, e As EventArgs) Handles btNovo.Click
        Dim F As New JSumarioCargos
        F.PopulateForm(idTurma, Nothing)
        AddHandler F.RefreshMe, AddressOf PreencheSumarios

        F.ShowDialog()
    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        If DGSumarios.CurrentRow Is Nothing Then Exit Sub
        ' Apaga runs only on confirmation and reads the row that is current at that moment.
        MyMsg.YN("Deseja apagar este sumário?", AddressOf Apaga)

    End Sub

    Private Sub Apaga()
        Dim S As SumarioCargo = DGSumarios.CurrentRow.Tag

        sDocente.ApagaSumarioCargos(S.Pk_SumarioCargo)
        PreencheSumarios()
    End Sub

    Public ReadOnly Property Identity As String Implements IHandle(Of TurmaSumariosAlterada).Identity
        Get
            ' The session id keys this form's bus subscription.
            Return MyBase.SessionId
        End Get
    End Property

    Public Sub React(message As TurmaSumariosAlterada) Implements IHandle(Of TurmaSumariosAlterada).React
        idTurma = message.Pk_Turma
        btNovo.Visible = Not EFAService.TurmaComTermo(idTurma)
        btApagar.Visible = btNovo.Visible

    End Sub

    Private Sub MenuSumariosCargos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Until this registration, React never runs and idTurma stays 0.
        Bus.Register(Me)

    End Sub
End Class
