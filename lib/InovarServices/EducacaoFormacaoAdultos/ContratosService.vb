Imports InovarDal.DALEducacaoFormacaoAdultos
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.EducacaoFormacaoAdultos

    ' As cláusulas do contrato de formação de uma matrícula (ContratosEFA); as da escola, com Fk_Matricula 0,
    ' servem de modelo para as matrículas sem cláusulas.
    Public Class ContratosService

        ''' <summary>
        ''' Key 0 inserts a clause for the matricula (0 makes it a school model), and the value
        ''' SQL.X gives back is returned as its key.
        ''' </summary>
        Public Function GravaRegulamento(idRegulamento As Integer, idMatricula As Integer, idEscola As Integer, clausula As String, titulo As String, descricao As String) As Integer
            If idRegulamento = 0 Then
                Return CInt(SQL.X(BdItem.Efa, "INSERT INTO ContratosEFA (Fk_Matricula, Fk_Escola, Clausula, Titulo, Descricao) VALUES (@p0, @p1, @p2, @p3, @p4)", idMatricula, idEscola, clausula, titulo, descricao))
            End If
            ' An update changes only the three texts; Fk_Matricula and Fk_Escola keep their stored
            ' values, and the same key is returned.
            SQL.X(BdItem.Efa, "UPDATE ContratosEFA SET Clausula = @p0, Titulo = @p1, Descricao = @p2 WHERE Pk_ContratosEFA = @p3", clausula, titulo, descricao, idRegulamento)
            Return idRegulamento
        End Function

        Public Function DaListaRegulamentosEFA(idEscola As Integer, idMatricula As Integer) As IEnumerable(Of ContratosEFA)
            ' Clauses come in key order, that is insertion order; ToString turns a NULL text into
            ' "".
            Return From r As DataRow In SQL.Q(BdItem.Efa, "SELECT Pk_ContratosEFA, Fk_Matricula, Clausula, Titulo, Descricao FROM ContratosEFA WHERE Fk_Matricula = @p0 ORDER BY Pk_ContratosEFA", idMatricula).Rows
                   Select New ContratosEFA With {.Pk_ContratosEFA = r(0), .Fk_Matricula = r(1), .Clausula = r(2).ToString, .Titulo = r(3).ToString, .Descricao = r(4).ToString}
        End Function

        Public Function VerificaSeExistemRegistos(idEscola As Integer) As Boolean
            ' True when the escola has at least one model clause (Fk_Matricula 0); LIMIT 1 stops
            ' at the first match.
            Return SQL.Q(BdItem.Efa, "SELECT 1 FROM ContratosEFA WHERE Fk_Matricula = 0 AND Fk_Escola = @p0 LIMIT 1", idEscola).Rows.Count > 0
        End Function

        Public Sub DuplicaClausulas(idMatricula As Integer)
            ' The escola is found through Matricula and then Turma, and its models are copied in
            ' key order, so the copies keep the model order; an unknown matricula joins to no rows
            ' and inserts nothing.
            SQL.X(BdItem.Efa, "INSERT INTO ContratosEFA (Fk_Matricula, Fk_Escola, Clausula, Titulo, Descricao) SELECT @p0, c.Fk_Escola, c.Clausula, c.Titulo, c.Descricao FROM ContratosEFA c " &
                  "JOIN Matricula m ON m.Pk_Matricula = @p0 JOIN Turma t ON t.Pk_Turma = m.Fk_Turma WHERE c.Fk_Matricula = 0 AND c.Fk_Escola = t.Fk_Escola ORDER BY c.Pk_ContratosEFA", idMatricula)
        End Sub

        Public Sub ApagaContratosEFA(pkContratosEFA As Integer)
            ' Deleting a model clause only affects matriculas copied after this; existing copies
            ' stay.
            SQL.X(BdItem.Efa, "DELETE FROM ContratosEFA WHERE Pk_ContratosEFA = @p0", pkContratosEFA)
        End Sub

        ' As cláusulas para o relatório do contrato (EFA_Contrato).
        Public Function ImprimeRelatorio(pkMatricula As Integer) As DataTable
            ' Same filter and order as DaListaRegulamentosEFA, so the report lists the clauses as
            ' the screen does.
            Return SQL.Q(BdItem.Efa, "SELECT Clausula, Titulo, Descricao FROM ContratosEFA WHERE Fk_Matricula = @p0 ORDER BY Pk_ContratosEFA", pkMatricula)
        End Function

    End Class

End Namespace
