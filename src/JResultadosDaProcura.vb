Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports InovarServices.GLOBAL_
Imports Gizmox.WebGUI.Common
Public Class JResultadosDaProcura
    Inherits FormBase
    Dim ServicoAluno As New AlunoService
    Public Event EscolheuElemento(Processo As Integer, NomeAluno As String, Pk_Aluno As Integer)
    Public NumeroRegistos As Integer
    Public TextoProcura As String
    Public TodosOsAlunos As Boolean
    Dim Inicio As Boolean
    Public PesquisarNumero As Boolean
    Public Sub PopulateForm()
        PreencheAlunos()


    End Sub
    'Preenche alunos.
    Private Sub PreencheAlunos()
        ' An empty search text or a set Inicio flag leaves the grid empty and NumeroRegistos
        ' unchanged.
        If TextoProcura = "" Or Me.Inicio Then Exit Sub

        Dim Apagar As Boolean = False

        'Pesquisa por número
        If PesquisarNumero = False And Len(TextoProcura) < 3 Then
            ' This warns and stops; the search does not run with the short text.
            MyMsg.W("Atenção!" & vbCrLf + "O critério de pesquisa tem poucos caracteres (minímo de três caracteres).")
            Exit Sub
        End If
        Dim tblAlunos = ServicoAluno.DaListaAlunosProcuraDataTable(UserHelper.IDDaEscola, TodosOsAlunos, PesquisarNumero, TextoProcura, UserHelper.AnoLectivoInteiro)
        ' NumeroRegistos holds the count even when the grid is never filled, for example 0 when
        ' nothing matches.
        NumeroRegistos = tblAlunos.Rows.Count
        'Se não existir nenhum aluno, não faz nada!
        If tblAlunos.Rows.Count = 0 Then
            Exit Sub
        End If
        ' Exactly one match skips the grid, and its processo, Nome and PK_Aluno values go straight
        ' to the event.
        If tblAlunos.Rows.Count = 1 Then
            Dim numProcesso As Integer = CInt(tblAlunos.Rows(0).Item("processo"))
            Dim nomeAluno As String = CStr(tblAlunos.Rows(0).Item("Nome"))
            Dim PkAluno As Integer = CInt(tblAlunos.Rows(0).Item("PK_Aluno"))

            RaiseAlunoSelecionado(numProcesso, nomeAluno, PkAluno)
            Exit Sub
        End If

        Dim ds As New DataSet

        Dim view As DataView = tblAlunos.DefaultView
        ' Sorting the view by Nome and copying it with ToTable gives a table already in name
        ' order.
        view.Sort = "Nome"

        ds.Tables.Add(view.ToTable())
        Me.DGResultadosPesquisa.AutoGenerateColumns = False

        Me.DGResultadosPesquisa.Sort(Me.DGResultadosPesquisa.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        'adicionar as colunas definidas.

        Me.DGResultadosPesquisa.DataSource = ds.Tables(0)


    End Sub

    Private Sub RaiseAlunoSelecionado(processo As Integer, nome As String, PkAluno As Integer)
        ' Close and Dispose run before the event, so handlers get the values only as arguments.
        Me.Close()
        Me.Dispose()
        RaiseEvent EscolheuElemento(processo, nome, PkAluno)
    End Sub

    Private Sub DGResultadosPesquisa_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGResultadosPesquisa.CellDoubleClick
        If Me.DGResultadosPesquisa.SkipCellClick(e) = True Then Exit Sub

        ' Cells 0, 1 and 5 are read as process number, name and student key, so reordering the
        ' grid columns changes what is sent.
        RaiseAlunoSelecionado(CInt(DGResultadosPesquisa.CurrentRow.Cells(0).Value), DGResultadosPesquisa.CurrentRow.Cells(1).Value.ToString, CInt(DGResultadosPesquisa.CurrentRow.Cells(5).Value))
    End Sub

    Private Sub BtFechar_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

End Class
