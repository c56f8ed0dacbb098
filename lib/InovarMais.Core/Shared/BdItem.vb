Namespace InovarMais.Core.[Shared]

    ' One value per database; the other names the program uses are aliases of the same database.
    Public Enum BdItem
        Sase
        Efa
        FModulares
        Ident
        Imagens
        Misi
        Pessoal
        Profissional
        Recorrente
        Basico
        Utilizadores
        Destaques
        RGPD
        ' The server itself, for queries that name their databases in the text
        Sys
        GalmelioDest = Destaques
        EducacaoFormacaoAdultos = Efa
        EducacaoAduldos = Efa
        DB = RGPD
    End Enum

End Namespace
