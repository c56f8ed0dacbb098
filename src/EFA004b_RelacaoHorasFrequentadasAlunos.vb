Partial Public Class EFA004b_RelacaoHorasFrequentadasAlunos
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

End Class
