''' <summary>
''' Hides tabCargaHorariaProfessor unless UserHelper reports TipoUtilizadorProgramaAdministrador,
''' TipoUtilizadorProgramaCoordenadorEFA or TipoUtilizadorProgramaServicos, then has four child
''' menus populate themselves in turn.
''' </summary>
Public Class MenuTurmas
    Inherits InovarMais.Core.Web.UserControlBase

    Public Sub PopulateForm()
        If Not UserHelper.TipoUtilizadorProgramaAdministrador And Not UserHelper.TipoUtilizadorProgramaCoordenadorEFA And Not UserHelper.TipoUtilizadorProgramaServicos Then
            tabCargaHorariaProfessor.Visible = False
        End If

        MenuTurmasMatriculas1.PopulateForm()
        MenuTurmasAvaliacao1.PopulateForm()
        MenuCurriculosNew1.PopulateForm()
        MenuCargaHoraria1.PopulateForm()
    End Sub

End Class
