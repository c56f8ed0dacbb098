''' <summary>
''' Single "Filtros" tab; PopulateForm only forwards loading to MenuFiltros1.
''' </summary>
Public Class MenuGestao
    Inherits InovarMais.Core.Web.UserControlBase

    ''' <summary>
    ''' Carrega dados no ecrã
    ''' </summary>
    Public Sub PopulateForm()

        ' popular menu
        Me.MenuFiltros1.PopulateForm()

    End Sub

End Class
