Partial Public Class EFA004_RelacaoHorasFrequentadasAlunos
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

End Class
