Partial Public Class EFA007_RelacaoHorasFrequentadasAlunosAnual
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

End Class
