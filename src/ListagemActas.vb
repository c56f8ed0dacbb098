' Lists the meeting minutes of one class in a grid and lets the user select, create or delete a
' minute and upload, download or remove a file attached to it. PopulateForm stores the class key,
' enables the New button by permission and fills the grid, with each row's Tag holding its minute
' object. A row click stores that minute in cActa and its row index in cLinha, which the upload,
' download and attachment-delete handlers then use. Selection changes are raised as
' ActaSeleccionadaChanged, where 0 means no minute is selected, and CriarNovaActa asks the host to
' start a new minute.
Imports Gizmox.WebGUI.Common
Imports System.IO
Imports Gizmox.WebGUI.Forms


Public Class ListagemActas
    Inherits InovarMais.Core.Web.UserControlBase


#Region "Variáveis a usar dentro de toda a classe"
    ''' <summary>
    ''' Raised with the selected minute's key, or with 0 after the grid is refilled or a minute is
    ''' deleted, so listeners can clear their view.
    ''' </summary>
    Public Event ActaSeleccionadaChanged(ByVal pkacta As Integer)
    Event CriarNovaActa()
    Dim sDocente As New InovarServices.EducacaoFormacaoAdultos.DocenteService
    Dim sActas As New InovarServices.EducacaoFormacaoAdultos.ActasService
    ''' <summary>
    ''' Minute of the last clicked row, shared by the upload, attachment-delete and download
    ''' handlers.
    ''' </summary>
    Dim cActa As InovarServices.Reuniao.DTO.ReuniaoDirectorTurma
    ''' <summary>
    ''' Grid row index of cActa, used when removing an attachment to reset that row's tooltips.
    ''' </summary>
    Dim cLinha As Integer
    Dim pkTurma As Integer
#End Region
    Public Sub PopulateForm(ByVal idTurma As Integer)

        ' Skips service calls while the control is shown in the designer.
        If IsInDesignMode Then Exit Sub

        dgtbtnAnexo.Image = MyResources.GetIcon(MyResourcesIcons.attach)
        dgtbtnAnexo.ImageLayout = DataGridViewImageCellLayout.Stretch

        Cursor = Cursors.WaitCursor

        pkTurma = idTurma

        Dim editar As Boolean
        Dim IsFromCandidaturas As Boolean

        'verificar permissões 
        IsFromCandidaturas = sDocente.VerificaSeProfessorEDT(UserHelper.UtilizadorProgramaPKProfessor, pkTurma)
        ' New is enabled for administrators, EFA coordinators, or the teacher for whom
        ' VerificaSeProfessorEDT returns True for this class.
        editar = UserHelper.TipoUtilizadorProgramaAdministrador Or UserHelper.TipoUtilizadorProgramaCoordenadorEFA

        BtNovo.Enabled = editar Or IsFromCandidaturas

        FillDGListagemActas(True)

        Cursor = Cursors.Default
    End Sub
    Private Sub FillDGListagemActas(ByVal sendevent As Boolean)

        ' Clearing both the grid and cActa keeps a handler from acting on a minute from the
        ' previous fill.
        Me.DGListagemActas.Clear()
        cActa = Nothing

        ' A class key of 0 or less leaves the grid empty.
        If pkTurma > 0 Then

            Dim acta As InovarServices.Reuniao.DTO.ReuniaoDirectorTurma

            For Each acta In sActas.DaListaDataHorasEAnexoActas(pkTurma)
                Me.DGListagemActas.Rows.Add(acta.Data.To_ddmmyyyy_ZeroPadded, acta.Hora)
                ' Handlers read the minute back from the row Tag instead of parsing cell text.
                Me.DGListagemActas.LastRow.Tag = acta
                SetToolTipToAttachement(Me.DGListagemActas.LastRow.Index, acta.NomeFicheiroAnexo)
            Next

        End If

        ' Delete stays disabled until a row is clicked.
        BtApagar.Enabled = False

        If sendevent Then
            RaiseEvent ActaSeleccionadaChanged(0)
        End If

    End Sub

    Private Sub SetToolTipToAttachement(ByVal row As Integer, ByVal anexo As String)

        Dim tooltip As String = "Clique para adicionar/alterar o anexo" & vbCrLf & "Clique direito ou Delete para eliminá-lo"
        Dim tooltipComAnexo As String = tooltip & vbCrLf & "Duplo click para descarregar o anexo: "

        Dim cell As DataGridViewCell

        For Each cell In DGListagemActas.Rows(row).Cells
            ' Every cell shows the download hint with the file name only when the minute has an
            ' attachment; otherwise its tooltip is empty.
            cell.ToolTipText = If(anexo = "", "", tooltipComAnexo & anexo)
            cell.Update()
        Next


        '' de modo a não mostrar o nome do ficheiro anexo
        DGListagemActas(dgtbtnAnexo.Index, row).ToolTipText = tooltip
        DGListagemActas(dgtbtnAnexo.Index, row).Update()
    End Sub

    Private Sub DGListagemActas_CellClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListagemActas.CellClick

        ' Clicks the grid helper reports as to be skipped leave the selection unchanged.
        If DGListagemActas.SkipCellClick(e) Then Exit Sub

        Cursor = Cursors.WaitCursor

        Dim row As DataGridViewRow = DGListagemActas.Rows(e.RowIndex)

        cActa = CType(row.Tag, InovarServices.Reuniao.DTO.ReuniaoDirectorTurma)
        cLinha = e.RowIndex

        ' variavel criada para permitir apresentar a acta em reporting
        ReportHelper.Reporting_PK_EquipaPedagogicaActa = cActa.Pk_EquipaPedagogicaActas

        BtApagar.Enabled = True

        RaiseEvent ActaSeleccionadaChanged(cActa.Pk_EquipaPedagogicaActas)

        ' A click on the attachment column both selects the row and opens the file dialog, whose
        ' FileOk handler uploads the file for cActa.
        If e.ColumnIndex = dgtbtnAnexo.Index Then

            OpenFileDialog1.ShowDialog()

        End If

        Cursor = Cursors.Default

    End Sub


    Private Sub BtNovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtNovo.Click
        BtApagar.Enabled = False

        RaiseEvent CriarNovaActa()
    End Sub

    Private Sub BtApagar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtApagar.Click
        ' ApagaConvocatoria runs only as the callback of a Yes answer.
        MyMsg.YN("Apagar a convocatória selecionada?", "Apagar Convocatória", AddressOf ApagaConvocatoria)
    End Sub

    Private Sub ApagaConvocatoria()
        Cursor = Cursors.WaitCursor

        ' The minute to delete is read again from the current row rather than taken from cActa.
        Dim row As DataGridViewRow = Me.DGListagemActas.CurrentRow

        cActa = CType(row.Tag, InovarServices.Reuniao.DTO.ReuniaoDirectorTurma)

        ' The other-elements rows and the agenda rows go first, matched by their foreign key, and
        ' the minute record itself is deleted last.
        SubSonic.ActiveRecord(Of InovarDal.DALEducacaoFormacaoAdultos.EquipaPedagogicaActasOutrosElementos).Delete(InovarDal.DALEducacaoFormacaoAdultos.EquipaPedagogicaActasOutrosElementos.Columns.Fk_EquipaPedagogicaActas, cActa.Pk_EquipaPedagogicaActas)

        SubSonic.ActiveRecord(Of InovarDal.DALEducacaoFormacaoAdultos.EquipaPedagogicaActasOrdemTrabalhos).Delete(InovarDal.DALEducacaoFormacaoAdultos.EquipaPedagogicaActasOrdemTrabalhos.Columns.Fk_EquipaPedagogicaActas, cActa.Pk_EquipaPedagogicaActas)

        SubSonic.ActiveRecord(Of InovarDal.DALEducacaoFormacaoAdultos.EquipaPedagogicaActas).Delete(cActa.Pk_EquipaPedagogicaActas)

        'apaga a linha da Grid View
        Me.DGListagemActas.Rows.Remove(Me.DGListagemActas.CurrentRow)
        Me.DGListagemActas.Update()

        BtApagar.Enabled = False
        cActa = Nothing

        ' Listeners are told no minute is selected any more.
        RaiseEvent ActaSeleccionadaChanged(0)

        Cursor = Cursors.Default

    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

        Try

            Dim oFile As OpenFileDialog = CType(sender, OpenFileDialog)
            Dim szPath As String = oFile.FileName
            ' The stored file name is the last segment of the posted file name, while the bytes
            ' are read from the path in FileName.
            Dim szFile As String = System.IO.Path.GetFileName(oFile.Files(0).PostedFileName)

            Dim bytFileBytes() As Byte
            ' An empty path or file name saves nothing.
            If szPath = "" Or szFile = "" Then Exit Sub

            Dim fileinf As New System.IO.FileInfo(szPath)

            ' A zero-length file is ignored.
            If fileinf.Length = 0 Then Exit Sub

            Dim fstrm As New System.IO.FileStream(szPath, FileMode.Open, FileAccess.Read)
            Dim myFile As New System.IO.FileInfo(szPath)
            ReDim bytFileBytes(CInt(myFile.Length))
            Dim objBr As New BinaryReader(fstrm)
            bytFileBytes = objBr.ReadBytes(CInt(myFile.Length))
            fstrm.Close()

            ' After saving, the in-memory minute gets the same bytes and name so a double click
            ' can download them without refilling the grid.
            sActas.GravaAnexoEquipaPedagogicaActas(cActa.Pk_EquipaPedagogicaActas, bytFileBytes, szFile)
            cActa.Anexo = bytFileBytes

            cActa.NomeFicheiroAnexo = szFile

            SetToolTipToAttachement(DGListagemActas.CurrentRow.Index, szFile)
        Catch ex As Exception
            ' Any failure only shows a warning; if it comes before the save, the minute keeps its
            ' previous attachment.
            MyMsg.W("Erro ao guardar o anexo.")
        End Try

    End Sub

    Private Sub DGListagemActas_CellDoubleClick(ByVal sender As Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGListagemActas.CellDoubleClick
        ' caso se tenha apresentado o messagebox sair da rotina para evitar erro em duplo click
        If DGListagemActas.CurrentRow Is Nothing Then Exit Sub

        ' Double clicks on the attachment column are ignored because a single click there already
        ' opens the upload dialog.
        If e.ColumnIndex = dgtbtnAnexo.Index Then
            Exit Sub
        End If

        Dim row As DataGridViewRow = DGListagemActas.Rows(e.RowIndex)
        cActa = CType(row.Tag, InovarServices.Reuniao.DTO.ReuniaoDirectorTurma)

        ' An empty file name is how a minute without an attachment is recognised.
        If cActa.NomeFicheiroAnexo = "" Then
            MyMsg.W("Não existe anexo para descarregar.")
            Exit Sub
        End If

        ' The file is sent with the Plain content type whatever its real type.
        SendFile(cActa.Anexo, cActa.NomeFicheiroAnexo, InovarMais.Core.Shared.DownloadContentType.Plain)
    End Sub

    Private Sub AskToDeleteAttachement()

        ' With no minute selected there is nothing to delete.
        If cActa Is Nothing Then Exit Sub

        If cActa.NomeFicheiroAnexo = "" Then
            MyMsg.W("A convocatória selecionada não tem anexo para eliminar.")
            Exit Sub
        End If

        MyMsg.YN(String.Concat("Deseja eliminar o anexo da convocatória: ", cActa.Data.To_ddmmyyyy_ZeroPadded, " - ", cActa.Hora, "?"), AddressOf DeleteAttachement)

    End Sub

    Private Sub DeleteAttachement()
        Cursor = Cursors.WaitCursor

        ' The attachment is removed in the database first, then the tooltips of row cLinha are
        ' reset and the in-memory minute is cleared.
        sActas.ApagaAnexoEquiPedagogicaActa(cActa.Pk_EquipaPedagogicaActas)

        SetToolTipToAttachement(cLinha, "")

        cActa.Anexo = Nothing
        cActa.NomeFicheiroAnexo = ""

        Cursor = Cursors.Default
    End Sub

    Private Sub DGListagemActas_MenuClick(ByVal objSource As Object, ByVal objArgs As Gizmox.WebGUI.Forms.MenuItemEventArgs) Handles DGListagemActas.MenuClick
        ' Only menu items tagged "Del" do anything here.
        If (objArgs.MenuItem.Tag.ToString() = "Del") Then
            AskToDeleteAttachement()
        End If
    End Sub

End Class
