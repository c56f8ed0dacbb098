' A form that lists teachers from a service in a grid, lets the user tick some and add them, and
' can find rows by process number or name. PopulateForm fills the grid, and each row's Tag keeps
' its teacher object, which the search and OK handlers read back. The Load handler sets up the
' dirty-warning helper but does not fill the grid; in this file only the sync handler calls
' PopulateForm.
Imports EFA.Common
Imports InovarMais.Core.Web.Extensions


Public Class JAdiconarDocente

    Inherits InovarMais.Core.Web.FormBase

    Public Sub PopulateForm()

        Dim _DiversosService = New InovarServices.EducacaoFormacaoAdultos.DiversosService
        Dim temGestRec As Boolean = _DiversosService.VerificaGestReq

        ' Warnings stay disabled while the grid is cleared, refilled and sorted, and are switched
        ' back on at the end of this method.
        dirtyWarning.SetWarningsToEnableTo(False)
        dirtyWarning.SetOriginalWarningControlTemplate()

        btnSincronizar.Visible = temGestRec

        ' The list is replaced on each call, and clearing the grid first keeps a repeat call, such
        ' as after a sync, from duplicating rows.
        _Lista = (New InovarServices.EducacaoFormacaoAdultos.DiversosService).LoadDocentesParaPesquisa()
        Me.DGEditarDocente.Clear

        Dim NewDoc As InovarServices.DALDTOs.DTODocentes
        For Each NewDoc In _Lista
            ' The third value, False, is the tick column that btOK_Click reads as Cells(2).
            Me.DGEditarDocente.Rows.Add(NewDoc.Processo, NewDoc.Nome, False, NewDoc.NomeReduzido, NewDoc.NIF, NewDoc.BI, NewDoc.Email, NewDoc.Telefone, NewDoc.Pk_Docente)
            ' Both searches and btOK_Click cast this Tag back to a teacher object, so every row
            ' needs one.
            Me.DGEditarDocente.LastRow.Tag = NewDoc
        Next

        Me.DGEditarDocente.Sort(Me.dgtNomeDocente, System.ComponentModel.ListSortDirection.Ascending)

        dirtyWarning.SetWarningsToEnableTo(True)

    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click


        Dim SR = New InovarServices.EducacaoFormacaoAdultos.DiversosService

        Dim drItem As Gizmox.WebGUI.Forms.DataGridViewRow
        Dim Doc As InovarServices.DALDTOs.DTODocentes

        For Each drItem In Me.DGEditarDocente.Rows
            ' This relies on implicit conversion of the tick cell's value to Boolean.
            If drItem.Cells(2).Value Then
                Doc = drItem.Tag
                ' Stops at the first ticked teacher whose process number already exists; teachers
                ' ticked before it in the loop are already saved and unticked, and the window stays
                ' open.
                If SR.VerificaDocenteJaExistente(Doc.Processo) Then
                    MyMsg.W("Alguns dos Docentes que pretendeu adicionar, já existem no programa.")
                    Exit Sub
                Else
                    ' Unticking after the save means that pressing OK again after the warning does
                    ' not save this teacher a second time.
                    SR.GuardaDocente(0, Doc.Pk_Docente, Doc.Processo)
                    drItem.Cells(2).Value = False
                End If
            End If
        Next

        ' The window closes only when no ticked teacher already existed.
        Me.Close()
        Me.Dispose()

    End Sub

    Private Sub txtPesquisa_EnterKeyDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPesquisa.EnterKeyDown

        ' Empty or blank text exits, since every name contains "".
        If Trim(txtPesquisa.Text) = "" Then
            Exit Sub
        End If

        Dim Pesquisa As String = Trim(txtPesquisa.Text)
        Dim NumeroPesquisa As Integer

        ' Trimmed text such as " 42 " parses as 42 and searches by process number, while text such
        ' as "Ana 2" searches by name.
        If Integer.TryParse(Pesquisa, NumeroPesquisa) Then
            PesquisaPorNumeroProcesso(NumeroPesquisa)
        Else
            PesquisaPorNome(Pesquisa)
        End If

    End Sub

    Private Sub PesquisaPorNome(ByVal Nome As String)

        Dim DR As Gizmox.WebGUI.Forms.DataGridViewRow
        Dim Doc As InovarServices.DALDTOs.DTODocentes
        For Each DR In Me.DGEditarDocente.Rows
            Doc = CType(DR.Tag, InovarServices.DALDTOs.DTODocentes)
            ' The match is case-sensitive, and every matching row is selected in turn, not only
            ' the first.
            If Doc.Nome.Contains(Nome) Then
                Me.DGEditarDocente.MoveRowAndSelect(DR.Index, 0)
            End If
        Next

    End Sub
    Private Sub PesquisaPorNumeroProcesso(ByVal NumeroProcesso As Integer)

        Dim DR As Gizmox.WebGUI.Forms.DataGridViewRow

        Dim Doc As InovarServices.DALDTOs.DTODocentes

        For Each DR In Me.DGEditarDocente.Rows
            Doc = CType(DR.Tag, InovarServices.DALDTOs.DTODocentes)
            If Doc.Processo = NumeroProcesso Then
                Me.DGEditarDocente.MoveRowAndSelect(DR.Index, 0)
            End If
        Next
    End Sub

    Private Sub btnSincronizar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSincronizar.Click

        Dim US As New InovarServices.GLOBAL_.UtilizadorService

        ' The data refresh runs only when the school has either program, but the grid is reloaded
        ' either way.
        If UserHelper.EscolaTemProgramaGestRec OrElse UserHelper.EscolaTemProgramaGestRecP() Then
            US.RecuperaActualizaDadosGestRec(UserHelper.IDDaEscola() _
                        , UserHelper.EscolaTemProgramaGestRecP() _
                        , UserHelper.NomeTipoUtilizadorPrograma _
                        , UI.General.GetCallerIP(Me) _
                , False _
                , True)
        End If

        Me.PopulateForm()
    End Sub

    Dim _Lista As List(Of InovarServices.DALDTOs.DTODocentes)
    Private dirtyWarning As New WarningOnDirty

    Private Sub JAdiconarDocente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The OK button is set as the warning control, then handlers are attached to the form's
        ' controls.
        dirtyWarning.SetWarningControl(btOK)

        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
