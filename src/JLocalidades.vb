' A postal-code lookup form. The caller sets ValorCP3, ValorCP4 and ValorLocalidade and then calls
' PopulateForm, which fills the DGCTT grid from UtilService.DaListaCodigosPostais. Pressing Enter
' in the CP4 or locality box runs the search again with CP3 left blank. Double-clicking a row
' copies its values into the public fields, raises EscolheuCodigoPostal, and then closes and
' disposes the form.
Imports Gizmox.WebGUI.Forms

Imports InovarServices
Imports InovarServices.GLOBAL_

Public Class JLocalidades
    Inherits InovarMais.Core.Web.FormBase


    Public Event EscolheuCodigoPostal(ByVal IDCodigo As Integer, ByVal CP4 As Integer, ByVal CP3 As String, ByVal Localidade As String)

    Private EscolheuValor As Boolean
    Public ValorCP3 As String = ""
    Public ValorCP4 As String = ""
    Public ValorLocalidade As String = ""
    Private IDCodigoPostal As Long

    Private ServicoUtil As New UtilService
    Dim DSCTT As New DataSet

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor
        Me.txtCP4.Validator = Utils.PositiveInteger()

        PreencheCodigosPostais(Me.ValorCP3, Me.ValorCP4, Me.ValorLocalidade)


        Me.Cursor = Cursors.Default
    End Sub




    Private Sub PreencheCodigosPostais(ByVal C3 As String, ByVal C4 As String, ByVal Localidade As String)

        ' When all three criteria are empty, the method returns without querying, so the grid
        ' keeps whatever rows it already shows.
        If C4 = "" And C3 = "" And Localidade = "" Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        DSCTT.Clear()
        ' Turning off auto-generation means only the grid's predefined columns are displayed.
        DGCTT.AutoGenerateColumns = False
        Me.DGCTT.DataSource = ServicoUtil.DaListaCodigosPostais(C4, C3, Localidade).Tables(0)


        Me.Cursor = Cursors.Default
    End Sub
    Private Sub DGCTT_CellDoubleClick(ByVal sender As System.Object, ByVal e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGCTT.CellDoubleClick

        If DGCTT.CurrentRow Is Nothing Then
            Exit Sub
        End If

        EscolheuValor = True

        ' A DBNull cell leaves the matching field at its previous value, such as the value the
        ' caller set.
        If Not DGCTT.CurrentRow.Cells(Me.dgtTCP4.Index).Value Is DBNull.Value Then
            Me.ValorCP4 = DGCTT.CurrentRow.Cells(Me.dgtTCP4.Index).Value.ToString
        End If
        If Not DGCTT.CurrentRow.Cells(Me.dgtTCP3.Index).Value Is DBNull.Value Then
            Me.ValorCP3 = DGCTT.CurrentRow.Cells(Me.dgtTCP3.Index).Value.ToString
        End If
        If Not DGCTT.CurrentRow.Cells(Me.dgtLocalidade.Index).Value Is DBNull.Value Then
            Me.ValorLocalidade = DGCTT.CurrentRow.Cells(Me.dgtLocalidade.Index).Value.ToString
        End If

        ' A blank or all-space CP4 is sent as 0, while a CP4 of "4000" is sent as 4000.
        RaiseEvent EscolheuCodigoPostal(CInt(DGCTT.CurrentRow.Cells(Me.dgtID.Index).Value), If(Trim(Me.ValorCP4) = "", 0, CInt(Me.ValorCP4)), Me.ValorCP3, Me.ValorLocalidade)

        ' The form closes only after the event is raised, so handlers can still read the public
        ' fields.
        Me.Close()
        Me.Dispose()

    End Sub


    ''' <summary>
    ''' The search runs only when the box is not blank. It passes the text of both boxes, with CP3
    ''' always empty.
    ''' </summary>
    Private Sub txtCP4_EnterKeyDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCP4.EnterKeyDown
        If Not Trim(txtCP4.Text) = "" Then
            PreencheCodigosPostais("", txtCP4.Text, txtLocalidade.Text)
        End If
    End Sub

    Private Sub txtLocalidade_EnterKeyDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLocalidade.EnterKeyDown
        If Not Trim(txtLocalidade.Text) = "" Then
            PreencheCodigosPostais("", txtCP4.Text, txtLocalidade.Text)
        End If
    End Sub

    ''' <summary>
    ''' Closes the form without raising the selection event.
    ''' </summary>
    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

End Class
