Imports System.IO
Imports System.Text.RegularExpressions
Imports InovarMais.Core.[Shared]
Imports Xunit

' Utils.vb: the postal-code lookup and the database version the logon page shows.
Public Class UtilsTests

    ''' <summary>
    ''' xUnit creates a new instance of the class for each Fact, so PreparaBd runs before every
    ''' test.
    ''' </summary>
    Public Sub New()
        PreparaBd()
    End Sub

    <Fact>
    Public Sub ValidaCodigoPostal()
        Dim r As New Random, cp4 As String
        ' Draws codes from 9000 to 9999 until it finds one with no rows, so the two inserted rows
        ' are its only matches and the cleanup by Codigo removes nothing else.
        Do
            cp4 = CStr(r.Next(9000, 10000))
        Loop Until CLng(Valor(BdItem.Misi, "SELECT COUNT(*) FROM T_Codigos_Postais WHERE Codigo = @p0", cp4)) = 0
        ' The expected arrays start with the value Exec returned for each insert. Row b's NULL
        ' IDCodigoPostal_Winga is expected back as "0".
        Dim a = Exec(BdItem.Misi, "INSERT INTO T_Codigos_Postais (Codigo, CP3, Localidade, IDCodigoPostal_Winga) VALUES (@p0, '111', @p1, 7)", cp4, "Vila A " & cp4)
        Dim b = Exec(BdItem.Misi, "INSERT INTO T_Codigos_Postais (Codigo, CP3, Localidade, IDCodigoPostal_Winga) VALUES (@p0, '222', @p1, NULL)", cp4, "Vila B " & cp4)
        Try
            Assert.Equal({CStr(a), cp4, "111", "Vila A " & cp4, "7"}, Utils.ValidaCodigoPostal(cp4, "", "", "MISI"))
            ' A leading space in the code is tolerated. The "SubSonicProviderMISI" name is
            ' accepted as well as "MISI", and CP3 "222" alone selects row b.
            Assert.Equal({CStr(b), cp4, "222", "Vila B " & cp4, "0"}, Utils.ValidaCodigoPostal(" " & cp4, "222", "", "SubSonicProviderMISI"))
            Assert.Equal({CStr(a), cp4, "111", "Vila A " & cp4, "7"}, Utils.ValidaCodigoPostal(cp4, "111", "Vila A " & cp4, "MISI"))
            Assert.Equal({CStr(b), cp4, "222", "Vila B " & cp4, "0"}, Utils.ValidaCodigoPostal(cp4, "", "Vila B " & cp4, "MISI"))
            ' CP3 and locality taken from different rows match neither row, so the result is
            ' empty.
            Assert.Empty(Utils.ValidaCodigoPostal(cp4, "222", "Vila A " & cp4, "MISI"))
            ' A blank code gives an empty result even though CP3 and locality match row a.
            Assert.Empty(Utils.ValidaCodigoPostal("  ", "111", "Vila A " & cp4, "MISI"))
        Finally
            Exec(BdItem.Misi, "DELETE FROM T_Codigos_Postais WHERE Codigo = @p0", cp4)
        End Try
    End Sub

    ' "0" for a school without rows; the highest version numerically ("10.001" above "9.99"), NULL as 0.
    <Fact>
    Public Sub DaVersaoBaseDadosDaEscola()
        ' New Random().Next(99999) is 0 to 99998, so the school number falls between 900000 and
        ' 999998.
        Dim escola = 900000 + New Random().Next(99999)
        Assert.Equal("0", New Utils().DaVersaoBaseDados(escola))
        ' Four rows with one duplicate and one NULL. Comparing as text would rank "9.99" above
        ' "10.001".
        Exec(BdItem.Efa, "INSERT INTO D_Versao (Versao, FK_Escola) VALUES ('9.99', @p0), ('10.001', @p0), (NULL, @p0), ('9.99', @p0)", escola)
        Try
            Assert.Equal("10.001", New Utils().DaVersaoBaseDados(escola))
        Finally
            Exec(BdItem.Efa, "DELETE FROM D_Versao WHERE FK_Escola = @p0", escola)
        End Try
    End Sub

    ' "0.0" when no D_Versao table is visible: it searches every database the connection sees, so the EFA
    ' connection is given (in an application domain of its own) to a user who sees only an empty database.
    <Fact>
    Public Sub DaVersaoBaseDadosSemTabela()
        Dim nome = "t" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Exec(BdItem.Sys, "CREATE DATABASE `" & nome & "`")
        Exec(BdItem.Sys, "CREATE USER '" & nome & "'@'127.0.0.1' IDENTIFIED BY 'senha'")
        Exec(BdItem.Sys, "GRANT ALL ON `" & nome & "`.* TO '" & nome & "'@'127.0.0.1'")
        Dim config = Path.Combine(Path.GetTempPath(), nome & ".config")
        ' $1 keeps the text before Database= so only the EFA entry's database, user and password
        ' change. If the pattern doesn't match, the file is copied unchanged.
        File.WriteAllText(config, Regex.Replace(File.ReadAllText(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile), "(name=""EFA"" connectionString=""[^""]*)Database=EFA;User ID=efa;Password=efa", "$1Database=" & nome & ";User ID=" & nome & ";Password=senha"))
        Dim d = AppDomain.CreateDomain(nome, Nothing, New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = config})
        Try
            d.DoCallBack(AddressOf VersaoNoDominio)
            ' The string comes back through SetData and GetData because the callback runs in the
            ' other domain.
            Assert.Equal("0.0", d.GetData("versao"))
        Finally
            ' Unloading first releases the domain's connections before the file is deleted and the
            ' user and database are dropped.
            AppDomain.Unload(d)
            File.Delete(config)
            Exec(BdItem.Sys, "DROP USER '" & nome & "'@'127.0.0.1'")
            Exec(BdItem.Sys, "DROP DATABASE `" & nome & "`")
        End Try
    End Sub

    ''' <summary>
    ''' Shared because DoCallBack takes a delegate with no instance. The school number here only
    ''' needs to be some value.
    ''' </summary>
    Private Shared Sub VersaoNoDominio()
        AppDomain.CurrentDomain.SetData("versao", New Utils().DaVersaoBaseDados(1))
    End Sub

End Class
