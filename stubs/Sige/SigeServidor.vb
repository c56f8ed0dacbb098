' Stand-in for the SIGE server (SIGE 2) and web service (SIGE 3) that take the classes and students: each call is
' written as a line to sige.txt in the folder of the setting PastaSige (by default the temporary folder).
Imports System.Configuration
Imports System.IO

Namespace Sige

    Public Class SigeServidor

        Public Shared ReadOnly Property Ficheiro As String
            Get
                Dim pasta = ConfigurationManager.AppSettings("PastaSige")
                Return Path.Combine(If(String.IsNullOrEmpty(pasta), Path.GetTempPath(), pasta), "sige.txt")
            End Get
        End Property

        ' Reachable when its folder exists.
        Public Shared Function Liga(url As String) As Boolean
            Return Directory.Exists(Path.GetDirectoryName(Ficheiro))
        End Function

        Public Shared Sub EnviaTurma(url As String, abreviatura As String, turma As String, alunos As IEnumerable(Of String))
            Escreve(url, "TURMA", abreviatura & " " & turma & ": " & String.Join(", ", alunos))
        End Sub

        Public Shared Sub ColocaAlunosSemTurma(url As String)
            Escreve(url, "SEM TURMA", "")
        End Sub

        Private Shared Sub Escreve(url As String, operacao As String, texto As String)
            File.AppendAllText(Ficheiro, Date.Now.ToString("s") & vbTab & url & vbTab & operacao & vbTab & texto & Environment.NewLine)
        End Sub

    End Class

End Namespace
