' Gathers report buttons from a form's controls and opens the report listing dialog with them.
' DadosLista passes each top-level control that has children to MaisDados, which checks only that
' control's direct children, so buttons nested deeper are not found. No dialog opens when the list
' is empty.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Public Class PrintHelper

    Inherits Form

    Friend Shared Sub ListagemRelatorios(crtl As Control.ControlCollection)

        Dim lista = DadosLista(crtl)
        If lista.Count = 0 Then
            Exit Sub
        End If

        Using w = New JListagemRelatorios
            w.PopulateForm(lista)
            w.ShowDialog()
        End Using
    End Sub

    Private Shared Function DadosLista(crtl As Control.ControlCollection) As List(Of Relatorio)

        Dim result = New List(Of Relatorio)

        Try
            For Each item As Control In crtl

                If item.HasChildren Then
                    result.AddRange(MaisDados(item))
                End If

            Next

        Catch
            ' Any failure, such as a non-numeric Tag, shows a warning and keeps the reports
            ' already gathered from earlier containers.
            MyMsg.W("Não foi possível carregar o(s) relatório(s).")
        End Try

        Return result
    End Function

    Private Shared Function MaisDados(crtl As Control) As List(Of Relatorio)

        Dim result = New List(Of Relatorio)
        For Each item As Control In crtl.Controls

            If (GetType(IAmReportButton).IsAssignableFrom(item.GetType)) Then
                Dim btn As IAmReportButton = CType(item, IAmReportButton)
                Dim msg = Trim($"({btn.NomeReduzidoRelatorio})")
                Dim hasFullReducedName = btn.NomeExtensoRelatorio.Contains(msg)
                ' Example: short name R1 and long name "Lista (R1)" give "Lista " with its
                ' trailing space, because only the "(R1)" text is removed.
                Dim nomeExt = If(hasFullReducedName, Replace(btn.NomeExtensoRelatorio, msg, ""), btn.NomeExtensoRelatorio)
                ' The control Tag becomes the menu code through CInt, and item.ToString becomes
                ' FullName, which is later used for the certification lookup.
                result.Add(New Relatorio(btn.NomeReduzidoRelatorio, nomeExt, btn, item.Visible, CInt(CType(item, Component).Tag), item.ToString))
            End If

        Next item

        Return result
    End Function


End Class
