Imports InovarMais.Core.Web

Partial Public Class RGPD_LogSearcher
	Inherits FormBase

Public Sub New()

	' This call is required by the Windows Form Designer.
	InitializeComponent()
    ' The viewer reads logs through the adult-education database connection string.
    LogsMainViewer1.Populate(InovarMais.Core.SQL.GetConnectionString(InovarMais.Core.Shared.BdItem.EducacaoFormacaoAdultos))

End Sub

End Class
