' Imports evaluation records for a class from a chosen file. Populate must store the class id
' first. The button then opens the file dialog, and confirming a file runs the import, closes the
' form and reports the number of imported records.
Imports System.ComponentModel

Public Class JImpAvals
    Inherits InovarMais.Core.Web.FormBase

    Dim _idTurma As Integer

    Public Sub Populate(idTurma As Integer)
        Me._idTurma = idTurma
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        Dim import As New InovarServices.ImportacaoAvaliacoes(_idTurma)
        Dim registosImportados As Integer = import.Import(Me.OpenFileDialog1.File.FileName)
        Me.Close()
        Dispose()
        MyMsg.W("Foram importados " & registosImportados & " registos de avaliação.")
    End Sub
End Class
