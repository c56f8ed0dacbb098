' Lets the user pick a profession through three linked lists: classes, the professions in the
' selected class, and that profession's examples. Filling cascades downward: PreencheClasse loads
' the classes and selects the first one, which loads its professions, whose first entry then loads
' the examples. Each level clears the lists below it, so stale entries never remain. Text typed in
' txtProc refills the whole chain, and matching entries are marked with "> ". Confirming stores
' the chosen ID, sets FezOK and raises EscolheuProfissao before the form closes itself.
Imports Gizmox.WebGUI.Forms
Imports InovarServices.GLOBAL_
Public Class JSeleccionarProfissao
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Raised only after IDProfissao and FezOK are set, so handlers can read the chosen ID before
    ''' the form is disposed.
    ''' </summary>
    Public Event EscolheuProfissao()
    Public ProfissaoDeQuem As Integer
    Public IDProfissao As Long

    ''' <summary>
    ''' Starts False and becomes True only in DevolveValor, so a caller can tell a confirmed choice
    ''' from a plain close.
    ''' </summary>
    Public FezOK As Boolean

    Private ServicoUtil As New UtilService
    Private dirtyWarning As New WarningOnDirty

    ''' <summary>
    ''' Fills the lists while dirty warnings are switched off, so loading data does not count as a
    ''' user change. The original warning state is taken before filling, and warnings are switched
    ''' back on afterwards.
    ''' </summary>
    Public Sub PopulateForm()

        Cursor = Cursors.WaitCursor
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()
        ' An empty filter adds the "< Todas >" entry and lists every class without prefixes.
        Me.PreencheClasse("")

        dirtyWarning.SetWarningsToEnableTo(True)
        Cursor = Cursors.Default
    End Sub
    Private Sub PreencheClasse(ByVal Prof As String)
        Dim temdados As Boolean = False
        Dim ds As New DataSet
        Me.Cursor = Cursors.WaitCursor
        lstClasse.Items.Clear()
        lstProfissao.Items.Clear()
        lstExemplos.Items.Clear()

        ' "< Todas >" has value 0 and is added only when there is no filter. Because it is
        ' inserted first, it is also the entry selected below.
        If Prof = "" Then
            lstClasse.Items.Add(New MeuItemData(0, "< Todas >"))
        End If

        ds = ServicoUtil.DaListaClasseProfissoes(Prof, "SubSonicProviderMISI")
        Dim r As DataRow
        For Each r In ds.Tables(0).Rows
            temdados = True
            If Prof = "" Then
                lstClasse.Items.Add(New MeuItemData(r(InovarDal.DALMISI.ClasseProfissao_Misi.Columns.Pk_ClasseProfissaoMISI), r.Item("Classe_Profissao").ToString))
            Else
                Dim Pref As String = " "
                ' InStr returns the 1-based position, or 0 when there is no match, and
                ' CompareMethod.Text ignores case. For example, filter "eng" and class
                ' "Engenharia" give 1, which produces "> Engenharia"; other classes get a
                ' single-space prefix so the names stay aligned.
                If InStr(r.Item("Classe_Profissao").ToString, Prof, CompareMethod.Text) Then
                    Pref = "> "
                End If
                lstClasse.Items.Add(New MeuItemData(r(InovarDal.DALMISI.ClasseProfissao_Misi.Columns.Pk_ClasseProfissaoMISI), Pref & r.Item("Classe_Profissao").ToString))
            End If
        Next
        ' Only when the query returned rows, the first entry is selected and the next level is
        ' loaded. With no rows, the profession and example lists stay empty.
        If temdados = True Then
            lstClasse.SelectedIndex = 0
            Me.PreencheProfissao(CType(lstClasse.SelectedItem, MeuItemData).Valor)
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Uses the search query only when txtProc holds something besides spaces. The same trimmed
    ''' test chooses between plain and prefixed list entries.
    ''' </summary>
    Private Sub PreencheProfissao(ByVal IDClasse As Long)
        Dim temdados As Boolean = False
        Dim ds As New DataSet
        Me.Cursor = Cursors.WaitCursor
        lstProfissao.Items.Clear()
        lstExemplos.Items.Clear()

        If Microsoft.VisualBasic.Trim(txtProc.Text) = "" Then
            ds = ServicoUtil.DaListaProfissoesSemProcura(IDClasse)
        Else
            ds = ServicoUtil.DaListaProfissoesComProcura(IDClasse, txtProc.Text)
        End If

        Dim r As DataRow
        For Each r In ds.Tables(0).Rows
            temdados = True

            If Microsoft.VisualBasic.Trim(txtProc.Text) = "" Then
                lstProfissao.Items.Add(New MeuItemData(r(InovarDal.DALMISI.Profissao_Misi.Columns.Pk_ProfissaoMISI), r.Item("Profissao").ToString))
            Else
                Dim Pref As String = " "
                If InStr(r.Item("Profissao").ToString, txtProc.Text, CompareMethod.Text) Then
                    Pref = "> "
                End If
                lstProfissao.Items.Add(New MeuItemData(r(InovarDal.DALMISI.Profissao_Misi.Columns.Pk_ProfissaoMISI), Pref & r.Item("Profissao").ToString))
            End If
        Next
        If temdados = True Then
            lstProfissao.SelectedIndex = 0
            Me.PreencheProfissaoExemplos(CType(lstProfissao.SelectedItem, MeuItemData).Valor)
        End If
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Called for the first profession after each refill and again on every profession click.
    ''' </summary>
    Private Sub PreencheProfissaoExemplos(ByVal IDProf As Long)
        Dim ds As New DataSet
        Me.Cursor = Cursors.WaitCursor
        lstExemplos.Items.Clear()

        ' The ID is converted to Integer here, so a value above Integer.MaxValue raises
        ' OverflowException.
        ds = ServicoUtil.DaListaProfissoesExemplos(CType(IDProf, Integer))
        Dim r As DataRow
        For Each r In ds.Tables(0).Rows

            If Microsoft.VisualBasic.Trim(txtProc.Text) = "" Then
                lstExemplos.Items.Add(New MeuItemData(r(InovarDal.DALMISI.ProfissoesExemplos_Misi.Columns.Pk_ProfissoesExemplosMISI), r.Item("Profissao").ToString))
            Else
                Dim Pref As String = " "
                If InStr(r.Item("Profissao").ToString, txtProc.Text, CompareMethod.Text) Then
                    Pref = "> "
                End If
                lstExemplos.Items.Add(New MeuItemData(r(InovarDal.DALMISI.ProfissoesExemplos_Misi.Columns.Pk_ProfissoesExemplosMISI), Pref & r.Item("Profissao").ToString))
            End If
        Next
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shared by the OK button and double-click. Without a selected profession it only warns and
    ''' leaves the form open with FezOK unchanged.
    ''' </summary>
    Private Sub DevolveValor()
        If lstProfissao.SelectedItem Is Nothing Then
            MyMsg.W("Não indicou nenhuma Profissão.", "Validação de Campos")
            Exit Sub
        End If

        Me.IDProfissao = CType(lstProfissao.SelectedItem, MeuItemData).Valor
        FezOK = True
        RaiseEvent EscolheuProfissao()
        Me.Close()
        Me.Dispose()
    End Sub
    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        DevolveValor()
    End Sub
    Private Sub lstClasse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstClasse.Click
        If lstClasse.SelectedItem Is Nothing Then
            Exit Sub
        End If
        Me.PreencheProfissao(CType(lstClasse.SelectedItem, MeuItemData).Valor)
    End Sub
    Private Sub lstProfissao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstProfissao.Click
        If lstProfissao.SelectedItem Is Nothing Then
            Exit Sub
        End If
        Me.PreencheProfissaoExemplos(CType(lstProfissao.SelectedItem, MeuItemData).Valor)
    End Sub
    Private Sub lstProfissao_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstProfissao.DoubleClick
        DevolveValor()
    End Sub

    ''' <summary>
    ''' Every keystroke rebuilds all three lists from the service.
    ''' </summary>
    Private Sub txtProc_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProc.TextChanged
        Me.PreencheClasse(Me.txtProc.Text)
    End Sub

    Private Sub BtFechar_Click(sender As Object, e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' btOK is the control tied to the dirty state, and changes in the three lists are the ones
    ''' that set that state.
    ''' </summary>
    Private Sub JSeleccionarProfissao_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        dirtyWarning.SetWarningControl(btOK)
        dirtyWarning.SetControlsToHandlerWhenDirty(lstClasse, lstExemplos, lstProfissao)
    End Sub
End Class
