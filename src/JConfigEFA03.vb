' Populate stores a callback and prefills both date pickers from the Turma keyed by
' ReportHelper.Reporting_FK_Turma_Sumarios; saving sends the dates and three checkbox states to
' that callback.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports InovarDal

Partial Public Class JConfigEFA03
    Inherits InovarMais.Core.Web.FormBase

    Private _action As Action(Of DateTime, DateTime, Boolean, Boolean, Boolean)


    Public Sub Populate(ByVal act As Action(Of DateTime, DateTime, Boolean, Boolean, Boolean))
        _action = act

        Dim _Turma As New DALEducacaoFormacaoAdultos.Turma(ReportHelper.Reporting_FK_Turma_Sumarios)
        dtpInicio.Value = _Turma.Inicio
        dtpTermo.Value = _Turma.Fim
    End Sub


    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click

        ' Populate must run first, because only it sets _action.
        _action.Invoke(dtpInicio.Value, dtpTermo.Value, ckbNIF.Checked, ckbExcluirPRA.Checked, ckbComponente.Checked)

    End Sub


End Class
