Imports MySqlConnector
Imports InovarMais.Core.Shared

Namespace MembershipRolesProfiles.RGPD

    Public Enum TipoEntidadeRGPD
        Aluno
        Matricula
        Pai
        Mae
        EncEdu
    End Enum

    ' O aluno (e a matrícula e o encarregado de educação) a que uns dados dizem respeito.
    Public Class IdsAlunoMatricula
        Public ReadOnly IdAluno, IdMatricula, IdEE As Integer, EncEduProprio As Boolean, App As AppItem

        Public Sub New(idAluno As Integer, idMatricula As Integer, idEE As Integer, encEduProprio As Boolean, app As AppItem)
            Me.IdAluno = idAluno : Me.IdMatricula = idMatricula : Me.IdEE = idEE : Me.EncEduProprio = encEduProprio : Me.App = app
        End Sub
    End Class

    ' Uma pessoa num registo: quem acede aos dados (tipo 12, utilizador) ou um titular dos dados. Morada, telefone,
    ' email e processo não se registam.
    Public Class RGPD_LOG_Entidade
        Public ReadOnly Nome, NIF, NumID, Login As String, Id, Tipo As Integer

        Public Sub New(nome As String, nif As String, numID As String, morada As String, telefone As String, email As String, id As Integer, login As String, processo As String, tipo As Integer)
            Me.Nome = nome : Me.NIF = nif : Me.NumID = numID : Me.Id = id : Me.Login = login : Me.Tipo = tipo
        End Sub
    End Class

    ' Um acesso a dados pessoais: quem, de onde, em que módulo e vista, os titulares e o que foi visto (detalhes).
    Public Class RGPD_Log
        Public Property IP As String
        Public Property Modulo As String
        Public Property Vista As String
        Public Property Utilizador As RGPD_LOG_Entidade
        Public Property Titulares As New List(Of RGPD_LOG_Entidade)
        Public Property Detalhes As New List(Of String)

        ' O mesmo registo noutra vista.
        Public Function Clone(vista As String) As RGPD_Log
            Return New RGPD_Log With {.IP = IP, .Modulo = Modulo, .Vista = vista, .Utilizador = Utilizador, .Titulares = New List(Of RGPD_LOG_Entidade)(Titulares),
                .Detalhes = New List(Of String)(Detalhes)}
        End Function

        ' Grava o registo, com a hora de agora, e os seus titulares (RGPD_Log, RGPD_Log_Entidade).
        Public Sub Grava(connectionString As String)
            Using c As New MySqlConnection(connectionString)
                c.Open()
                Dim id = Executa(c, "INSERT INTO RGPD_Log (Data, IP, Modulo, Vista, Utilizador, Login, IdUtilizador, Detalhes) VALUES (NOW(), @p0, @p1, @p2, @p3, @p4, @p5, @p6)",
                                 IP, Modulo, Vista, Utilizador?.Nome, Utilizador?.Login, If(Utilizador?.Id, 0), String.Join("; ", Detalhes))
                For Each t In Titulares
                    Executa(c, "INSERT INTO RGPD_Log_Entidade (Fk_RGPD_Log, Nome, NIF, NumID, IdEntidade, Tipo) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)", id, t.Nome, t.NIF, t.NumID, t.Id, t.Tipo)
                Next
            End Using
        End Sub

        Private Shared Function Executa(c As MySqlConnection, sql As String, ParamArray valores As Object()) As Long
            Using cmd As New MySqlCommand(sql, c)
                For i = 0 To valores.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, If(valores(i), DBNull.Value))
                Next
                cmd.ExecuteNonQuery()
                Return cmd.LastInsertedId
            End Using
        End Function
    End Class

End Namespace
