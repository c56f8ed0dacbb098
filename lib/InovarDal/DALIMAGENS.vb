' The Imagens database's classes, generated from the tables by SubSonic in the original: the columns the
' program uses; ActiveRecord does the work from the properties.
Imports SubSonic

Namespace InovarDal.DALIMAGENS

    Public Class LogotiposRelatoriosEnsinoBasico
        Inherits ActiveRecord(Of LogotiposRelatoriosEnsinoBasico)
        Public Shared ReadOnly Schema As New TableSchema.Table("Imagens", "LogotiposRelatoriosEnsinoBasico", "Pk_LogotiposRelatoriosEnsinoBasico")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
        Public Property LogotipoFundoSocialEuropeu As Byte()
        Public Property LogotipoEscolaNaImpressao As Boolean
        Public Property LogotipoEscola As Byte()
        Public Property LogotipoEscolaPosicao As String
        Public Property LogotipoMinisterioNaImpressao As Boolean
        Public Property LogotipoME As Byte()
        Public Property LogotipoMEPosicao As String
        Public Property LogotipoFundoSocialEuropeuNaImpressao As Boolean
    End Class

End Namespace
