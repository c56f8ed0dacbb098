' Lets the user pick one calendar year within the current turma's span for a printout and hands it
' back through shared ReportHelper state. The caller runs PopulateForm, which needs
' ReportHelper.Reporting_FK_Turma_Sumarios to be non-zero, then fills the year combo from the
' turma's dates. Saving writes the chosen year to ReportHelper, raises AnoEscolhido and closes the
' form. Dirty warnings are switched off while the combo is filled and switched back on afterwards.
Imports InovarDal

Public Class J_EscolheAnoParaImpressao

#Region "Events"

    Public Event AnoEscolhido()

#End Region



#Region "Class Members"

    ' Objects
    Dim dirtyWarning As New WarningOnDirty()


#End Region

#Region "Populate Form"

    Public Sub PopulateForm()

        Me.dirtyWarning.SetWarningsToEnableTo(False)

        Me.dirtyWarning.SetOriginalWarningControlTemplate()

        ' With no turma set, the user is warned and the combo stays unbound, so a later save
        ' returns without doing anything.
        If ReportHelper.Reporting_FK_Turma_Sumarios = 0 Then
            MyMsg.W("Tem que selecionar uma turma antes de tentar imprimir o documento.")
            Return
        End If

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
        ' The range is inclusive, so Inicio in 2022 and Fim in 2024 give the rows 2022, 2023 and
        ' 2024.
        For ano As Integer = turma.Inicio.Year To turma.Fim.Year
            dtAnosDaTurma.Rows.Add(ano, ano)
        Next

        Me.cmbAno.DataSource = dtAnosDaTurma.DefaultView
        Me.cmbAno.DisplayMember = "Ano"
        Me.cmbAno.ValueMember = "idAno"
    End Sub

#End Region

#Region "Handles"

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btnGuardar.Click

        If (Me.cmbAno.SelectedValue Is Nothing) Then
            Return
        End If

        ' This is set before the event is raised so that handlers of AnoEscolhido can read the
        ' year from ReportHelper.
        ReportHelper.Reporting_Ano_Escolhido_Para_Impressao = CInt(Me.cmbAno.SelectedValue)

        RaiseEvent AnoEscolhido()

        Close()
        Dispose()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs)

        Close()
        Dispose()
    End Sub

    Private Sub J_EscolheAnoParaImpressao_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The save button becomes the warning control before any controls are hooked for change
        ' tracking.
        Me.dirtyWarning.SetWarningControl(Me.btnGuardar)
        Me.dirtyWarning.SetControlsToHandlerWhenDirty(Me)

    End Sub

#End Region

End Class
