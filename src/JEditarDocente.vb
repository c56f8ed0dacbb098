''' <summary>
''' Edits a teacher's identification details. PopulateForm fills the fields and keeps the key and
''' name, then the save handler checks NIF and BI and saves through DiversosService before closing
''' the form. The dirty warning is switched off while PopulateForm writes values, so filling the
''' fields does not count as a change. The Load handler attaches the warning to the save button and
''' the form's controls.
''' </summary>
Public Class JEditarDocente
    Inherits InovarMais.Core.Web.FormBase
    Dim dirtyWarning As WarningOnDirty = New WarningOnDirty()

    Dim _Pk_Docente As Integer
    Dim _Nome As String
    Dim _Processo As Integer
    Public Sub PopulateForm(ByVal Pk_Docente As Integer, Nome As String, NomeReduzido As String, NIF As Integer, BI As Integer, Email As String, Telefone As String, Processo As Integer)
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()
        lblNome.Text = Nome
        txtNomeReduzido.Text = NomeReduzido
        ' NIF and BI arrive as Integer, so they are padded with leading zeros to the 9 and 8
        ' characters checked on save: 12345678 shows as 012345678.
        txtNIF.Text = NIF.ToString("D9")
        txtBI.Text = BI.ToString("D8")
        txtEmail.Text = Email
        txtTelefone.Text = Telefone
        ' Kept in fields because the save handler reads the key and name from here, not from the
        ' controls.
        _Pk_Docente = Pk_Docente
        _Nome = Nome
        _Processo = Processo
        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btGuardar_Click(sender As Object, e As EventArgs) Handles btGuardar.Click

        'DIVERSOS
        Dim _Diversos As New InovarServices.EducacaoFormacaoAdultos.DiversosService()


        ' "12345678" fails on length and "12345678A" fails as non-numeric; either warns and
        ' returns without saving.
        If Not IsNumeric(txtNIF.Text) Or Not txtNIF.TextLength = 9 Then
            MyMsg.W("O numero de identificação fiscal tem que ser um valor numerico com 9 caracteres.", "VALIDAÇÃO DE DADOS")
            Return
        End If

        If Not IsNumeric(txtBI.Text) Or Not txtBI.TextLength = 8 Then
            MyMsg.W("O numero de bilhete de identidade tem que ser um valor numerico com 8 caracteres.", "VALIDAÇÃO DE DADOS")
            Return
        End If

        ' The form closes only after this call returns.
        _Diversos.SaveDocenteIDENT(_Pk_Docente, _Nome, txtNomeReduzido.Text, txtNIF.Text, txtBI.Text, txtEmail.Text, txtTelefone.Text)
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub JEditarDocente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(btGuardar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
