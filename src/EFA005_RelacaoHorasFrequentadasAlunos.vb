Partial Public Class EFA005_RelacaoHorasFrequentadasAlunos
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

End Class
