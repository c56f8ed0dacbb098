Namespace InovarMais.Core.[Shared]

    Public Enum AppItem
        ''' <summary>
        ''' Numbering starts at 1, so DADOS_ALUNO is 2 and INOVARNET 3; no name has the value 0.
        ''' </summary>
        Ed_Adultos = 1
        DADOS_ALUNO
        INOVARNET
    End Enum

    ' Download/export format (and whether it is compressed).
    Public Enum DownloadContentType
        PDF
        PDFs
        Document
        WORD
        WORD2007
        Doc
        ZIP
        EXCEL97
        Excel
        CSV
        Txt
        Plain
        Neutro
    End Enum

End Namespace
