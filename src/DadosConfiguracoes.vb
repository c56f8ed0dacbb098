' Loads the stored configuration from DiversosService into the radio buttons, check boxes, SMTP
' and port text boxes and the timetable-grid control, then writes them back with the key it read.
' PopulateForm fills the controls only once until the form-closed overload clears Preenchido.
' dirtyWarning is switched off while the controls are filled by code and switched back on
' afterwards. Saving also copies three flags into UserHelper and raises Reset.
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Resources


Public Class DadosConfiguracoes


    ''' <summary>
    ''' Raised as the last step of btGravar_Click, after the UserHelper flags have been updated.
    ''' </summary>
    Public Event Reset()

    ''' <summary>
    ''' Key of the configuration record read in PopulateForm and passed back to GuardaConfiguracoes.
    ''' It stays 0 if the service returned Nothing.
    ''' </summary>
    Dim _Pk As Integer
    Dim Preenchido As Boolean
    Dim dirtyWarning As New WarningOnDirty()

    ''' <summary>
    ''' Clearing Preenchido before the call forces the parameterless overload to read from the
    ''' service again instead of exiting at once.
    ''' </summary>
    Private Sub PopulateForm(sender As Object, e As FormClosedEventArgs)
        Preenchido = False
        PopulateForm()
    End Sub

    Public Sub PopulateForm()
        If Preenchido Then Exit Sub
        ' Warnings are disabled first so the assignments below do not mark the form dirty.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        Dim Escola As New InovarDal.DALIDENT.Escola(1)
        Button1.Visible = Escola.Nif = "600077454"
        Dim servDIV As New InovarServices.EducacaoFormacaoAdultos.DiversosService()
        Dim _dtoCfg As InovarServices.DALDTOs.DTOConfiguracoes
        _dtoCfg = servDIV.DaConfiguracoes
        ' Exiting here leaves warnings disabled and Preenchido False, so a later call tries again.
        If _dtoCfg Is Nothing Then Exit Sub
        _Pk = _dtoCfg.Pk_Configuracao
        ' Each radio pair is set from one value and its negation, so exactly one button of the
        ' pair ends up checked.
        rbtNumeracaoSim.Checked = _dtoCfg.OrdemTurma
        rbtNumeracaoNao.Checked = Not _dtoCfg.OrdemTurma

        rbtSimSumario.Checked = _dtoCfg.SumariosPorDisciplinas
        rbtNaoSumario.Checked = Not _dtoCfg.SumariosPorDisciplinas
        rbtAlfabeticamente.Checked = _dtoCfg.OrdenarAlfabeticamente

        rbtProcOrdem.Checked = Not _dtoCfg.OrdenarAlfabeticamente

        ckbUsoGestRec.Checked = _dtoCfg.GestRec
        ckbUsoGestRecP.Checked = _dtoCfg.GestRecP

        txtServidorSMTP.Text = _dtoCfg.ServidorSMTP
        txtLoginSMTP.Text = _dtoCfg.LoginSMTP
        txtPasswordSMTP.Text = _dtoCfg.PasswordSMTP
        ckbSSL.Checked = _dtoCfg.SSL
        txtPorta.Text = _dtoCfg.Porta
        ckbGrelha.Checked = _dtoCfg.UsaGrelha
        ' The grid's enabled state follows UsaGrelha, the same rule that ckbGrelha_CheckedChanged
        ' applies later.
        CcGrelhaHoraria1.Enabled = _dtoCfg.UsaGrelha
        CcGrelhaHoraria1.PopulateForm(_dtoCfg.Grelha, _dtoCfg.NumMinutos)
        dirtyWarning.SetWarningsToEnableTo(True)
        Preenchido = True
    End Sub

    Private Sub btGravar_Click(sender As Object, e As EventArgs) Handles btGravar.Click
        Dim servDIV As New InovarServices.EducacaoFormacaoAdultos.DiversosService()
        Dim numeracaoSim As Boolean = rbtNumeracaoSim.Checked
        Dim gestrec As Boolean = ckbUsoGestRec.Checked
        Dim gestrecP As Boolean = ckbUsoGestRecP.Checked
        Dim sumarioSim As Boolean = rbtSimSumario.Checked
        Dim ordenacaoAlfabetica As Boolean = rbtAlfabeticamente.Checked
        ' The grid and its minute count are read before the service call so that both are saved
        ' together.
        Dim grelhahoraria As InovarServices.EducacaoFormacaoAdultos.ConfigTurmaGrelhaHoraria = CcGrelhaHoraria1.Save()
        Dim numMinutos As Integer = CcGrelhaHoraria1.GetNumMinutos()
        servDIV.GuardaConfiguracoes(_Pk, numeracaoSim, gestrec, gestrecP, _
                                    txtServidorSMTP.Text, txtLoginSMTP.Text, txtPasswordSMTP.Text, _
                                    sumarioSim, ordenacaoAlfabetica, grelhahoraria, ckbGrelha.Checked, numMinutos, _
                                    txtPorta.Text, ckbSSL.Checked)
        ' This overload is passed as the callback. The overload that clears Preenchido is what
        ' lets a reload replace the old values.
        MyMsg.W("Dados guardados com sucesso.", AddressOf PopulateForm)
        UserHelper.UsaOrdenacaoAlfabetica = ordenacaoAlfabetica
        UserHelper.UsaNumeracao = numeracaoSim
        UserHelper.SumariosPorDisciplina = sumarioSim
        RaiseEvent Reset()
    End Sub

    Private Sub DadosConfiguracoes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' btGravar is the control tied to the dirty state, and handlers are attached to the
        ' controls of this form.
        dirtyWarning.SetWarningControl(btGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub

    Private Sub btExpCartoesJPM_Click(sender As Object, e As EventArgs) Handles btExpCartoesJPM.Click
        Dim _formExp As New JExpAlunos()
        _formExp.PopulateForm()
        _formExp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Keeps the grid editable only while timetable use is checked.
    ''' </summary>
    Private Sub ckbGrelha_CheckedChanged(sender As Object, e As EventArgs) Handles ckbGrelha.CheckedChanged
        Me.CcGrelhaHoraria1.Enabled = ckbGrelha.Checked
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim f As New MenuAuxilios()
        f.Populate()
        f.ShowDialog()
    End Sub
End Class
