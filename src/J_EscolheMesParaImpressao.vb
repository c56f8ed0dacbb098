' Lets the user pick a month and a year within the current turma's span for a printout, plus two
' checkbox options. PopulateForm fills the month combo with 1 to 12 and the year combo from the
' turma's start and end years. It relies on ReportHelper.Reporting_FK_Turma_Sumarios already being
' set, because unlike the year-only form it does not check it. Saving stores the month and year in
' ReportHelper, passes the checkbox states as arguments of MesEscolhido, and then closes the form.
Imports InovarDal

Public Class J_EscolheMesParaImpressao

#Region "Events"

    Public Event MesEscolhido(diasReceber As Boolean, excluirPRA As Boolean)

#End Region

#Region "Class Members"

    ' Objects
    Dim dirtyWarning As New WarningOnDirty()

#End Region

#Region "Populate Form"

    Public Sub PopulateForm()

        ' Warnings stay off while both combos are bound and are enabled again only after both are
        ' filled.
        Me.dirtyWarning.SetWarningsToEnableTo(False)

        Me.dirtyWarning.SetOriginalWarningControlTemplate()

        ' ComboBox dos meses
        PreencheComboMeses()

        ' ComboBox de anos
        PreencheComboAnosDaTurma()

        Me.dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub PreencheComboAnosDaTurma()
        Dim dtAnosDaTurma As DataTable

        dtAnosDaTurma = New DataTable()
        dtAnosDaTurma.Columns.Add("idAno", GetType(Integer))
        dtAnosDaTurma.Columns.Add("Ano", GetType(Integer))
        dtAnosDaTurma.AcceptChanges()

        Dim turma As New DALEducacaoFormacaoAdultos.Turma(ReportHelper.Reporting_FK_Turma_Sumarios)
        ' The range is inclusive: a turma running from 2023 to 2023 yields the single year 2023.
        For ano As Integer = turma.Inicio.Year To turma.Fim.Year
            dtAnosDaTurma.Rows.Add(ano, ano)
        Next

        Me.cmbAno.DataSource = dtAnosDaTurma.DefaultView
        Me.cmbAno.DisplayMember = "Ano"
        Me.cmbAno.ValueMember = "idAno"
    End Sub

    Private Sub PreencheComboMeses()
        Dim dtMesesAno As DataTable

        dtMesesAno = New DataTable()
        dtMesesAno.Columns.Add("idMes", GetType(Integer))
        dtMesesAno.Columns.Add("Mes", GetType(String))
        dtMesesAno.AcceptChanges

        For mes As Integer=1 To 12
            ' Each row pairs the month number, used as the combo value, with the name from
            ' DaNomeMes, used for display. A new UtilService is created on each pass.
            dtMesesAno.Rows.Add(mes, New InovarServices.GLOBAL_.UtilService().DaNomeMes(mes, False))
        Next

        dtMesesAno.AcceptChanges()


        Me.cmbMes.DataSource = dtMesesAno.DefaultView
        Me.cmbMes.DisplayMember = "Mes"
        Me.cmbMes.ValueMember = "idMes"
    End Sub

#End Region

#Region "Handles"

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click

        ' A month and a year are both required, and if either is missing the click returns
        ' silently without raising the event.
        If (Me.cmbMes.SelectedValue Is Nothing) Then
            Return
        End If

        If (Me.cmbAno.SelectedValue Is Nothing) Then
            Return
        End If

        ' The month and year go through ReportHelper, set before the event is raised, while the
        ' two flags travel only as event arguments.
        ReportHelper.Reporting_Mes_Escolhido_Para_Impressao = CInt(Me.cmbMes.SelectedValue)
        ReportHelper.Reporting_Ano_Escolhido_Para_Impressao = CInt(Me.cmbAno.SelectedValue)

        RaiseEvent MesEscolhido(Me.ckbNumDiasReceber.Checked, Me.ckbExcluirPRA.Checked)

        Close()
        Dispose()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs)

        Close()
        Dispose()
    End Sub

    Private Sub J_EscolheMesParaImpressao_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.dirtyWarning.SetWarningControl(Me.btnGuardar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub

#End Region

End Class
