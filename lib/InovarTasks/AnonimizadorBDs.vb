Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarTasks

    ' Substitui os dados pessoais das bases de dados listadas (nomes por "Aluno <id>", contactos e documentos apagados);
    ' as bases sem passo de anonimização ficam como estão.
    Public Class AnonimizadorBDs
        Private Shared ReadOnly Passos As New Dictionary(Of BdItem, String) From {
            {BdItem.Ident, "UPDATE IdentAluno SET Nome = CONCAT('Aluno ', Pk_IdentAluno), Residencia = '', TELEFONE1 = '', Telemovel = '', Fax = '', Email = '', Bi = 0, " &
                "Cedula = '', Passaporte = '', NFiscal = NULL, Nib = '', NumSigo = '', N_Benef = '', SubsidioNumero = '', Pai = '', Mae = '';" &
                "UPDATE EncarregadoEducacao SET Nome = CONCAT('Encarregado ', Pk_EncarregadoEducacao);" &
                "UPDATE Professor SET Nome = CONCAT('Professor ', Pk_Professor), NomeReduzido = CONCAT('Prof. ', Pk_Professor);"},
            {BdItem.Efa, "UPDATE NomesUtilizadores SET Nome = CONCAT('Utilizador ', FK_Utilizador);" &
                "UPDATE EquipaPedagogicaActasOutrosElementos SET Professor = CONCAT('Professor ', Pk_EquipaPedagogicaActasOutrosElementos);"},
            {BdItem.Utilizadores, "UPDATE NomesUtilizadores SET Nome = CONCAT('Utilizador ', FK_Utilizador); UPDATE Utilizadores SET Email = '';"}}

        Private ReadOnly _bds As List(Of BdItem)

        Public Property Erro As String = ""

        Public Sub New(bds As List(Of BdItem))
            _bds = bds
        End Sub

        Public Shared Function TemFuncaoAnonimizacao(db As BdItem) As Boolean
            Return Passos.ContainsKey(db)
        End Function

        ' O argumento do chamador (False) não muda nada aqui. Cada base que falha junta o seu erro a Erro.
        Public Function Run(silencioso As Boolean) As Boolean
            For Each bd In _bds.Where(AddressOf TemFuncaoAnonimizacao)
                Try
                    SQL.X(bd, Passos(bd))
                Catch ex As Exception
                    Erro &= bd.ToString() & ": " & ex.Message & vbCrLf
                End Try
            Next
            Return Erro = ""
        End Function

    End Class

End Namespace
