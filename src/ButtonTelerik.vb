' Collects rendered report pages and delivers them either as a direct file download or as an
' ImprimeRelatorio message on the bus. ButtonTelerik queues byte arrays, streams or Telerik
' reports exported to PDF, Word 2007 or Excel 97. Its Publish overloads fill in defaults until the
' five-argument Publish combines the queued pages by format, dispatches them and hands the list to
' Clean. Warnings added beforehand stop publishing while display is on. ButtonTelerik_v2 holds one
' finished byte array instead. Both take the default file name from IAmReportButton on the
' concrete button.
Imports InovarMais.Auxilio
Imports InovarMais.Reporting
Imports Telerik.Reporting
Imports System.IO
Imports InovarDal.Utility
Imports InovarMais.Core.Web.UserControls
Imports InovarMais.Core.BusinessLayer
Imports InovarMais.Core.Shared
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Public Class ButtonTelerik
    Inherits ButtonReportGUI

#Region " Construtor "

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Atributos "

    ''' <summary>
    ''' Pages waiting for the next Publish, in the order added. Pages from several AddPage calls
    ''' before one Publish end up in the same output.
    ''' </summary>
    Private pPages As New List(Of Stream)
    ''' <summary>
    ''' When False, neither pending warnings nor the empty-result message are shown.
    ''' </summary>
    Private pShowWarning As Boolean = True
    ''' <summary>
    ''' While pShowWarning is True, any entry here stops the next Publish.
    ''' </summary>
    Private pWarnings As New List(Of String)

#End Region

#Region " Propriedades "


#End Region

