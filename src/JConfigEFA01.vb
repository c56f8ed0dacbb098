' Options dialog: on load it hides GroupBox1 when EFA configuration 1 uses alphabetical ordering,
' and on save it reports the five option states through Opcoes.
Imports InovarDal
Public Class JConfigEFA01
    Public Event Opcoes(ordemNaTurma As Boolean, alunosMatriculados As Boolean, comDataConclusao As Boolean, word As Boolean, ordenaNumOrdem As Boolean)

    Private Sub btGravar_Click(sender As Object, e As System.EventArgs) Handles btnGuardar.Click
        Me.Close()
        Me.Dispose()
        ' Raised only after Close and Dispose, so subscribers receive the option states as event
        ' arguments.
        RaiseEvent Opcoes(ckbComOrdemNaTurma.Checked, ckbSoMatriculados.Checked, ckbataConclusao.Checked, ckbWord.Checked, rbtOrdem.Checked)
    End Sub

    Private Sub JConfigEFA01_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dadosConfig As DALEducacaoFormacaoAdultos.ConfiguracaoDiversos = New DALEducacaoFormacaoAdultos.ConfiguracaoDiversos(1)

        GroupBox1.Visible = Not dadosConfig.OrdenacaoAlfabetica
    End Sub
End Class
