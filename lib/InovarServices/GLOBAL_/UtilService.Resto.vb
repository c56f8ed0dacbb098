Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace InovarServices.GLOBAL_

    ' JRegistoDados e JSeleccionarProfissao: os parentescos e as profissões do MISI (classe > profissão > exemplos).
    Partial Public Class UtilService

        ''' <summary>
        ''' Parentage types from the IDENT database, as ID and Descricao, ordered by ID.
        ''' </summary>
        Public Function DaListaValoresParentesco() As DataTable
            Return SQL.Q(BdItem.Ident, "SELECT ID, Descricao FROM TipoParentesco ORDER BY ID")
        End Function

        ' Com um texto, as classes onde ele aparece (na classe, nas profissões ou nos exemplos).
        Public Function DaListaClasseProfissoes(procura As String, providerName As String) As DataSet
            ' The search text goes into the SQL twice. Unchanged, it makes "@p0 = ''" true when
            ' empty, so every class is returned; wrapped in % signs, it drives the LIKE tests. A
            ' class matches through its own name, any of its professions or any example of those
            ' professions; the LEFT JOIN keeps professions that have no examples.
            Return Conjunto(SQL.Q(BdItem.Misi, "SELECT Pk_ClasseProfissaoMISI, Classe_Profissao FROM ClasseProfissao_Misi c WHERE @p0 = '' OR Classe_Profissao LIKE @p1 " &
                "OR EXISTS (SELECT 1 FROM Profissao_Misi p LEFT JOIN ProfissoesExemplos_Misi e ON e.Fk_ProfissaoMISI = p.Pk_ProfissaoMISI " &
                "WHERE p.Fk_ClasseProfissaoMISI = c.Pk_ClasseProfissaoMISI AND (p.Profissao LIKE @p1 OR e.Profissao LIKE @p1)) ORDER BY Pk_ClasseProfissaoMISI", procura, "%" & procura & "%"))
        End Function

        ' idClasse 0: todas.
        Public Function DaListaProfissoesSemProcura(idClasse As Integer) As DataSet
            ' An empty search makes the "@p1 = ''" condition true, so only the class filter
            ' applies.
            Return DaListaProfissoesComProcura(idClasse, "")
        End Function

        Public Function DaListaProfissoesComProcura(idClasse As Integer, procura As String) As DataSet
            ' Each filter switches off on its neutral value: class 0 keeps every class, and a
            ' blank text after Trim keeps every profession. Otherwise a profession matches by its
            ' own name or by any of its examples. For example, idClasse 3 with procura "  eletr "
            ' keeps the professions of class 3 whose name or examples contain "eletr".
            Return Conjunto(SQL.Q(BdItem.Misi, "SELECT Pk_ProfissaoMISI, Profissao FROM Profissao_Misi p WHERE (@p0 = 0 OR Fk_ClasseProfissaoMISI = @p0) AND (@p1 = '' " &
                "OR Profissao LIKE @p2 OR EXISTS (SELECT 1 FROM ProfissoesExemplos_Misi e WHERE e.Fk_ProfissaoMISI = p.Pk_ProfissaoMISI AND e.Profissao LIKE @p2)) ORDER BY Profissao",
                idClasse, Trim(procura), "%" & Trim(procura) & "%"))
        End Function

        Public Function DaListaProfissoesExemplos(idProfissao As Integer) As DataSet
            ' Example professions of one profession, sorted by name.
            Return Conjunto(SQL.Q(BdItem.Misi, "SELECT Pk_ProfissoesExemplosMISI, Profissao FROM ProfissoesExemplos_Misi WHERE Fk_ProfissaoMISI = @p0 ORDER BY Profissao", idProfissao))
        End Function

        ''' <summary>
        ''' Lets the list methods return a DataSet. Tables.Add throws if the table already belongs
        ''' to another DataSet.
        ''' </summary>
        Private Shared Function Conjunto(t As DataTable) As DataSet
            Dim ds As New DataSet
            ds.Tables.Add(t)
            Return ds
        End Function

    End Class

End Namespace
