''' <summary>
''' A control pairs a clause-selection list with a clause editor. Choosing a clause copies its data
''' and the stored enrolment id into the editor and shows it. A save in the editor sends the
''' description back to the list, and the list can hide the editor.
''' </summary>
Public Class MenuContratos
    Inherits InovarMais.Core.Web.UserControlBase

    Dim _IDMatricula As Integer

    Public Sub PopulateForm(idMatricula As Integer)
        _IDMatricula = idMatricula
        SeleccaoClausula1.PopulateForm(idMatricula)
    End Sub

    Sub SeleccaoClausula_ClausulaSeleccionadaChanged(idRegulamento As Integer, clausula As String, titulo As String, descricao As String) Handles SeleccaoClausula1.ClausulaSelecionadaChanged
        ConteudoClausula3.idRegulamento = idRegulamento
        ' This is 0 until PopulateForm has stored an id.
        ConteudoClausula3.idMatricula = _IDMatricula
        ConteudoClausula3.clausula = clausula
        ConteudoClausula3.TituloClausula = titulo
        ConteudoClausula3.DescricaoClausula = descricao
        ConteudoClausula3.PopulateForm()
        ConteudoClausula3.Visible = True
    End Sub

    Private Sub ConteudoClausula3_GravouDados(Descricao As String) Handles ConteudoClausula3.GravouDados
        SeleccaoClausula1.ActualizarDescricaoClausula(Descricao)
    End Sub


    Private Sub SeleccaoClausula1_EscondeDescricao() Handles SeleccaoClausula1.EscondeDescricao
        ConteudoClausula3.Visible = False
    End Sub
End Class