#Region " Metodos "

    ''' <summary>
    ''' Null or zero-length arrays are skipped. This also absorbs the Nothing that Export returns
    ''' for an unsupported format, so such a report adds no page.
    ''' </summary>
    Public Sub AddPage(ByVal page As Byte())
        If page Is Nothing OrElse page.Length = 0 Then
            Exit Sub
        End If
        pPages.Add(New MemoryStream(page))
    End Sub
    ''' <summary>
    ''' Stores the stream as given, even Nothing. Publish removes null entries before counting
    ''' pages.
    ''' </summary>
    Public Sub AddPage(ByVal page As Stream)
        pPages.Add(page)
    End Sub
    Public Sub AddPage(ByVal rpt As Report)
        AddPage(rpt, DownloadContentType.PDF)
    End Sub
    Public Sub AddPage(rpt As Report, format As DownloadContentType)
        AddPage(Export(rpt, format))
    End Sub

    Public Sub AddWarning(ByVal text As String)
        pWarnings.Add(text)
    End Sub

    ''' <summary>
    ''' Adds the report as a PDF page, then publishes everything queued so far, including earlier
    ''' pages.
    ''' </summary>
    Public Function Publish(ByVal rpt As Report, ByVal send As Boolean) As Byte()
        Return Publish(rpt, send, DownloadContentType.PDF, ".pdf")
    End Function

    Public Function Publish(ByVal rpt As Report, ByVal send As Boolean, format As DownloadContentType, extension As String) As Byte()
        AddPage(rpt, format)
        Return Publish(send, format, extension)
    End Function

    Public Function Publish(ByVal send As Boolean) As Byte()
        Return Publish(send, DownloadContentType.PDF, ".pdf")
    End Function

    ''' <summary>
    ''' Uses NomeReduzidoRelatorio as the file name. If the concrete button does not implement
    ''' IAmReportButton, this returns Nothing and leaves queued pages and warnings as they are.
    ''' </summary>
    Public Function Publish(ByVal send As Boolean, format As DownloadContentType, extension As String, Optional ByVal emptyWarning As String = "") As Byte()
        Dim iPublisher As IAmReportButton = TryCast(Me, IAmReportButton)
        If iPublisher Is Nothing Then
            Return Nothing
        End If
        Return Publish(send, format, extension, emptyWarning, iPublisher.NomeReduzidoRelatorio)
    End Function

    ''' <summary>
    '''     Faz o mesmo que Publish(rpt, send, DownloadContentType.PDF, ".pdf"), mas permite ter um nome de ficheiro diferente
    ''' </summary>
    ''' <param name="rpt">Relatório Telerik</param>
    ''' <param name="send">Faz submit da página. A maior parte dos relatórios, excepto esporádicos</param>
    ''' <param name="format">Tipo do formato do documento. Define também se é comprimido ou não</param>
    ''' <param name="extension">Extensão do ficheiro</param>
    ''' <param name="fileName">Nome customizado do ficheiro. Por omissão é o nome reduzido do relatório</param>
    ''' <returns>Array de bytes do documento</returns>
    Public Function PublishWithFileName(ByVal rpt As Report, ByVal send As Boolean, format As DownloadContentType, extension As String, fileName As String) As Byte()
        AddPage(rpt, format)
        Return PublishWithFileName(send, format, extension, fileName)
    End Function

    ''' <summary>
    '''     Faz o mesmo que Publish(send, DownloadContentType.PDF, ".pdf"), mas permite ter um nome de ficheiro diferente
    ''' </summary>
    ''' <param name="send">Faz submit da página. A maior parte dos relatórios, excepto esporádicos</param>
    ''' <param name="format">Tipo do formato do documento. Define também se é comprimido ou não</param>
    ''' <param name="extension">Extensão do ficheiro</param>
    ''' <param name="fileName">Nome customizado do ficheiro. Por omissão é o nome reduzido do relatório</param>
    ''' <returns>Array de bytes do documento</returns>
    Public Function PublishWithFileName(ByVal send As Boolean, format As DownloadContentType, extension As String, fileName As String) As Byte()
        Return Publish(send, format, extension, "", fileName)
    End Function

    ''' <summary>
    ''' The format decides how pages are combined, and it replaces the caller's format and
    ''' extension. For formats other than PDF, WORD2007 and EXCEL97, doc stays Nothing and the given
    ''' extension is kept.
    ''' </summary>
    Public Function Publish(ByVal send As Boolean, format As DownloadContentType, extension As String, ByVal emptyWarning As String, fileName As String) As Byte()
        ' When pending warnings are shown, nothing is exported and both pages and warnings stay
        ' queued. With warnings hidden, this check is skipped and the next reset discards them
        ' unseen.
        If pShowWarning AndAlso pWarnings.Count > 0 Then
            ' Distinct keeps the first occurrence of each text, so warnings X, X, Y are joined as
            ' two lines, X then Y.
            MyMsg.W(String.Join(vbCrLf, pWarnings.Distinct()))
            Return Nothing
        End If

        pWarnings = New List(Of String)

        Dim doc As Byte() = Nothing

        'Remove any empty page (fichas com ausências)
        pPages.RemoveAll(Function(x) x Is Nothing)

        ' With no pages left, a non-empty emptyWarning replaces the standard no-records text.
        ' Either is suppressed when warnings are hidden.
        If Not pPages.Any() Then
            If (pShowWarning) Then
                If emptyWarning = "" Then
                    MyMsg.W(MyMsg.MyWarnings.NaoExistemRegistosParaImprimir)
                Else
                    MyMsg.W(emptyWarning)
                End If
            End If
            Return Nothing
        Else
            If format = DownloadContentType.PDF Then
                ' All pages go to UtilService.JuntarVariosPDFsNumSo to give one byte array. The
                ' extension is forced to .pdf whatever was passed.
                doc = UtilService.JuntarVariosPDFsNumSo(pPages)
                extension = ".pdf"
            ElseIf format = DownloadContentType.WORD2007 Then
                ' One Word page is sent as is. Two or more are zipped with .docx as the extension
                ' argument, and format and extension switch to ZIP, so three pages named EFA010 go
                ' out as EFA010.zip. Excel below follows the same rule with .xls.
                If pPages.Count = 1 Then
                    doc = pPages(0).ToByteArray
                    format = DownloadContentType.WORD2007
                    extension = ".docx"
                Else
                    doc = Zip.CompressStreamsToByteArray(pPages, ".docx")
                    format = DownloadContentType.ZIP
                    extension = ".zip"
                End If
            ElseIf format = DownloadContentType.EXCEL97 Then
                If pPages.Count = 1 Then
                    doc = pPages(0).AsByteArray
                    format = DownloadContentType.EXCEL97
                    extension = ".xls"
                Else
                    doc = Zip.CompressStreamsToByteArray(pPages, ".xls")
                    format = DownloadContentType.ZIP
                    extension = ".zip"
                End If
            End If

            ' True sends the file as fileName plus the final extension. False publishes the bytes
            ' with this session's id, keeping name and extension separate.
            If send Then
                SendFile(doc, fileName & extension, format)
            Else
                Bus.Publish(Of EducacaoFormacaoAdultos.Msg.ImprimeRelatorio)(
                    New EducacaoFormacaoAdultos.Msg.ImprimeRelatorio(Me.SessionId, doc, fileName, extension, format))
            End If

            'Finally...
            pPages.Clean()

            Return doc
        End If
    End Function

    ''' <summary>
    ''' Only three formats are rendered; any other yields Nothing.
    ''' </summary>
    Public Function Export(ByVal rpt As Report, format As DownloadContentType) As Byte()
        If format = DownloadContentType.PDF Then
            Return rpt.ToPDF()
        ElseIf format = DownloadContentType.WORD2007 Then
            Return rpt.ToWord2007()
        ElseIf format = DownloadContentType.EXCEL97 Then
            Return rpt.ToExcel97()
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Holds for every later Publish until ShowWarningMessage; Publish never changes the flag.
    ''' </summary>
    Public Sub HideWarningMessage()
        pShowWarning = False
    End Sub
    Public Sub ShowWarningMessage()
        pShowWarning = True
    End Sub

    ''' <summary>
    ''' The page list is dropped, so AddPage and Publish must not follow disposal.
    ''' </summary>
    Private Sub ButtonTelerik_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        pPages = Nothing
    End Sub

#End Region

End Class

''' <summary>
''' The caller supplies finished bytes, so there is no merging, zipping or warning queue.
''' </summary>
Public Class ButtonTelerik_v2
    Inherits ButtonReportGUI

