Imports Telerik.Reporting

Namespace Relatorios.EFA

    ' Pauta de certificação de um módulo (EFA19): o cabeçalho vai nos parâmetros, uma linha por aluno.
    Public Class EFA019
        Inherits Report

        ''' <summary>
        ''' Each Formula in the list becomes one row of the report's data source.
        ''' </summary>
        Public Sub New(formulas As List(Of Formula), header As Construtor)
            Name = "EFA019"
            DataSource = formulas
            ' The header values go into report parameters by name, all as strings except
            ' MostraDiretor.
            ReportParameters.Add("NomeEscola", ReportParameterType.String, header.NomeEscola)
            ReportParameters.Add("IdRelatorio", ReportParameterType.String, header.IdRelatorio)
            ReportParameters.Add("Turma", ReportParameterType.String, header.Turma)
            ReportParameters.Add("Disciplina", ReportParameterType.String, header.Disciplina)
            ReportParameters.Add("UCUFCD", ReportParameterType.String, header.UCUFCD)
            ' Passed as a Boolean report parameter.
            ReportParameters.Add("MostraDiretor", ReportParameterType.Boolean, header.MostraDiretor)
        End Sub

        ''' <summary>
        ''' The values shared by the whole pauta, which the constructor reads once.
        ''' </summary>
        Public Class Construtor
            Public Property Disciplina As String
            Public Property MostraDiretor As Boolean
            Public Property NomeEscola As String
            Public Property IdRelatorio As String
            Public Property ImagemRodape As Drawing.Image
            Public Property Turma As String
            Public Property UCUFCD As String
        End Class

        ''' <summary>
        ''' One student's line. Hours and dates are held as text, so they are passed as strings.
        ''' </summary>
        Public Class Formula
            Public Property Numero As String
            Public Property NomeAluno As String
            Public Property HorasDadas As String
            Public Property HorasAssistidas As String
            Public Property Observacao As String
            Public Property Mediador As String
            Public Property DataMediador As String
            Public Property Diretor As String
            Public Property DataDiretor As String
            Public Property DataProfessor As String
            ''' <summary>
            ''' Each Assinatura holds one signature text.
            ''' </summary>
            Public Property Assinaturas As List(Of Assinatura)

            Public Class Assinatura
                Public Property Assinatura As String
            End Class
        End Class

    End Class

End Namespace
