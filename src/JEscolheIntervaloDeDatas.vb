' Collects a start date, an end date and a minute count, and returns them through the PassaDatas
' event on save.
Imports InovarServices.EducacaoFormacaoAdultos

Public Class JEscolheIntervaloDeDatas

    Public Event PassaDatas(inicio As Date, termo As Date, numMinutos As Integer)

    Private Sub btnGuardar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click
        Me.Close()
        Me.Dispose()

        ' The event fires after Close and Dispose, and VB converts TextBox1.Text to the Integer
        ' parameter.
        RaiseEvent PassaDatas(dtpInicio.Value, dtpTermo.Value, TextBox1.Text)

    End Sub

    Private Sub JEscolheIntervaloDeDatas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtpInicio.Value = Now.Date
        dtpTermo.Value = Now.Date
        TextBox1.Validator = Utils.PositiveInteger()

        Dim dtoConf As InovarServices.DALDTOs.DTOConfiguracoes = New DiversosService().DaConfiguracoes()
        ' The minute count is pre-filled from configuration only when UsaGrelha is set.
        If dtoConf.UsaGrelha Then
            TextBox1.Text = dtoConf.NumMinutos.ToString()
        End If
    End Sub

End Class
