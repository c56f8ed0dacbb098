Namespace InovarServices.Reuniao.DTO

    ' Convocatória de reunião da equipa pedagógica, com o anexo.
    Public Class ReuniaoDirectorTurma
        Public Property Pk_EquipaPedagogicaActas As Integer
        Public Property Data As Date
        Public Property Hora As String
        Public Property NomeFicheiroAnexo As String
        Public Property Anexo As Byte()
    End Class

End Namespace
