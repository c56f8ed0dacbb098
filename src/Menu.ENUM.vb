''' <summary>
''' Explicit values 0 to 7 keep each entry's number fixed if members are reordered.
''' </summary>
Public Enum MenuItem

    Alunos = 0
    Turmas = 1
    Sumarios = 2
    Diversos = 3
    Actas = 4
    AreaGestao = 5
    Sair = 6
    Inicial = 7

End Enum
