' The Basico database's classes, generated from the tables by SubSonic in the original: the columns the
' program uses; ActiveRecord does the work from the properties.
Imports SubSonic

Namespace InovarDal.DALENSINOBASICO

    Public Class Configuracao
        Inherits ActiveRecord(Of Configuracao)
        Public Shared ReadOnly Schema As New TableSchema.Table("Basico", "Configuracao", "Pk_Configuracao")
        Public Sub New(columnName As String, value As Object)
            MyBase.New(columnName, value)
        End Sub
        Public Class Columns
            Public Const Fk_Escola = "Fk_Escola"
        End Class
        Public Property UsaSige2 As Boolean
        Public Property UsaSige3 As Boolean
        Public Property Sige3WebServiceURL As String
    End Class

End Namespace
