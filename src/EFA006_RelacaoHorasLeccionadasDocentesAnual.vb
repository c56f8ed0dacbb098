Partial Public Class EFA006_RelacaoHorasLeccionadasDocentesAnual
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

End Class
