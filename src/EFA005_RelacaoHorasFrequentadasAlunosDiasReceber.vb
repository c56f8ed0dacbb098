Partial Public Class EFA005_RelacaoHorasFrequentadasAlunosDiasReceber
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

End Class
