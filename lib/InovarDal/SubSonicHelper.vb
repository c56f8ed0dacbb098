Imports System.Configuration
Imports MySqlConnector

Namespace InovarDal.SubSonicHelper.ConnString

    ' As connection strings de cada base de dados, da configuração (Nothing quando não há).
    Public NotInheritable Class SubsonicProviderHelpers
        ''' <summary>
        ''' Reads the named entry from the application's connection strings; the ?. operator gives
        ''' Nothing, not an error, when the entry is absent.
        ''' </summary>
        Friend Shared Function Ler(nome As String) As String
            Return ConfigurationManager.ConnectionStrings(nome)?.ConnectionString
        End Function

        ''' <summary>
        ''' Shared read-only auto-properties: each is read once, when the class is first used, so
        ''' later changes to the configuration are not seen.
        ''' </summary>
        Public Shared ReadOnly Property Sase As String = Ler("Sase")
        Public Shared ReadOnly Property Efa As String = Ler("EFA")
        Public Shared ReadOnly Property FModulares As String = Ler("FModulares")
        Public Shared ReadOnly Property Ident As String = Ler("IDENT")
        Public Shared ReadOnly Property Imagens As String = Ler("Imagens")
        Public Shared ReadOnly Property Misi As String = Ler("MISI")
        Public Shared ReadOnly Property Pessoal As String = Ler("Pessoal")
        Public Shared ReadOnly Property Profissional As String = Ler("Profissional")
        Public Shared ReadOnly Property Recorrente As String = Ler("Recorrente")
        Public Shared ReadOnly Property Basico As String = Ler("Basico")
    End Class

End Namespace

Namespace InovarDal.SubSonicHelper.DataBaseName

    ' Os nomes das bases de dados, tirados das mesmas connection strings.
    Public NotInheritable Class SubsonicProviderHelpers
        ''' <summary>
        ''' Parses the connection string from ConnString and keeps only its Database value; this
        ''' class shares its name with the one in ConnString, hence the qualified access.
        ''' </summary>
        Public Shared ReadOnly Property Efa As String = New MySqlConnectionStringBuilder(ConnString.SubsonicProviderHelpers.Efa).Database
        Public Shared ReadOnly Property Ident As String = New MySqlConnectionStringBuilder(ConnString.SubsonicProviderHelpers.Ident).Database
        Public Shared ReadOnly Property Misi As String = New MySqlConnectionStringBuilder(ConnString.SubsonicProviderHelpers.Misi).Database
    End Class

End Namespace
