' Lists, uploads, describes and deletes the documents attached to one summary record, identified
' by Pk_Sumario, which should be set before PopulateForm loads the grid. Every change goes through
' the service, and the grid is then reloaded from the service rather than edited in place. Each
' grid row keeps its DTO in Tag, and the save and delete handlers read the document key from
' there. The aAnexar flag lets the upload path reuse the save button's logic without closing the
' form.
Imports Gizmox.WebGUI.Forms
Imports System.IO
Imports System.Data.SqlClient

Public Class JAnexos

    Dim service As New InovarServices.EducacaoFormacaoAdultos.SumarioService
    Dim Linhas As New List(Of InovarServices.DALDTOs.DTODocumentosAnexoSumario)

    Dim dirtyWarning As New WarningOnDirty
    Dim aAnexar As Boolean

    Public Overloads Sub PopulateForm()
        ' Dirty warnings are off while the grid fills, so loading data is not treated as a user
        ' edit; they are switched back on at the end.
        dirtyWarning.SetWarningsToEnableTo(False)

        dirtyWarning.SetOriginalWarningControlTemplate()

        PreencheTabela()

        dirtyWarning.SetWarningsToEnableTo(True)
    End Sub

    Private Sub PreencheTabela()
        ' Linhas is replaced on every reload. The cells go in as name, description and key, so
        ' column 1 is the description that BtGravar_Click later reads back.
        Linhas = service.PreencheDocumentosSumario(Pk_Sumario)
        DGAnexos.Clear()
        For Each linha In Linhas
            DGAnexos.Rows.Add(linha.NomeFicheiro, linha.Descricao, linha.Pk_Documentosumario)
            ' The DTO kept in Tag gives the handlers the document key without parsing the cells.
            DGAnexos.LastRow.Tag = linha
        Next
    End Sub

    <System.ComponentModel.Browsable(False)>
    Property Pk_Sumario As Integer

    Private Sub BtNovo_Click(sender As Object, e As EventArgs) Handles BtNovo.Click
        ' Descriptions typed so far are saved first, because an upload reloads the grid from the
        ' service and would drop them. The form stays open for the file dialog.
        aAnexar = True
        BtGravar.PerformClick()
        aAnexar = False
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub ApagaDocumento()
        Cursor = Cursors.WaitCursor

        ' This relies on the current row, which btApagar_Click checks before asking for
        ' confirmation.
        Dim anexo As InovarServices.DALDTOs.DTODocumentosAnexoSumario = DGAnexos.CurrentRow.Tag
        service.ApagaDocumentoSumario(anexo.Pk_Documentosumario)

        PreencheTabela()

        Cursor = Cursors.Default
    End Sub


    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                                                    Handles OpenFileDialog1.FileOk
        Try
            Dim fd As OpenFileDialog = CType(sender, OpenFileDialog)
            Dim strFullPath As String = fd.FileName
            ' The bytes are read from fd.FileName, while the stored name is the posted file's own
            ' name with any folders removed.
            Dim strFileName As String = System.IO.Path.GetFileName(CType(fd.Files.Item(0), Gizmox.WebGUI.Common.Resources.HttpPostedFileHandle).PostedFileName)


            If strFullPath <> "" And strFileName <> "" Then
                ' An ID of 0 and an empty description are passed for a new upload; the description
                ' is typed later in the grid.
                SaveFileToDB(0,
                             Pk_Sumario,
                             strFullPath,
                             strFileName,
                             "")
                PreencheTabela()

            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub SaveFileToDB(IDDocumentoSumario As Integer, IdSumario As Integer, strFilePath As String, NomeF As String, Descricao As String)
        Me.Cursor = Cursors.WaitCursor
        Dim fs As System.IO.FileStream
        Dim br As System.IO.BinaryReader
        Dim fi As System.IO.FileInfo
        Dim imgdata As Byte()
        Try

            fs = New System.IO.FileStream(strFilePath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            fi = New System.IO.FileInfo(strFilePath)
            ReDim imgdata(fi.Length)
            br = New System.IO.BinaryReader(fs)
            'get file into a byte array
            imgdata = br.ReadBytes(fi.Length)
            fs.Close()

            'FECHO O FICHEIRO PARA DEBLOQUEAR ALTERACOES EM DISCO

            service.GuardaDocumentoSumario(IDDocumentoSumario, IdSumario, NomeF, Descricao, imgdata)

        Catch ex As Exception
            MyMsg.W("Erro ao guardar o Documento na Base de Dados.", "ANEXOS SINISTRO")

        Finally
            fs = Nothing
            fi = Nothing
            br = Nothing
            imgdata = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub BtFechar_Click(sender As Object, e As EventArgs)
        Me.Close()
        Me.Dispose()

    End Sub


    Private Sub BtGravar_Click(sender As Object, e As EventArgs) Handles BtGravar.Click
        ' With no rows the button does nothing, so it does not close the form either.
        If DGAnexos.Rows.Count = 0 Then Exit Sub
        Cursor = Cursors.WaitCursor
        For Each row As DataGridViewRow In DGAnexos.Rows
            Dim anexo As InovarServices.DALDTOs.DTODocumentosAnexoSumario = row.Tag
            service.GuardaDescricaoAnexoSumario(anexo.Pk_Documentosumario, row.Cells(1).Value.ToString)
        Next

        PreencheTabela()

        Cursor = Cursors.Default

        ' When BtNovo triggered the save, the form stays open so the file dialog can follow.
        If aAnexar Then Exit Sub
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        If DGAnexos.Rows.Count = 0 Or DGAnexos.CurrentRow Is Nothing Then
            MyMsg.W("Não indicou o anexo que pretende apagar.")
            Exit Sub
        End If

        ' ApagaDocumento is passed to the yes/no prompt as a callback instead of being called
        ' directly.
        MyMsg.YN("Apagar documento seleccionado.", AddressOf ApagaDocumento)
    End Sub

    Private Sub JAnexos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' BtGravar is registered as the control that the dirty warning is tied to.
        dirtyWarning.SetWarningControl(BtGravar)
        dirtyWarning.SetControlsToHandlerWhenDirty(Me)
    End Sub
End Class
