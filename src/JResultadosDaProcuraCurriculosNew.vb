' Shows a grid of referential codes for a course's levels and reports the row the user
' double-clicks. PopulateForm must be called first: it maps the course key to a list of levels, or
' sets _NaoTemCursos and stops. PreencheCursos then queries the service once per level and fills
' the grid. A double-click raises EscolheuElemento with that row's data, then closes and disposes
' the form.
Imports InovarServices.DALDTOs
Imports InovarServices
Imports InovarMais.Core

Public Class JResultadosDaProcuraCurriculosNew

    Dim Service As New InovarServices.EducacaoFormacaoAdultos.EFAService
    Event EscolheuElemento(Codigo As String, Nome As String, nivel As Integer)
    ''' <summary>
    ''' Levels as space-separated text, split and parsed to integers by PreencheCursos.
    ''' </summary>
    Private _Nivel As String
    Private Inicio As Boolean

    ''' <summary>
    ''' This code only ever sets it to True, for courses with no level list or when the grid ends up
    ''' empty.
    ''' </summary>
    Public _NaoTemCursos As Boolean

    Public Sub PopulateForm(Pk_Curso As Integer)

        Select Case Pk_Curso

            Case 7, 9 'Alfa/CETA1  - 2
                _Nivel = "2"

            Case 11, 14, 16 'CETA2/EFA CERTIFICAÇÃO/EFA DUPLA CERTIFICAÇÃO 3 4 5
                ' For example, "3 4 5" becomes three service calls, for levels 3, 4 and 5.
                _Nivel = "3 4 5"

            ' Courses without a level list return here, leaving the grid unfilled and
            ' _NaoTemCursos set.
            Case 8, 10, 12, 13, 15 'vidros/tpad/EFA DUAL/CETA3
                _NaoTemCursos = True
                Exit Sub

            Case Else
                _NaoTemCursos = True
                Exit Sub

        End Select

        PreencheCursos()

    End Sub


    Private Sub PreencheCursos()
        Dim lst = Split(_Nivel, " ")
        Dim Final As New List(Of DTOListagemCodigosReferenciais)
        For Each nvl In lst
            Dim tmp = Service.DaCodigosReferenciaisEDesignacoes(CInt(nvl))

            Final.AddRange(tmp)
        Next


        UiExtensions.Clear(DGResultadosPesquisa)
        For Each c In Final
            ' Entries with an empty code are skipped, so they never reach the grid.
            If (c.CodigoRefencia = "") Then

            Else
                DGResultadosPesquisa.Rows.Add(c.CodigoRefencia, c.Referencial)
                ' The row's Tag holds the DTO so the double-click handler can read it back.
                UiExtensions.LastRow(Me.DGResultadosPesquisa).Tag = c
            End If
        Next

        ' Sorting after all levels are added merges the separate query results into one order.
        DGResultadosPesquisa.Sort(dgtArea, System.ComponentModel.ListSortDirection.Ascending)


        If (DGResultadosPesquisa.Rows.Count = 0) Then
            _NaoTemCursos = True
        End If
    End Sub


    Private Sub DGResultadosPesquisa_CellDoubleClick(sender As Object, e As Gizmox.WebGUI.Forms.DataGridViewCellEventArgs) Handles DGResultadosPesquisa.CellDoubleClick

        If DGResultadosPesquisa.CurrentRow Is Nothing Then
            Return
        End If

        Dim Curso = CType(DGResultadosPesquisa.CurrentRow.Tag, DTOListagemCodigosReferenciais)

        RaiseEvent EscolheuElemento(Curso.CodigoRefencia, Curso.Referencial, Curso.Nivel)

        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Closes the form without raising EscolheuElemento.
    ''' </summary>
    Private Sub BtFechar_Click(sender As Object, e As System.EventArgs)
        Me.Close()
        Me.Dispose()
    End Sub

End Class
