Imports System.Configuration
Imports System.IO
Imports System.Reflection
Imports MySqlConnector
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarTasks

    ' Actualiza as bases de dados: cria as que faltam e aplica-lhes, pela ordem do nome, os scripts
    ' de db/<base>/ (ao lado do programa) ainda não aplicados, que cada base regista em D_Scripts;
    ' no fim regista a versão do programa em D_Versao (EFA) para a escola.
    Public Class BDsUpdater
        ''' <summary>
        ''' The school recorded together with the version in D_Versao.
        ''' </summary>
        Private ReadOnly _idEscola As Integer
        ''' <summary>
        ''' The order in which the listed databases are updated; folders not in this list come after
        ''' them.
        ''' </summary>
        Private ReadOnly _bds As BdItem()

        Public Property Erro As String = ""

        Public Sub New(idEscola As Integer, bds As BdItem())
            _idEscola = idEscola
            _bds = bds
        End Sub

        ' Os argumentos do chamador (0, False) não mudam nada aqui.
        Public Function Run(passo As Integer, silencioso As Boolean) As Boolean
            ' The first failure stops everything: later databases are not updated, the version is
            ' not recorded, and the message goes to Erro.
            Try
                Dim pasta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "db")
                ' Primeiro as bases listadas, pela ordem dada; depois as outras de db/ (Basico,
                ' Destaques, ...), que nenhum outro programa cria aqui.
                Dim nomes = Directory.GetDirectories(pasta).Select(Function(d) Path.GetFileName(d)).OrderBy(Function(n) n, StringComparer.Ordinal)
                ' OrderBy is stable, so folders with the same position keep their ordinal name
                ' order. For example, _bds {Efa, Ident} with folders Basico, Efa and Ident runs
                ' Efa, Ident, then Basico.
                For Each nome In nomes.OrderBy(Function(n) Posicao(n))
                    Aplica(nome, Path.Combine(pasta, nome))
                Next
                ' Reached only when every database has been updated.
                RegistaVersao()
                Return True
            Catch ex As Exception
                Erro = ex.Message
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Folder names match BdItem ignoring case. A name that is unknown, or not in _bds, gets
        ''' _bds.Length, which places it after all listed databases.
        ''' </summary>
        Private Function Posicao(nome As String) As Integer
            Dim item As BdItem
            Dim i = If([Enum].TryParse(nome, True, item), Array.IndexOf(_bds, item), -1)
            Return If(i < 0, _bds.Length, i)
        End Function

        Private Shared Function Ligacao(nome As String) As String
            Dim item As BdItem
            ' Folders named after a BdItem take their connection string from
            ' SQL.GetConnectionString; any other folder needs a connectionStrings entry with the
            ' same name in the configuration.
            Dim cs = If([Enum].TryParse(nome, True, item), SQL.GetConnectionString(item), ConfigurationManager.ConnectionStrings(nome)?.ConnectionString)
            If String.IsNullOrEmpty(cs) Then Throw New Exception("db/" & nome & ": não há connection string para esta base de dados.")
            Return cs
        End Function

        Private Shared Sub Aplica(nome As String, pasta As String)
            ' AllowUserVariables lets scripts use @variables without the connector treating them
            ' as missing parameters.
            Dim cs As New MySqlConnectionStringBuilder(Ligacao(nome)) With {.AllowUserVariables = True}
            Dim bd = cs.Database
            ' The connection opens without a database so that the database can be created before
            ' it is used.
            cs.Database = ""
            Using c As New MySqlConnection(cs.ConnectionString)
                c.Open()
                Executa(c, "CREATE DATABASE IF NOT EXISTS `" & bd & "`")
                c.ChangeDatabase(bd)
                ' D_Scripts holds the names of files already applied. On a new database it is
                ' created empty, so every script runs.
                Executa(c, "CREATE TABLE IF NOT EXISTS D_Scripts (Ficheiro VARCHAR(100) PRIMARY KEY, Aplicado DATETIME NOT NULL DEFAULT CURRENT_TIMESTAMP)")
                ' Case-insensitive, so a file renamed only in case is not run a second time.
                Dim feitos As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                Using cmd As New MySqlCommand("SELECT Ficheiro FROM D_Scripts", c), r = cmd.ExecuteReader()
                    While r.Read()
                        feitos.Add(r.GetString(0))
                    End While
                End Using
                ' Files run in ordinal name order, so numbers need zero padding: 10.sql runs
                ' before 2.sql.
                For Each f In Directory.GetFiles(pasta, "*.sql").OrderBy(Function(x) x, StringComparer.Ordinal)
                    Dim n = Path.GetFileName(f)
                    If feitos.Contains(n) Then Continue For
                    ' A failing script is reported with its db/base/file path and is not recorded,
                    ' so it runs again next time. Nothing here wraps it in a transaction.
                    Try
                        Executa(c, File.ReadAllText(f))
                    Catch ex As Exception
                        Throw New Exception("db/" & nome & "/" & n & ": " & ex.Message, ex)
                    End Try
                    ' The file is recorded only after it succeeds; the column default fills
                    ' Aplicado.
                    Executa(c, "INSERT INTO D_Scripts (Ficheiro) VALUES (@f)", n)
                Next
            End Using
        End Sub

        Private Shared Sub Executa(c As MySqlConnection, sql As String, Optional ficheiro As String = Nothing)
            Using cmd As New MySqlCommand(sql, c)
                If ficheiro IsNot Nothing Then cmd.Parameters.AddWithValue("@f", ficheiro)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ' A versão como Utils.ConstroiVersaoDoPrograma a escreve (Major.Minor com três algarismos).
        Private Sub RegistaVersao()
            ' The entry assembly's version, or this assembly's version when there is no entry
            ' assembly.
            Dim v = If(Assembly.GetEntryAssembly(), Assembly.GetExecutingAssembly()).GetName().Version
            ' The NOT EXISTS makes repeated runs harmless: a version already recorded for the
            ' school adds no row.
            Using c As New MySqlConnection(SQL.GetConnectionString(BdItem.Efa)),
                  cmd As New MySqlCommand("INSERT INTO D_Versao (Versao, FK_Escola) SELECT @v, @e FROM DUAL WHERE NOT EXISTS (SELECT 1 FROM D_Versao WHERE Versao = @v AND FK_Escola = @e)", c)
                ' Minor is padded to three digits, so version 4.7 is stored as "4.007".
                cmd.Parameters.AddWithValue("@v", v.Major & "." & v.Minor.ToString("000"))
                cmd.Parameters.AddWithValue("@e", _idEscola)
                c.Open()
                cmd.ExecuteNonQuery()
            End Using
        End Sub
    End Class

End Namespace
