' A simpler page header user control sets the header logo and the school name when PopulateForm is
' called. Unlike the teacher header, it has no class picker, shows no student and takes no part in
' bus messages.
Imports System.Web.HttpContext
Imports System.Web.HttpServerUtility
Imports System.Web.HttpApplication
Imports System.Web.HttpSessionState
Imports System.Web.HttpRequest
Imports Gizmox.WebGUI.Common
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common.Dialogs
Imports Gizmox.WebGUI.Common.Resources
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarMais.Core.Web.Components
Imports InovarMais.Core.Context
Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarServices.GLOBAL_
Imports InovarServices
Imports InovarDal


Public Class EntradaSimples
    Inherits InovarMais.Core.Web.UserControlBase

#Region "Declarations"


#End Region

#Region "Methods"

    Public Sub PopulateForm()
        Me.PbLogoHeader.BackgroundImage = MyResources.GetImage(MyResourcesImages.LogoHeader)
        Me.lblNomeEscola.Text = UserHelper.EscolaNomeEscola

    End Sub
#End Region

End Class
