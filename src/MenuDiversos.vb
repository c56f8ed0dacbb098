' Fills the settings tabs of TabDiversos: PopulateForm loads the global variables and the school
' tab, and each tab is then refilled whenever it is selected. Users who are not program
' administrators get no school or configuration tabs and start on index 2.
Imports Gizmox.WebGUI.Forms
Imports InovarMais.Core.Web
Imports EducacaoFormacaoAdultos.Vars
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarDestaques

Public Class MenuDiversos
    Inherits UserControlBase

#Region "Metodos"

    Public Sub PopulateForm()

        'Carrega variáveis globais
        Variaveis.CarregaVariaveisGlobais()

        ' The school tab is filled here as well as in the selection handler, under case 0.
        DadosEscola2.PopulateForm()

        'Verificar se é utilizador do programa e sendo administrador do programa pode ver as outras Definições
        If Not UserHelper.TipoUtilizadorProgramaAdministrador Then
            tabEscola.Visible = False
            tabConfiguracoes.Visible = False
            ' Index 2 is the general configuration tab, going by the Select Case below.
            TabDiversos.SelectedIndex = 2
        End If

    End Sub


#End Region

#Region "Eventos"

    Private Sub TabDiversos_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabDiversos.SelectedIndexChanged

        Dim estilo As Destaques.Styler
        Dim nomeUtilizador As String = UserHelper.NomeUtilizador
        ' Maps each button role to a style name; used only by the highlights tab in case 3.
        estilo = New Destaques.Styler With {.BtGravar = "BtGravar_Style", .BtNovoLogotipo = "AdicionarImagem", .BtApagarLogotipo = "BtApagar_Style", .BtPrevisualizar = "PreVisualizar"}

        'Populacao de cada um dos Tabs
        Select Case TabDiversos.SelectedIndex
            Case 0
                'Dados da Escola
                DadosEscola2.PopulateForm()
            Case 1
                'Utilizadores
                MenuDiversosUtilizadores1.PopulateForm()
            Case 2
                'Configurações Gerais
                DadosConfiguracoes1.PopulateForm()
            ' Passes a fixed year, an application name, two colours, the styles, the highlights
            ' and EFA connection strings, and the current user.
            Case 3
                'Diversos Destaques
                MenuDestaques1.PopulateForm(2015, "InovarEFA", Drawing.Color.FromArgb(4, 119, 146), Drawing.Color.FromArgb(2, 86, 106), estilo, InovarMais.Core.SQL.GetConnectionString(BdItem.GalmelioDest), InovarMais.Core.SQL.GetConnectionString(BdItem.EFA), nomeUtilizador)
        End Select

    End Sub

#End Region

End Class
