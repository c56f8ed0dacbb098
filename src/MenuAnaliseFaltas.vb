' Shows the students of a class and, for the clicked student, their absences in that class. On
' load the control registers itself on the bus. Each TurmaSumariosAlterada message sets _pkTurma,
' refills the student grid and empties the absence grid. A cell click reads the IdentAluno kept in
' the current row's Tag and lists that student's absences.
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarDal.DALIDENT
Imports InovarServices.EducacaoFormacaoAdultos
Imports InovarMais.Core.Extensions

Public Class MenuAnaliseFaltas
    Inherits InovarMais.Core.Web.UserControlBase
    Implements Bus.IHandle(Of Msg.TurmaSumariosAlterada)

    Private sConsulta As New ConsultaService
    ''' <summary>
    ''' Stays 0 until the first React call.
    ''' </summary>
    Private _pkTurma As Integer

#Region "Funções Auxiliares"

    Private Sub PreencheAlunosDaTurma()
        DGAlunos.Clear()
        Dim alunos As IdentAlunoCollection = sConsulta.DaListaAlunosTurma(_pkTurma)
        For Each aluno As IdentAluno In alunos
            DGAlunos.Rows.Add(aluno.Nome, aluno.NumeroProcesso)
            ' Stores the whole student on the row so PreencheFaltasAluno can read its key after
            ' the grid is sorted.
            DGAlunos.LastRow.Tag = aluno
        Next

        DGAlunos.Sort(dgtNome, System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    Private Sub PreencheFaltasAluno()
        Dim aluno As IdentAluno
        aluno = DGAlunos.CurrentRow.Tag
        ' Limits the absences to the current class and sorts them on the summary date column.
        Dim itens = sConsulta.DaAusenciasDoAluno(aluno.Pk_IdentAluno, _pkTurma).Sort(Sumario.Columns.Data, True).ToTable()
        DGFalta.Clear()
        For Each falta As DataRow In itens.Rows
            ' Fills start time, end time, hours absent, and the date as zero-padded day-month-year
            ' text.
            DGFalta.Rows.Add(falta.Item(Sumario.Columns.HoraInicio), falta.Item(Sumario.Columns.HoraFim), falta.Item(Ausencia.Columns.HorasAusencia), CDate(falta.Item(Sumario.Columns.Data)).To_ddmmyyyy_ZeroPadded)
        Next
    End Sub

#End Region

#Region "Implementação da interface IHandle"
    Public ReadOnly Property Identity() As String Implements Bus.IHandle(Of Msg.TurmaSumariosAlterada).Identity
        Get
            Return SessionId
        End Get
    End Property

    Public Sub React(ByVal message As Msg.TurmaSumariosAlterada) Implements Bus.IHandle(Of Msg.TurmaSumariosAlterada).React
        _pkTurma = message.Pk_Turma
        PreencheAlunosDaTurma()
        ' Clears the absences shown for a student of the previous class.
        DGFalta.Clear()
    End Sub
#End Region

    Private Sub MenuAnaliseFaltas_Load(sender As Object, e As EventArgs) Handles Me.Load
        Bus.Register(Me)
    End Sub

    Private Sub DGAlunos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGAlunos.CellClick
        PreencheFaltasAluno()
    End Sub
End Class