#Region " Construtor "

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " Atributos "

    Private pContent As Byte()
    Private pShowWarning As Boolean = True

#End Region

#Region " Propriedades "


#End Region

#Region " Metodos "

    ''' <summary>
    ''' Replaces any previous content rather than appending.
    ''' </summary>
    Public Sub AddContent(content As Byte())
        pContent = content
    End Sub

    Public Function Publish(ByVal send As Boolean) As Byte()
        Return Publish(send, DownloadContentType.PDF)
    End Function

    ''' <summary>
    ''' The interface check comes before the empty check, so a button without IAmReportButton
    ''' returns Nothing silently even when it has content.
    ''' </summary>
    Public Function Publish(ByVal send As Boolean, format As DownloadContentType) As Byte()
        Dim iPublisher As IAmReportButton = TryCast(Me, IAmReportButton)
        If iPublisher Is Nothing Then
            Return Nothing
        End If

        If pContent Is Nothing OrElse pContent.Length = 0 Then
            If pShowWarning Then
                MyMsg.W(MyMsg.MyWarnings.NaoExistemRegistosParaImprimir)
            End If
            Return Nothing
        End If

        ' EXCEL97 gives .xls and WORD2007 gives .docx. PDF or any other format keeps .pdf, while
        ' the format itself is passed on unchanged.
        Dim strExtension As String = ".pdf"
        If format = DownloadContentType.EXCEL97 Then
            strExtension = ".xls"
        ElseIf format = DownloadContentType.WORD2007 Then
            strExtension = ".docx"
        End If

        If send Then
            'Submete o ficheiro
            SendFile(pContent, iPublisher.NomeReduzidoRelatorio & strExtension, format)
        Else
            Bus.Publish(Of EducacaoFormacaoAdultos.Msg.ImprimeRelatorio)(
                New EducacaoFormacaoAdultos.Msg.ImprimeRelatorio(Me.SessionId, pContent, iPublisher.NomeReduzidoRelatorio, strExtension, format))
        End If

        ' Content is cleared after dispatch, so a second Publish without a new AddContent takes
        ' the empty path.
        Dim doc As Byte() = pContent
        pContent = Nothing

        Return doc
    End Function

    Public Sub HideWarningMessage()
        pShowWarning = False
    End Sub
    Public Sub ShowWarningMessage()
        pShowWarning = True
    End Sub

    Private Sub ButtonTelerik_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        pContent = Nothing
    End Sub

#End Region

End Class
