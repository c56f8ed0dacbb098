' The GestRec database's classes, generated from the tables by SubSonic in the original: the columns the
' program uses; ActiveRecord does the work from the properties.
Imports SubSonic

Namespace InovarDal.DALGESTREC

    Public Class Pessoal
        Inherits ActiveRecord(Of Pessoal)
        Public Shared ReadOnly Schema As New TableSchema.Table("GestRec", "Pessoal", "Pk_Pessoal")
        Public Sub New(keyID As Object)
            MyBase.New(keyID)
        End Sub
    End Class

End Namespace
