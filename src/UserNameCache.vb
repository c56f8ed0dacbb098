' Keeps a process-wide map from user id to display name, loaded on the first lookup or on
' AddUserNameToCache. Professor names linked to users are read through the data layer, then a
' MySQL table supplies the names of users without such a link. Lookups of unknown ids give an
' empty string, and RestartUsers reloads the whole map.
Imports SubSonic
Imports InovarDal
Imports InovarDal.DALIDENT
Imports InovarServices
Imports InovarServices.GLOBAL_
Imports System.Configuration
Imports InovarMais.Core.Extensions.Data

Public Class UserNameCache
    ''' <summary>
    ''' Keys are compared as boxed objects, so an Int32 id and a Long id with the same value are
    ''' different keys.
    ''' </summary>
    Private Shared hash As Dictionary(Of Object, String)

    Public Shared Sub AddUserNameToCache(id As Object, name As String)
        If hash Is Nothing Then
            FillHash()
        End If
        If hash.ContainsKey(id) Then
            hash(id) = name
        Else
            hash.Add(id, name)
        End If
    End Sub

    Public Shared ReadOnly Property GetUserFullName(id As Object) As String
        Get
            If hash Is Nothing Then
                FillHash()
            End If

            ' Unknown ids yield "" rather than Nothing or an exception.
            If hash.ContainsKey(id) = False Then Return ""

            Return hash(id)
        End Get
    End Property

    Private Shared Sub FillHash()
        ' The names are gathered apart and the cache replaced only when every query has run:
        ' readers meanwhile keep the previous names, and a failed query leaves the cache as it
        ' was, so an unset one is filled again on the next lookup.
        Dim nomes As New Dictionary(Of Object, String)

        ' A user linked to several professors appears once per link, and the last row read wins
        ' below.
        Dim dt = DB.Select(LigacaoUtilizadorProfessor.Columns.Fk_Utilizador, Professor.Columns.Nome).
                          From(LigacaoUtilizadorProfessor.Schema).
                          InnerJoin(Professor.Pk_ProfessorColumn, LigacaoUtilizadorProfessor.Fk_ProfessorColumn).
                          ExecuteDataSet.Tables(0)

        Dim connectionString As String = ConfigurationManager.AppSettings("ConexaoUtilizadores")
        ' Users already named by a professor are excluded, so the second source cannot overwrite
        ' their names.
        Dim query As String = "SELECT * FROM NomesUtilizadores WHERE NOT(FK_Utilizador IN " & UtilService.BuildIN(dt.Distinct(Of Int32)(LigacaoUtilizadorProfessor.Columns.Fk_Utilizador), "") & ")"

        ' The loop reads Fk_Utilizador and Nome, so the second table must have those column names.
        dt.Merge(GetData(connectionString, query))

        For Each row As DataRow In dt.Rows
            nomes(row("Fk_Utilizador")) = CStr(row("Nome"))
        Next
        hash = nomes
    End Sub

    Private Shared Function GetData(connectionString As String, query As String) As DataTable
        Dim dataset As New DataSet()
        Dim adapter As New MySqlConnector.MySqlDataAdapter(query, connectionString)
        adapter.Fill(dataset)

        Return dataset.Tables(0)
    End Function

    ''' <summary>
    ''' Unlike AddUserNameToCache, this does nothing while the map is unloaded, since the next fill
    ''' reads the stored names anyway.
    ''' </summary>
    Public Shared Sub AddItem(IDUtilizador As Object, Nome As String)
        If Not hash Is Nothing Then
            hash(IDUtilizador) = Nome
        End If
    End Sub

    Public Shared Sub RemoveItem(IDUtilizador As Object)
        If Not hash Is Nothing Then
            hash.Remove(IDUtilizador)
        End If
    End Sub

    Public Shared Sub RestartUsers()
        FillHash()
    End Sub


End Class
