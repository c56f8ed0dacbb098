Namespace InovarServices.EnsinoBasico

    ' Só criado (JActualizaTurmasSige).
    Partial Public Class TurmaService
    End Class

End Namespace
