Imports System.IO
Imports InovarMais.Core.Extensions
Imports UglyToad.PdfPig.Writer

Namespace InovarServices.GLOBAL_

    Partial Public Class UtilService

        ' Junta os PDF, pela ordem da lista, num só (PdfPig); com fechar, as streams são fechadas.
        Public Shared Function JuntarVariosPDFsNumSo(pdfs As List(Of Stream), Optional fechar As Boolean = False) As Byte()
            JuntarVariosPDFsNumSo = PdfMerger.Merge(pdfs.Select(Function(p) p.AsByteArray()).ToList())
            If fechar Then pdfs.Clean()
        End Function

    End Class

End Namespace
