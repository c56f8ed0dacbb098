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
    End Class

End Namespace
